Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Reflection
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Data

''' <summary>
''' Code-behind for the page that maintains feedback forms and their options. Postback handlers keep
''' the drop-downs and the option grid in step. The shared page method GetSaved loads or saves a
''' form's header from client script without touching any control.
''' </summary>
Public Class PF_PFFormMaster
    Inherits System.Web.UI.Page

    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnUsercode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents ddlFormName As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Button1 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents chkFilter As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents lq As Global.System.Web.UI.WebControls.Label
    Protected WithEvents hdnLoad As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents ddlFormlist As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtFormName As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtShortName As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents ddlStatus As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlGroup As Global.System.Web.UI.WebControls.DropDownList
    ''' <summary>
    ''' Holds the selected form's FB_SLNO as text. It is "0" when no form is picked, set on first
    ''' load and whenever ddlFormName changes.
    ''' </summary>
    Protected WithEvents hdnFbSlNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents ddlSubGroup As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtOptions As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' Serial of the option to attach, read through CLng by btnAdd. It is "0" after first load and
    ''' "" after each add attempt.
    ''' </summary>
    Protected WithEvents hdnOptionSlNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Receives the row count of the table that loadGrid binds to grdOptions.
    ''' </summary>
    Protected WithEvents hdnQnCount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents grdOptions As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents DivNoContent As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents GridAndOptions As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btnew As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnPrint As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnLoadddl As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btClose As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnAdd As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Scratch state for a single request. Every load method reuses _dt, so each call replaces the
    ''' table left by the previous one.
    ''' </summary>
    Dim _fbFormBLL As New PatientFeedBackBLL
    Dim _fbFormDto As New FeedBackFormDto
    ''' <summary>
    ''' Only grdOptions_RowCommand uses this, and it sets only Order before calling the update.
    ''' </summary>
    Dim _pfFormDetDto As New FeedBackFormDetlDto
    Dim _dt As New System.Data.DataTable
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Runs setup on the first request only. Both drop-downs are filled before any selection is
    ''' made, so a form serial passed as the fbSlNo query value can be selected. The change handler
    ''' is then called directly to load the grid as if the user had picked that form.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Me._genFun.CheckSession()
            hdnUsercode.Value = Session("UserCode").ToString()
            DivNoContent.Visible = False
            loadFormName()
            loadGroups()
            hdnMode.Value = ""
            hdnOptionSlNo.Value = "0"
            chkFilter.Checked = False
            hdnFbSlNo.Value = "0"
            ddlFormName.Focus()
            If Not IsNothing(Request("fbSlNo")) Then
                ' The value must match one of the FB_SLNO values bound by loadFormName.
                ddlFormName.SelectedValue = Request("fbSlNo")
                ddlFormName_SelectedIndexChanged(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Binds ddlFormName and ddlFormlist to one table read with an empty filter. The placeholder
    ''' goes in at index 0 even when no rows come back, so across the page SelectedIndex &gt; 0
    ''' means a real form is chosen. On an exception it logs, shows a client error and returns
    ''' False.
    ''' </summary>
    Private Function loadFormName() As Boolean
        Try
            Me._dt = Me._fbFormBLL.GetFBFormNames("")
            If Me._dt.Rows.Count > 0 Then
                ddlFormName.DataSource = Me._dt
                ddlFormName.DataTextField = "FBC_FORMNAME"
                ddlFormName.DataValueField = "FB_SLNO"
                ddlFormName.DataBind()

                ddlFormlist.DataSource = Me._dt
                ddlFormlist.DataTextField = "FBC_FORMNAME"
                ddlFormlist.DataValueField = "FB_SLNO"
                ddlFormlist.DataBind()
            End If
            ' An item inserted from a plain string gets the same Value as its text, which is why
            ' loadGrid can test the selected Value against "--Select--".
            ddlFormName.Items.Insert(0, "--Select--")
            ddlFormlist.Items.Insert(0, "--Select--")
            Return True
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Form Name.');")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills ddlGroup from GetGroup with GR_CODE values and adds a placeholder at index 0, so
    ''' SelectedIndex &gt; 0 means a real group. On an exception it logs, shows a client error and
    ''' returns False.
    ''' </summary>
    Private Function loadGroups() As Boolean
        Try
            Me._dt = Me._fbFormBLL.GetGroup("")
            If Me._dt.Rows.Count > 0 And Not IsNothing(Me._dt) Then
                ddlGroup.DataSource = Me._dt
                ddlGroup.DataTextField = "GRC_DESC"
                ddlGroup.DataValueField = "GR_CODE"
                ddlGroup.DataBind()
            End If
            ddlGroup.Items.Insert(0, "--Select Group--")
            Return True
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Groups.');")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A real group loads its subgroups and adds a subgroup placeholder. The placeholder group
    ''' empties the subgroup list instead. The grid is reloaded on both paths.
    ''' </summary>
    Protected Sub ddlGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlGroup.SelectedIndexChanged
        Try
            If ddlGroup.SelectedIndex > 0 Then
                ' Single quotes in the code are doubled so the value stays one quoted literal
                ' inside the filter text.
                Me._dt = Me._fbFormBLL.GetSubGroup("A.GR_CODE='" + Replace(ddlGroup.SelectedItem.Value, "'", "''") + "'")
                ddlSubGroup.DataSource = Me._dt
                ddlSubGroup.DataTextField = "SGC_DESC"
                ddlSubGroup.DataValueField = "SG_CODE"
                ddlSubGroup.DataBind()
                ddlSubGroup.Items.Insert(0, "--Select SubGroup--")
            Else
                ddlSubGroup.Items.Clear()
            End If
            loadGrid()
            ddlSubGroup.Focus()
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Sub Groups.');")
        End Try
    End Sub
    ''' <summary>
    ''' A real form stores its serial and reads its row. For each row returned, it resets the group,
    ''' clears the subgroups and queues enableControls on the client. The placeholder sets the
    ''' serial to "0" and resets both group lists. Both branches then reload the grid.
    ''' </summary>
    Protected Sub ddlFormName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlFormName.SelectedIndexChanged
        Try
            Dim DR As DataRow
            If ddlFormName.SelectedIndex > 0 Then
                Me.hdnFbSlNo.Value = ddlFormName.SelectedItem.Value
                ' The CLng round trip turns "12" into 12 and back to "12". A non-numeric value
                ' throws and ends in the Catch, which shows 'Failed to Fill Options.'.
                Me._dt = Me._fbFormBLL.GetFBFormNames("FB_SLNO=" + CLng(ddlFormName.SelectedItem.Value).ToString())
                If Me._dt.Rows.Count > 0 And Not IsNothing(Me._dt) Then
                    For Each DR In Me._dt.Select
                        If ddlGroup.SelectedIndex > 0 Then
                            ddlGroup.SelectedIndex = 0
                        End If
                        ddlSubGroup.Items.Clear()
                        RunScript("enableControls();")
                    Next
                End If
            Else
                Me.hdnFbSlNo.Value = "0"
                If ddlGroup.SelectedIndex > 0 Then
                    ddlGroup.SelectedIndex = 0
                End If
                If ddlSubGroup.SelectedIndex > 0 Then
                    ddlSubGroup.SelectedIndex = 0
                End If
            End If
            loadGrid()
            ddlGroup.Focus()
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Options.');")
        End Try
    End Sub
    ''' <summary>
    ''' Registers the script through ScriptManager, so it also runs after partial UpdatePanel
    ''' postbacks. The final True makes ScriptManager add the script tags itself.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            ' Only a caller passing addScriptTag True gets this jQuery ready wrapper; every call
            ' on this page uses the default False.
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ' The key combines the current time to the second with a value from Rnd. Several scripts
        ' registered in one request therefore get distinct keys, because a second block with the
        ' same type and key would not be added.
        System.Web.UI.ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), Date.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Re-reads the form list into both drop-downs, then empties the grid by binding it to Nothing.
    ''' </summary>
    Protected Sub btnLoadddl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoadddl.Click
        loadFormName()
        grdOptions.DataSource = Nothing
        grdOptions.DataBind()
    End Sub

    ''' <summary>
    ''' Adds one option to the selected form under the chosen group and subgroup, unless that exact
    ''' combination already exists. Every id goes through CLng. If a placeholder is still selected
    ''' in either group list, CLng throws and the Catch shows 'Failed to Add New Option...'.
    ''' </summary>
    Protected Sub btnAdd_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.ServerClick
        Try
            Dim FBDetailList As New List(Of FeedBackFormDetlDto)
            Dim FBDetailObj As FeedBackFormDetlDto
            Me._dt = Me._fbFormBLL.GetFeedBackFormMaster("A.FB_SLNO=" + CLng(ddlFormName.SelectedItem.Value).ToString() + " AND B.PFOP_SLNO= " + CLng(hdnOptionSlNo.Value).ToString() + " AND B.GR_CODE=" + CLng(ddlGroup.SelectedItem.Value).ToString() + " AND B.SG_CODE=" + CLng(ddlSubGroup.SelectedItem.Value).ToString() + "", "", "", "")
            ' Zero rows for form, option, group and subgroup together means the option is not yet
            ' on this form for that subgroup.
            If Me._dt.Rows.Count = 0 And Not IsNothing(Me._dt) Then

                FBDetailObj = New FeedBackFormDetlDto
                FBDetailObj.FormSlNo = ddlFormName.SelectedItem.Value
                FBDetailObj.OptionSlNo = hdnOptionSlNo.Value
                FBDetailObj.OptionStatus = True
                FBDetailObj.UserCode = Session("UserCode").ToString()
                FBDetailObj.SubGroupID = ddlSubGroup.SelectedItem.Value
                FBDetailObj.GroupID = ddlGroup.SelectedItem.Value
                FBDetailList.Add(FBDetailObj)
                ' The form DTO carries only the one-item OptionsList. The form serial travels in
                ' the detail's FormSlNo.
                Me._fbFormDto.OptionsList = FBDetailList
                Me._fbFormBLL.InsertFeedBackFormDetails(Me._fbFormDto)
            Else
                RunScript("ShowError('Warning','Option Already Entered');")
            End If
            loadGrid()
            txtOptions.Value = ""
            ' Clearing the serial to "" makes the next Add fail in CLng until another option is
            ' chosen, instead of reusing the last one.
            hdnOptionSlNo.Value = ""
            txtOptions.Focus()
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Add New Option...');")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every option row of the selected form. The placeholder queries FB_SLNO '0'. Repeated
    ''' group and subgroup texts are then blanked, so each name is shown once in the grid.
    ''' </summary>
    Public Function loadGrid() As Boolean
        Try
            DivNoContent.InnerHtml = ""
            If ddlFormName.SelectedItem.Value = "--Select--" Then
                Me._dt = Me._fbFormBLL.GetFeedBackFormMaster("A.FB_SLNO='0' ", "", "", "")
            Else
                Me._dt = Me._fbFormBLL.GetFeedBackFormMaster("A.FB_SLNO=  '" + CLng(ddlFormName.SelectedItem.Value).ToString() + "' ", "", "", "")
            End If
            hdnQnCount.Value = Me._dt.Rows.Count
            If Me._dt.Rows.Count > 0 Then
                ' Pairwise pass: each row that still has a GRC_DESC blanks that same text in every
                ' other row. Because i rises, the first occurrence keeps it. For example A, A, B,
                ' A becomes A, "", B, "": i=0 blanks rows 1 and 3, i=1 is already empty, and i=2
                ' matches nothing.
                For i As Int32 = 0 To Me._dt.Rows.Count - 1
                    For jj As Int32 = 0 To Me._dt.Rows.Count - 1
                        If i <> jj Then
                            If Me._dt.Rows(i)("GRC_DESC").ToString() <> "" AndAlso Me._dt.Rows(i)("GRC_DESC").ToString() = Me._dt.Rows(jj)("GRC_DESC").ToString() Then
                                ' Only the in-memory table bound to the grid changes; no save is
                                ' made here.
                                Me._dt.Rows(jj)("GRC_DESC") = ""
                            End If
                        End If
                    Next
                Next
                ' The same pass for SGC_DESC, run apart from the group pass. A subgroup text
                ' repeated under two different groups is therefore shown only on its first row.
                For i As Int32 = 0 To Me._dt.Rows.Count - 1
                    For jj As Int32 = 0 To Me._dt.Rows.Count - 1
                        If i <> jj Then
                            If Me._dt.Rows(i)("SGC_DESC").ToString() <> "" AndAlso Me._dt.Rows(i)("SGC_DESC").ToString() = Me._dt.Rows(jj)("SGC_DESC").ToString() Then
                                Me._dt.Rows(jj)("SGC_DESC") = ""
                            End If
                        End If
                    Next
                Next
                DivNoContent.Visible = False
                RunScript("$('#divGrid').css({'display': 'block'});")
            ElseIf ddlFormName.SelectedIndex > 0 Then
                RunScript("$('#divGrid').css({'display': 'none'});")
                DivNoContent.Visible = True
                DivNoContent.InnerHtml = "<br /><div class='cssNoContent'>There is no Questions.</div>"
            End If
            grdOptions.DataSource = Me._dt
            grdOptions.DataBind()
            Return True
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Load Options...');")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For the "img" command with a real form selected, it sends the row's CommandArgument as Order
    ''' to UpdateFeedBackFormDetails, then redraws the grid. A CommandArgument that is not an
    ''' integer makes Convert.ToInt32 throw, and the Catch reports 'Failed to Change Status of
    ''' Option...'.
    ''' </summary>
    Protected Sub grdOptions_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles grdOptions.RowCommand
        Try
            If e.CommandName = "img" Then
                If ddlFormName.SelectedIndex > 0 Then
                    Me._pfFormDetDto.Order = Convert.ToInt32(e.CommandArgument)
                    Me._fbFormBLL.UpdateFeedBackFormDetails(Me._pfFormDetDto)
                    loadGrid()
                End If
            End If
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Change Status of Option...');")
        End Try
    End Sub

    Protected Sub grdOptions_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles grdOptions.RowDataBound
        Try
            If (e.Row.RowType = DataControlRowType.Header) Then
                ' Putting the header row in TableHeader makes the GridView render it inside a
                ' thead element rather than with the body rows.
                e.Row.TableSection = TableRowSection.TableHeader
            End If
        Catch ex As Exception
            Dim Gen As New GenFunction
            Gen.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub ddlSubGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlSubGroup.SelectedIndexChanged
        ' loadGrid filters only by the selected form, so the rows shown do not depend on the
        ' subgroup picked.
        loadGrid()
        txtOptions.Focus()
    End Sub

    Protected Sub chkFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilter.CheckedChanged
        ' Redraws the grid. The checkbox state is not read by loadGrid.
        loadGrid()
    End Sub
    ''' <summary>
    ''' Shared page method called from client script, so it has no page controls. All input comes
    ''' from the keys FormName, FormShortName, FormStatus, UserCode, EditLoad and Ddlval, and a
    ''' missing key throws and returns STATUS "0". When EditLoad is "1" it returns the form's
    ''' FORMNAME, SHORTNAME and ACTIVE. Otherwise it returns STATUS "2" for an updated form, PENDING
    ''' "0" or "1" for a name or short name already in use, STATUS "1" for an insert, and STATUS "0"
    ''' on any exception.
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function GetSaved(paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim _dict As New Dictionary(Of String, String)
        Dim _dt As DataTable
        Dim GenFun As New GenFunction
        Dim editDt As String
        Dim FrmNm As String
        Dim ddlval As String
        Dim ShNm As String, STATUS As String, _fbFormBLL As New PatientFeedBackBLL, _fbFormDto As New FeedBackFormDto
        Dim condtn As String, Count As String
        Dim usercode As String
        FrmNm = ""
        ShNm = ""
        STATUS = ""
        usercode = ""
        Try
            FrmNm = paramData("FormName")
            ShNm = paramData("FormShortName")
            STATUS = paramData("FormStatus")
            usercode = paramData("UserCode")
            editDt = paramData("EditLoad")
            ddlval = paramData("Ddlval")
            'If user clicks edit, it will fill form name, short name for edit purpose
            If editDt = "1" Then
                _dt = _fbFormBLL.GetFBFormNames("FB_SLNO=" + CLng(ddlval).ToString())
                ' If the filter returned two rows, the second Add of "FORMNAME" throws
                ' ArgumentException. The Catch then returns the entries already added plus STATUS
                ' "0".
                If _dt.Rows.Count > 0 And Not IsNothing(_dt) Then
                    Dim DR As DataRow
                    For Each DR In _dt.Select
                        _dict.Add("FORMNAME", DR("FBC_FORMNAME"))
                        _dict.Add("SHORTNAME", DR("FBC_SHNAME"))
                        ' ACTIVE is "1" only when FBC_STATUS is "Y"; any other status gives "0".
                        If DR("FBC_STATUS") = "Y" Then
                            _dict.Add("ACTIVE", "1")
                        Else
                            _dict.Add("ACTIVE", "0")
                        End If
                    Next
                End If
                Return _dict
            Else
                _fbFormDto.FormName = FrmNm
                _fbFormDto.FormShortName = ShNm
                _fbFormDto.FormStatus = STATUS
                _fbFormDto.UserCode = usercode
                condtn = "" : Count = ""

                ' A nonzero Ddlval is an existing form. It is saved with its serial and the
                ' current time and returns "2" without the uniqueness checks below, so an edit may
                ' keep its own name.
                If ddlval <> "0" Then
                    _fbFormDto.FormSlNo = ddlval
                    _fbFormDto.EditDate = Date.Now
                    _fbFormBLL.InsertFeedBackForms(_fbFormDto)
                    _dict.Add("STATUS", "2")
                    Return _dict
                End If

                ' The full name is checked before the short name. When both are taken, the reply
                ' is PENDING "0". The count arrives as text and is compared with "0".
                condtn = " FBC_FORMNAME= '" + Replace(FrmNm, "'", "''") + "' "
                Count = _fbFormBLL.GetFBFormCount(condtn)

                If Count <> "0" Then
                    _dict.Add("PENDING", "0")
                    Return _dict
                End If
                condtn = " FBC_SHNAME= '" + Replace(ShNm, "'", "''") + "' "
                Count = _fbFormBLL.GetFBFormCount(condtn)
                If Count <> "0" Then
                    _dict.Add("PENDING", "1")
                    Return _dict
                End If

                ' Only a new name and short name reach this insert, and FormSlNo is left unset on
                ' the DTO.
                _fbFormBLL.InsertFeedBackForms(_fbFormDto)
                _dict.Add("STATUS", "1")
                Return _dict
            End If
        Catch ex As Exception
            GenFun.AddToLogFile("Method : " + MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            _dict.Add("STATUS", "0")
            Return _dict
        End Try
    End Function
End Class
