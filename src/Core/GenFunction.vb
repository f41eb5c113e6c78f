Imports System.Configuration
Imports System.IO
Imports System.Web
Imports System.Web.Hosting

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        ''' <summary>Sends a request that has no signed-in user to the sign-in address (appSettings LoginUrl).</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect(ConfigurationManager.AppSettings("LoginUrl"), True)
            End If
        End Sub

        ''' <summary>Appends the message, the exception and the two notes to App_Data/ErrorLog.txt.</summary>
        Public Sub AddToLogFile(message As String, ex As Exception, note1 As String, note2 As String)
            File.AppendAllText(HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt"),
                Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & vbCrLf & ex.ToString() & vbCrLf &
                note1 & " " & note2 & vbCrLf)
        End Sub
    End Class
End Namespace
