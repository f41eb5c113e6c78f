Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>The jobs of the Feedback Form Master page, through the running site. Sample master
''' data: group 2 "Nursing Care" with sub groups 3 "Ward" and 4 "Attention"; options 3
''' "Cleanliness of the room" and 4 "Response to the call bell".</summary>
Public Class FormMasterTests
    ''' <summary>Adds a form through GetSaved, reopens the page, and gives the form's FB_SLNO.</summary>
    Private Shared Function NewForm(site As Site) As (Name As String, SlNo As String)
        ' The first 8 hex digits of a GUID make a name such as "Form 1a2b3c4d" that differs on
        ' every run. Substring(5) strips "Form ", so the short name is those 8 digits and is
        ' unique as well.
        Dim name As String = "Form " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Status "Y", EditLoad "0" and Ddlval "0" save a new form, not an edit.
        site.GetSaved(name, name.Substring(5), "Y", "0", "0")
        ' GetSaved is a JSON call that leaves Html unchanged, so the page is fetched again to read
        ' the new form from its list.
        site.Open(Site.Page)
        Return (name, site.ValueOf("ddlFormName", name))
    End Function

    ''' <summary>Picks the form, group 2 and sub group 3, and adds option 3 under them.</summary>
    Private Shared Sub AddOption(site As Site, formSlNo As String, optionSlNo As String)
        ' The postbacks run in this order because each one posts the page returned by the one
        ' before it. The sub group list is filled only after the group is picked, and btnAdd sends
        ' the chosen option's number in hdnOptionSlNo.
        site.PostBack("ddlFormName", "ddlFormName=" & formSlNo)
        site.PostBack("ddlGroup", "ddlGroup=2")
        site.PostBack("ddlSubGroup", "ddlSubGroup=3")
        site.PostBack("btnAdd", "hdnOptionSlNo=" & optionSlNo, "txtOptions=typed")
    End Sub

    <Fact>
    Public Sub SignedInPageListsFormsAndGroups()
        Dim site As Site = Site.SignedIn()
        Dim name As String = NewForm(site).Name
        Assert.Contains(name, site.Options("ddlFormName"))
        Assert.Contains(name, site.Options("ddlFormlist"))
        ' The group list starts with the prompt, followed by the groups in description order, as
        ' GetGroup sorts them.
        Assert.Equal({"--Select Group--", "Admission", "Discharge", "Nursing Care"}, site.Options("ddlGroup"))
    End Sub

    <Fact>
    Public Sub WithoutSessionThePageGoesToSignIn()
        Dim site As New Site
        site.Open(Site.Page)
        ' HttpClient follows the page's redirect, so Url holds the path where the session check
        ' sent the browser.
        Assert.Equal("/stubs/SignIn.ashx", site.Url)
    End Sub

    <Fact>
    Public Sub FormFromTheAddressIsPickedAndShown()
        Dim site As Site = Site.SignedIn()
        Dim form = NewForm(site)
        site.Open(Site.Page & "?fbSlNo=" & form.SlNo)
        Assert.Equal(form.SlNo, site.Selected("ddlFormName"))
        ' A form just created has no option lines, so its grid shows the empty text.
        Assert.Contains("There is no Questions.", site.Html)
    End Sub

    <Fact>
    Public Sub PickingAFormShowsItsGridWithGroupsOnce()
        Dim site As Site = Site.SignedIn()
        Dim form = NewForm(site)
        site.PostBack("ddlFormName", "ddlFormName=" & form.SlNo)
        Assert.Contains("There is no Questions.", site.Html)
        Assert.Contains("enableControls();", site.Html)
        AddOption(site, form.SlNo, "3")
        ' The page returned by AddOption still has group 2 and sub group 3 selected, so option 4
        ' goes under them as well.
        site.PostBack("btnAdd", "hdnOptionSlNo=4", "txtOptions=typed")
        ' Reopening the page and picking the form again reloads the grid from the database. Group
        ' and sub group text each appear in only one cell even though two lines share them.
        site.Open(Site.Page)
        site.PostBack("ddlFormName", "ddlFormName=" & form.SlNo)
        Assert.Equal(1, site.GridCells("Nursing Care"))
        Assert.Equal(1, site.GridCells("Ward"))
        Assert.Equal(1, site.GridCells("Response to the call bell"))
        Assert.DoesNotContain("There is no Questions.", site.Html)
    End Sub

    <Fact>
    Public Sub PickingAGroupFillsItsSubGroupsAndASubGroupReloadsTheGrid()
        Dim site As Site = Site.SignedIn()
        Dim form = NewForm(site)
        site.PostBack("ddlFormName", "ddlFormName=" & form.SlNo)
        site.PostBack("ddlGroup", "ddlGroup=2")
        Assert.Equal({"--Select SubGroup--", "Attention", "Ward"}, site.Options("ddlSubGroup"))
        ' The new form has no lines under sub group 4, so the reloaded grid is empty.
        site.PostBack("ddlSubGroup", "ddlSubGroup=4")
        Assert.Equal("4", site.Selected("ddlSubGroup"))
        Assert.Contains("There is no Questions.", site.Html)
    End Sub

    <Fact>
    Public Sub AnOptionChosenIsAddedUnderTheGroupAndSubGroup()
        Dim site As Site = Site.SignedIn()
        AddOption(site, NewForm(site).SlNo, "3")
        Assert.Equal(1, site.GridCells("Cleanliness of the room"))
        Assert.Equal(1, site.GridCells("Ward"))
    End Sub

    <Fact>
    Public Sub AnOptionAlreadyEnteredOrNoneChosenIsNotAdded()
        Dim site As Site = Site.SignedIn()
        AddOption(site, NewForm(site).SlNo, "3")
        ' Option 3 is already on the form, so only the warning is shown. An empty number and 0
        ' both fail, and the grid still holds a single line.
        site.PostBack("btnAdd", "hdnOptionSlNo=3", "txtOptions=typed")
        Assert.Contains("ShowError('Warning','Option Already Entered');", site.Html)
        site.PostBack("btnAdd", "hdnOptionSlNo=", "txtOptions=typed")
        Assert.Contains("ShowError('Error','Failed to Add New Option...');", site.Html)
        site.PostBack("btnAdd", "hdnOptionSlNo=0", "txtOptions=typed")
        Assert.Contains("ShowError('Error','Failed to Add New Option...');", site.Html)
        Assert.Equal(1, site.GridCells("Cleanliness of the room"))
    End Sub

    <Fact>
    Public Sub TheImageButtonFlipsAnOptionsStatus()
        Dim site As Site = Site.SignedIn()
        AddOption(site, NewForm(site).SlNo, "3")
        ' This is the name of the first image button in the grid, which is the status button of
        ' the only line.
        Dim button As String = Regex.Match(site.Html, "type=""image"" name=""([^""]*)""").Groups(1).Value
        Assert.Equal(1, site.GridCells("Active"))
        ' A browser reports a click on an image input as name.x and name.y. PostBack leaves out
        ' image inputs, so the click is added explicitly, and no __EVENTTARGET is needed.
        site.PostBack("", button & ".x=5", button & ".y=5")
        Assert.Equal(1, site.GridCells("InActive"))
        Assert.Equal(0, site.GridCells("Active"))
        site.PostBack("", button & ".x=5", button & ".y=5")
        Assert.Equal(1, site.GridCells("Active"))
    End Sub

    <Fact>
    Public Sub ANewFormIsSavedAndListedAfterTheReload()
        Dim site As Site = Site.SignedIn()
        Dim name As String = "Form " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' STATUS is "1" after a new form is saved; the edit test shows "2" after an update.
        Assert.Equal("1", site.GetSaved(name, name.Substring(5), "Y", "0", "0")("STATUS"))
        ' A submit button takes part in a postback by sending its own name and value.
        site.PostBack("", "btnLoadddl=Search")
        Assert.Contains(name, site.Options("ddlFormName"))
        Assert.Contains(name, site.Options("ddlFormlist"))
    End Sub

    <Fact>
    Public Sub ATakenFormNameOrShortNameIsRefused()
        Dim site As Site = Site.SignedIn()
        Dim name As String = NewForm(site).Name
        ' PENDING is "0" when the form name is taken and "1" when only the short name is. The
        ' refused form must not appear in the list.
        Assert.Equal("0", site.GetSaved(name, "other", "Y", "0", "0")("PENDING"))
        Assert.Equal("1", site.GetSaved("Other " & name, name.Substring(5), "Y", "0", "0")("PENDING"))
        site.Open(Site.Page)
        Assert.DoesNotContain("Other " & name, site.Options("ddlFormName"))
    End Sub

    <Fact>
    Public Sub AFormIsLoadedForEditAndUpdated()
        Dim site As Site = Site.SignedIn()
        Dim form = NewForm(site)
        ' EditLoad "1" with the form's number loads the form instead of saving it. ACTIVE reads
        ' "1" for status Y and "0" for N.
        Dim loaded As Dictionary(Of String, String) = site.GetSaved("", "", "", "1", form.SlNo)
        Assert.Equal({form.Name, form.Name.Substring(5), "1"}, {loaded("FORMNAME"), loaded("SHORTNAME"), loaded("ACTIVE")})
        Assert.Equal("2", site.GetSaved(form.Name & " v2", "v2", "N", "0", form.SlNo)("STATUS"))
        loaded = site.GetSaved("", "", "", "1", form.SlNo)
        Assert.Equal({form.Name & " v2", "v2", "0"}, {loaded("FORMNAME"), loaded("SHORTNAME"), loaded("ACTIVE")})
    End Sub
End Class
