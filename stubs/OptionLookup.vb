' Stand-in for the option master's lookup, which another module keeps: the options
' (PF_OPTIONS) whose text holds the typed term, as jQuery UI autocomplete's JSON
' ([{"id": PFOP_SLNO, "label": PFC_OPTION, "value": PFC_OPTION}]).
Imports System.Configuration
Imports System.Web
Imports System.Web.Script.Serialization
Imports Mono.Data.Sqlite

Public Class OptionLookup
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim options As New List(Of Dictionary(Of String, Object))
        Using connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("FeedBack").ConnectionString),
              cmd As New SqliteCommand("SELECT PFOP_SLNO, PFC_OPTION FROM PF_OPTIONS WHERE instr(lower(PFC_OPTION), lower(@term)) > 0 ORDER BY PFC_OPTION", connection)
            cmd.Parameters.AddWithValue("@term", If(context.Request("term"), ""))
            connection.Open()
            Using reader As SqliteDataReader = cmd.ExecuteReader()
                While reader.Read()
                    options.Add(New Dictionary(Of String, Object) From {
                        {"id", reader.GetInt64(0)}, {"label", reader.GetString(1)}, {"value", reader.GetString(1)}})
                End While
            End Using
        End Using
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(options))
    End Sub
End Class
