Option Strict On
Option Explicit On

Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Public Class pf_pfformmaster_aspx
    Inherits Global.PF_PFFormMaster
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/PF/PFFormMaster.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/PF/PFFormMaster.aspx"
            dependencies(1) = "~/PF/PFFormMaster.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim ctrl As HtmlTitle = New HtmlTitle()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Feed Back Form Master"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/LaundryStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim ctrl As HtmlHead = New HtmlHead("head")
        Dim title As HtmlTitle = __BuildControl__control3()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(title)
        Dim link1 As HtmlLink = __BuildControl__control4()
        parser.AddParsedSubObject(link1)
        Dim link2 As HtmlLink = __BuildControl__control5()
        parser.AddParsedSubObject(link2)
        Dim link3 As HtmlLink = __BuildControl__control6()
        parser.AddParsedSubObject(link3)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 20630, True))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        divLoadMessage = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control7)
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnMode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnUsercode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnUsercode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnUsercode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlFormName() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ddlFormName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlFormName"
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "D1")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 99%; margin-left: 3px;")
        ctrl.AutoPostBack = True
        ctrl.TabIndex = CShort(1)
        ctrl.CssClass = "Mandatory"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As Button
        Dim ctrl As Button = New Button()
        Button1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button1"
        ctrl.CssClass = "Info"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkFilter() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkFilter = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkFilter"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-bottom: 6px")
        ctrl.AutoPostBack = True
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllq() As Label
        Dim ctrl As Label = New Label()
        lq = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lq"
        ctrl.Text = "Filter"
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnLoad() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnLoad = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnLoad"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlFormlist() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ddlFormlist = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlFormlist"
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "D1")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 99%;")
        ctrl.TabIndex = CShort(1)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormName() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtFormName = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Form Name")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%; height: 17px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ctrl.ID = "txtFormName"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        ctrl.MaxLength = 250
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShortName() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtShortName = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Short Name")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 17px; width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ctrl.ID = "txtShortName"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "4")
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Active"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "InActive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim activeItem As ListItem = __BuildControl__control10()
        __ctrl.Add(activeItem)
        Dim inactiveItem As ListItem = __BuildControl__control11()
        __ctrl.Add(inactiveItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlStatus() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ddlStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlStatus"
        ctrl.TabIndex = CShort(7)
        ctrl.Width = New Unit(80.0R, UnitType.Pixel)
        ctrl.Height = New Unit(25.0R, UnitType.Pixel)
        __BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlGroup() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ddlGroup = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlGroup"
        ctrl.AutoPostBack = True
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "D2")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 90%; margin-left: 12px; margin-top: -1px")
        ctrl.TabIndex = CShort(5)
        ctrl.CssClass = "Mandatory"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnFbSlNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnFbSlNo = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnFbSlNo"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlSubGroup() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ddlSubGroup = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlSubGroup"
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "D3")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 90%; margin-top: 0px")
        ctrl.TabIndex = CShort(6)
        ctrl.AutoPostBack = True
        ctrl.CssClass = "Mandatory"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOptions() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtOptions = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Option/Question")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ctrl.ID = "txtOptions"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "9")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnOptionSlNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnOptionSlNo = ctrl
        ctrl.ID = "hdnOptionSlNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnQnCount() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnQnCount = ctrl
        ctrl.ID = "hdnQnCount"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "grdItemStyle"
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "grdItemStyle"
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As PagerSettings)
        __ctrl.FirstPageText = "First"
        __ctrl.LastPageText = "Last"
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control21
        Return ctrl
    End Function

    Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As IDataItemContainer
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control21()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Style)
        __ctrl.Width = New Unit(25.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(25.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(5.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(5.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(AddressOf __BuildControl__control20, Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Sl#"
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        __BuildControl__control22(field.ControlStyle)
        __BuildControl__control23(field.FooterStyle)
        __BuildControl__control24(field.HeaderStyle)
        __BuildControl__control25(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "GRC_DESC"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderStyle.Width = New Unit(15.0R, UnitType.Percentage)
        field.ItemStyle.Width = New Unit(15.0R, UnitType.Percentage)
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Group"
        __BuildControl__control27(field.HeaderStyle)
        __BuildControl__control28(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "SGC_DESC"
        field.HeaderText = "Sub Group"
        field.HeaderStyle.Width = New Unit(20.0R, UnitType.Percentage)
        field.ItemStyle.Width = New Unit(20.0R, UnitType.Percentage)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        __BuildControl__control30(field.HeaderStyle)
        __BuildControl__control31(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "PFC_OPTION"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderStyle.Width = New Unit(40.0R, UnitType.Percentage)
        field.ItemStyle.Width = New Unit(40.0R, UnitType.Percentage)
        field.HeaderText = "Option /Question"
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        __BuildControl__control33(field.HeaderStyle)
        __BuildControl__control34(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "FBC_STATUS"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderStyle.Width = New Unit(10.0R, UnitType.Percentage)
        field.ItemStyle.Width = New Unit(10.0R, UnitType.Percentage)
        field.HeaderText = "Status"
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        __BuildControl__control36(field.HeaderStyle)
        __BuildControl__control37(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ImageButton1"
        ctrl.Height = New Unit(15.0R, UnitType.Pixel)
        ctrl.Width = New Unit(15.0R, UnitType.Pixel)
        ctrl.CommandName = "img"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control40
        Return ctrl
    End Function

    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As IDataItemContainer
        Dim target As ImageButton = CType(sender, ImageButton)
        container = CType(target.BindingContainer, IDataItemContainer)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.ImageUrl = Convert.ToString(Me.Eval("img"), CultureInfo.CurrentCulture)
        End If
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.CommandArgument = Convert.ToString(Me.Eval("FBORDER"), CultureInfo.CurrentCulture)
        End If
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.ToolTip = Convert.ToString(Me.Eval("TT"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As Control)
        Dim imageButton As ImageButton
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        imageButton = __BuildControl__control40()
        parser.AddParsedSubObject(imageButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control39(ByVal __container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim imageButton As ImageButton = CType(__container.FindControl("ImageButton1"), ImageButton)
        values = New OrderedDictionary()
        If imageButton IsNot Nothing Then
            values("img") = imageButton.ImageUrl
        End If
        If imageButton IsNot Nothing Then
            values("FBORDER") = imageButton.CommandArgument
        End If
        If imageButton IsNot Nothing Then
            values("TT") = imageButton.ToolTip
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(AddressOf __BuildControl__control39, AddressOf __ExtractValues__control39)
        field.HeaderStyle.Width = New Unit(10.0R, UnitType.Percentage)
        field.ItemStyle.Width = New Unit(10.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As DataControlFieldCollection)
        Dim serialField As TemplateField = __BuildControl__control19()
        __ctrl.Add(serialField)
        Dim groupField As BoundField = __BuildControl__control26()
        __ctrl.Add(groupField)
        Dim subGroupField As BoundField = __BuildControl__control29()
        __ctrl.Add(subGroupField)
        Dim optionField As BoundField = __BuildControl__control32()
        __ctrl.Add(optionField)
        Dim statusField As BoundField = __BuildControl__control35()
        __ctrl.Add(statusField)
        Dim imageField As TemplateField = __BuildControl__control38()
        __ctrl.Add(imageField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdOptions() As GridView
        Dim ctrl As GridView = New GridView()
        grdOptions = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdOptions"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit")
        ctrl.AutoGenerateColumns = False
        ctrl.BorderStyle = BorderStyle.None
        ctrl.CellPadding = 4
        ctrl.CssClass = "CommonTable dataTable"
        ctrl.GridLines = GridLines.None
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ctrl.PageSize = 9
        __BuildControl__control13(ctrl.RowStyle)
        __BuildControl__control14(ctrl.AlternatingRowStyle)
        __BuildControl__control15(ctrl.HeaderStyle)
        __BuildControl__control16(ctrl.PagerSettings)
        __BuildControl__control17(ctrl.PagerStyle)
        __BuildControl__control18(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Control)
        Dim grid As GridView
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div id=""divGrid"" class=""LGBorder"" style=""width: 100%; display: none; box-sizing: border-box; padding: 0px; margin-top: 3px;"">" & vbCrLf & "                                        "))
        grid = __BuildControlgrdOptions()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </div>" & vbCrLf & vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        UpdatePanel2 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control12)
        ctrl.ID = "UpdatePanel2"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivNoContent() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        DivNoContent = ctrl
        ctrl.ID = "DivNoContent"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 190px")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlGridAndOptions() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        GridAndOptions = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "GridAndOptions"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 100%; width: 100%;")
        Dim groupList As DropDownList
        Dim fbSlNoHidden As HtmlInputHidden
        Dim subGroupList As DropDownList
        Dim optionsText As HtmlInputText
        Dim optionSlNoHidden, qnCountHidden As HtmlInputHidden
        Dim gridPanel As UpdatePanel
        Dim noContentDiv As HtmlGenericControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20630, 364, True))
        groupList = __BuildControlddlGroup()
        parser.AddParsedSubObject(groupList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        fbSlNoHidden = __BuildControlhdnFbSlNo()
        parser.AddParsedSubObject(fbSlNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 25%;"">" & vbCrLf & "                                            "))
        subGroupList = __BuildControlddlSubGroup()
        parser.AddParsedSubObject(subGroupList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 25%;"">" & vbCrLf & "                                            "))
        optionsText = __BuildControltxtOptions()
        parser.AddParsedSubObject(optionsText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        optionSlNoHidden = __BuildControlhdnOptionSlNo()
        parser.AddParsedSubObject(optionSlNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        qnCountHidden = __BuildControlhdnQnCount()
        parser.AddParsedSubObject(qnCountHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20994, 562, True))
        gridPanel = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(gridPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        noContentDiv = __BuildControlDivNoContent()
        parser.AddParsedSubObject(noContentDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnew() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btnew = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnew"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 110px;")
        ctrl.Value = "Add/Edit Form"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "PopupRequest();")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Button
        Dim ctrl As Button = New Button()
        btSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSave"
        ctrl.UseSubmitBehavior = False
        ctrl.CssClass = "NewButton"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 30px; width: 110px; display: none;")
        ctrl.Text = "Save [Alt+S]"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrint() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btnPrint = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnPrint"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 110px;")
        ctrl.Value = "Print [Alt+P]"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "P")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnLoadddl() As Button
        Dim ctrl As Button = New Button()
        btnLoadddl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.ID = "btnLoadddl"
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "btnSearch")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Search Requests")
        ctrl.Text = "Search"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 30px; width: 110px; display: none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtClose() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btClose = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btClose"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 110px;")
        ctrl.Value = "Close [Alt+O]"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdd() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btnAdd = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnAdd"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display:none; height: 30px; width: 110px;")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim modeHidden As HtmlInputHidden
        Dim shortNameText As HtmlInputText
        Dim statusList As DropDownList
        Dim gridAndOptionsDiv As HtmlGenericControl
        Dim newButton As HtmlInputButton
        Dim saveButton As Button
        Dim printButton As HtmlInputButton
        Dim loadButton As Button
        Dim closeButton, addButton As HtmlInputButton
        Dim userCodeHidden As HtmlInputHidden
        Dim formNameList As DropDownList
        Dim infoButton As Button
        Dim filterCheck As CheckBox
        Dim filterLabel As Label
        Dim loadHidden As HtmlInputHidden
        Dim formList As DropDownList
        Dim formNameText As HtmlInputText
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""SummaryDiv"" style=""margin-top: 37px; width: 100%; padding: 3px !important; box-sizing: border-box;"">" & vbCrLf & "                    "))
        modeHidden = __BuildControlhdnMode()
        parser.AddParsedSubObject(modeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        userCodeHidden = __BuildControlhdnUsercode()
        parser.AddParsedSubObject(userCodeHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21556, 659, True))
        formNameList = __BuildControlddlFormName()
        parser.AddParsedSubObject(formNameList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: left; width: 30%;"">" & vbCrLf & vbCrLf & "                                    "))
        infoButton = __BuildControlButton1()
        parser.AddParsedSubObject(infoButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        filterCheck = __BuildControlchkFilter()
        parser.AddParsedSubObject(filterCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        filterLabel = __BuildControllq()
        parser.AddParsedSubObject(filterLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22215, 600, True))
        loadHidden = __BuildControlhdnLoad()
        parser.AddParsedSubObject(loadHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        formList = __BuildControlddlFormlist()
        parser.AddParsedSubObject(formList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22815, 322, True))
        formNameText = __BuildControltxtFormName()
        parser.AddParsedSubObject(formNameText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23137, 321, True))
        shortNameText = __BuildControltxtShortName()
        parser.AddParsedSubObject(shortNameText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23458, 317, True))
        statusList = __BuildControlddlStatus()
        parser.AddParsedSubObject(statusList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23775, 366, True))
        gridAndOptionsDiv = __BuildControlGridAndOptions()
        parser.AddParsedSubObject(gridAndOptionsDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24141, 314, True))
        newButton = __BuildControlbtnew()
        parser.AddParsedSubObject(newButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        saveButton = __BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        printButton = __BuildControlbtnPrint()
        parser.AddParsedSubObject(printButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        loadButton = __BuildControlbtnLoadddl()
        parser.AddParsedSubObject(loadButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        closeButton = __BuildControlbtClose()
        parser.AddParsedSubObject(closeButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
        addButton = __BuildControlbtnAdd()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        UpdatePanel1 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control8)
        ctrl.ID = "UpdatePanel1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        form1 = ctrl
        ctrl.ID = "form1"
        Dim scriptManager As ScriptManager
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        scriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        progress = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24455, 595, True))
        panel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pf_pfformmaster_aspx)
        InitializeCulture()
        Dim head As HtmlHead
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & vbCrLf & "    "))
        form = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 25220095
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
