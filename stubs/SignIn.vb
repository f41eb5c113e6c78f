' Stand-in for the hospital application's sign-in: no password. Given a user code
' (SignIn.ashx?UserCode=...), it keeps it in Session("UserCode") and sends the browser
' on to the Feedback Form Master page; without one it shows a form that asks for it.
Imports System.Web
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userCode As String = context.Request("UserCode")
        If String.IsNullOrEmpty(userCode) Then
            context.Response.Write("<html><body><form method=""get"">User code <input name=""UserCode"" />" &
                " <input type=""submit"" value=""Sign in"" /></form></body></html>")
        Else
            context.Session("UserCode") = userCode
            context.Response.Redirect("~/PF/PFFormMaster.aspx", False)
        End If
    End Sub
End Class
