Imports System.Configuration
Imports Mono.Data.Sqlite
Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The feedback forms, their option lines and the group masters, in the database
    ''' of the connection string "FeedBack". A condition is appended to the query as it is.</summary>
    Public Class PatientFeedBackBLL
        ''' <summary>
        ''' A null or empty condition leaves out WHERE and lists every form by name; a condition
        ''' such as "FB_SLNO = 5" becomes " WHERE FB_SLNO = 5", placed before ORDER BY.
        ''' </summary>
        Public Function GetFBFormNames(condition As String) As DataTable
            Return GetTable("SELECT FB_SLNO, FBC_FORMNAME, FBC_SHNAME, FBC_STATUS FROM PF_FBFORM" &
                Where(condition) & " ORDER BY FBC_FORMNAME")
        End Function

        Public Function GetGroup(condition As String) As DataTable
            Return GetTable("SELECT GR_CODE, GRC_DESC FROM PF_GROUP" & Where(condition) & " ORDER BY GRC_DESC")
        End Function

        Public Function GetSubGroup(condition As String) As DataTable
            ' The table is aliased A, so a condition that qualifies its columns must use A, for
            ' example "A.GR_CODE = 2".
            Return GetTable("SELECT A.SG_CODE, A.SGC_DESC FROM PF_SUBGROUP A" & Where(condition) & " ORDER BY A.SGC_DESC")
        End Function

        ''' <summary>The option lines (B) of the forms (A) that match, with their group, sub group
        ''' and option texts, the status as Active / InActive and the status button's image and tooltip.
        ''' The page passes "" for the last three.</summary>
        Public Function GetFeedBackFormMaster(condition As String, reserved1 As String, reserved2 As String, reserved3 As String) As DataTable
            ' The condition comes after all the joins, so it may use any alias (A, B, G, S, O).
            ' Inner joins drop an option line whose group, sub group or option row is missing. The
            ' three reserved arguments never reach the SQL. Sorting by group, then sub group, then
            ' FBORDER puts the lines of one sub group together in the order they were added.
            Return GetTable("SELECT A.FB_SLNO, B.FBORDER, B.PFOP_SLNO, G.GRC_DESC, S.SGC_DESC, O.PFC_OPTION," &
                " CASE B.FBC_STATUS WHEN 'Y' THEN 'Active' ELSE 'InActive' END AS FBC_STATUS," &
                " CASE B.FBC_STATUS WHEN 'Y' THEN '../images/active.png' ELSE '../images/inactive.png' END AS img," &
                " CASE B.FBC_STATUS WHEN 'Y' THEN 'Make InActive' ELSE 'Make Active' END AS TT" &
                " FROM PF_FBFORM A JOIN PF_FBFORMDETL B ON B.FB_SLNO = A.FB_SLNO" &
                " JOIN PF_GROUP G ON G.GR_CODE = B.GR_CODE JOIN PF_SUBGROUP S ON S.SG_CODE = B.SG_CODE" &
                " JOIN PF_OPTIONS O ON O.PFOP_SLNO = B.PFOP_SLNO" &
                Where(condition) & " ORDER BY G.GRC_DESC, S.SGC_DESC, B.FBORDER")
        End Function

        ''' <summary>
        ''' COUNT(*) always yields exactly one row, so Rows(0)(0) exists even when nothing matches;
        ''' the count is returned as text, for example "0".
        ''' </summary>
        Public Function GetFBFormCount(condition As String) As String
            Return GetTable("SELECT COUNT(*) FROM PF_FBFORM" & Where(condition)).Rows(0)(0).ToString()
        End Function

        ''' <summary>Adds the form when FormSlNo is 0, else updates that form.</summary>
        Public Sub InsertFeedBackForms(dto As FeedBackFormDto)
            ' FB_SLNO is not in the insert's column list, so the new form's number comes from the
            ' database. EditDate is written only on update.
            If dto.FormSlNo = 0 Then
                Execute("INSERT INTO PF_FBFORM (FBC_FORMNAME, FBC_SHNAME, FBC_STATUS, FBC_USERCODE) VALUES (@p0, @p1, @p2, @p3)",
                    dto.FormName, dto.FormShortName, dto.FormStatus, dto.UserCode)
            Else
                ' Values bind by position, so @p5 is the sixth value, FormSlNo, which picks the
                ' row to change.
                Execute("UPDATE PF_FBFORM SET FBC_FORMNAME = @p0, FBC_SHNAME = @p1, FBC_STATUS = @p2, FBC_USERCODE = @p3," &
                    " FBD_EDITDATE = @p4 WHERE FB_SLNO = @p5",
                    dto.FormName, dto.FormShortName, dto.FormStatus, dto.UserCode, dto.EditDate, dto.FormSlNo)
            End If
        End Sub

        ''' <summary>Adds each line of dto.OptionsList to its form; each gets a new FBORDER.</summary>
        Public Sub InsertFeedBackFormDetails(dto As FeedBackFormDto)
            ' Each line runs as its own statement on its own connection, with no transaction, so a
            ' failure part way keeps the lines already inserted. An empty list inserts nothing,
            ' and a list that is Nothing throws. FBORDER is not supplied and comes from the
            ' database.
            For Each line As FeedBackFormDetlDto In dto.OptionsList
                Execute("INSERT INTO PF_FBFORMDETL (FB_SLNO, PFOP_SLNO, GR_CODE, SG_CODE, FBC_STATUS, FBC_USERCODE)" &
                    " VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                    line.FormSlNo, line.OptionSlNo, line.GroupID, line.SubGroupID, If(line.OptionStatus, "Y", "N"), line.UserCode)
            Next
        End Sub

        ''' <summary>Flips the status (Y / N) of the option line whose FBORDER is detail.Order.</summary>
        Public Sub UpdateFeedBackFormDetails(detail As FeedBackFormDetlDto)
            ' Any status other than 'Y', including NULL, becomes 'Y'. The line is matched by
            ' FBORDER alone, with no form number in the condition.
            Execute("UPDATE PF_FBFORMDETL SET FBC_STATUS = CASE FBC_STATUS WHEN 'Y' THEN 'N' ELSE 'Y' END WHERE FBORDER = @p0",
                detail.Order)
        End Sub

        ''' <summary>
        ''' The leading space lets the clause join directly onto the table name or alias before it.
        ''' </summary>
        Private Shared Function Where(condition As String) As String
            Return If(String.IsNullOrEmpty(condition), "", " WHERE " & condition)
        End Function

        Private Shared Function Open() As SqliteConnection
            Dim connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("FeedBack").ConnectionString)
            connection.Open()
            Using pragma As New SqliteCommand("PRAGMA foreign_keys = ON", connection)
                pragma.ExecuteNonQuery()
            End Using
            Return connection
        End Function

        Private Shared Function Command(connection As SqliteConnection, sql As String, values() As Object) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' The read queries above pass no values, so the array is empty and no parameters are
        ''' added. Both the adapter and the connection are disposed, and the filled table outlives
        ''' them.
        ''' </summary>
        Private Shared Function GetTable(sql As String, ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As SqliteConnection = Open(), adapter As New SqliteDataAdapter(Command(connection, sql, values))
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' The connection closes as soon as this one statement has run, so separate calls share no
        ''' connection or transaction.
        ''' </summary>
        Private Shared Sub Execute(sql As String, ParamArray values() As Object)
            Using connection As SqliteConnection = Open(), cmd As SqliteCommand = Command(connection, sql, values)
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class
End Namespace
