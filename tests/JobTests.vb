Imports System.Data
Imports AngleSharp.Dom
Imports AngleSharp.Html.Dom

Public Class JobTests
    ''' <summary>
    ''' Reads the data file the site writes and matches names exactly and case-sensitively. This is
    ''' what lets AJobOfAStoredNameIsRefused tell the stored name from its upper-case form.
    ''' </summary>
    Private Shared Function StoredJobs(name As String) As DataRow()
        Dim data As New DataSet()
        data.ReadXml(DataFile)
        Return data.Tables("DiscoveryJobs").Select().Where(Function(row) row("JobName").ToString() = name).ToArray()
    End Function

    Private Shared Sub Fill(page As IDocument, id As String, value As String)
        ' Changes the value in the parsed document only; it reaches the site when a later Post
        ' submits the form.
        page.QuerySelector(Of IHtmlInputElement)("#" & id).Value = value
    End Sub

    ''' <summary>
    ''' Fills the fields the form needs before it saves; the test that empties Description shows
    ''' that a save is refused without it.
    ''' </summary>
    Private Shared Function OpenFilledIn(name As String) As IDocument
        Dim page As IDocument = Open()
        Fill(page, "JobName", name)
        Fill(page, "JobDescription", "Accounts on the test hosts")
        Fill(page, "Description", "Discovered by a test")
        Return page
    End Function

    <Fact>
    Public Sub TheListsShowTheDataFileRows()
        Dim data As New DataSet()
        data.ReadXml(DataFile)
        Dim page As IDocument = Open()
        Assert.Equal("Add Account Discovery Job", page.GetElementById("JobTypeLabel").TextContent)
        Assert.False(Shown(page, "NotificationImage"))
        ' Each triple names the list's control ID, its table in the data file and the column shown
        ' as item text. Labels match check-box lists and options match drop-downs, and the order
        ' is compared too.
        For Each list As String() In {({"Sites", "Sites", "SiteLocation"}), ({"HostTypes", "HostTypes", "HostType"}), ({"OperatingSystems", "OperatingSystems", "OperatingSystem"}),
                                       ({"PasswordListComboBox", "PasswordLists", "PasswordList"}), ({"Scripts", "Scripts", "Description"}), ({"PrivilegedAccountCredential", "PrivilegedAccounts", "Description"})}
            Dim rows = data.Tables(list(1)).Rows.Cast(Of DataRow)().Select(Function(row) row(list(2)).ToString())
            Dim shownItems = page.QuerySelectorAll("#" & list(0) & " option, #" & list(0) & " label").Select(Function(item) item.TextContent.Trim())
            Assert.Equal(rows, shownItems)
        Next
    End Sub

    <Fact>
    Public Sub SaveStoresTheJobAsEntered()
        ' A GUID keeps the name unique, so runs against the same data file, which keeps every
        ' saved job, never hit the duplicate-name refusal.
        Dim name As String = "Saved " & Guid.NewGuid().ToString()
        Dim page As IDocument = OpenFilledIn(name)
        page.QuerySelector(Of IHtmlSelectElement)("#Sites").Value = "2"
        ' HostTypes$0 and $1 are the list's first two check boxes, which the stored "1,2" shows
        ' carry values 1 and 2. OperatingSystems$0 and $2 give "1,3" the same way.
        For Each box As String In {"HostTypes$0", "HostTypes$1", "OperatingSystems$0", "OperatingSystems$2", "SimulationMode"}
            page.QuerySelector(Of IHtmlInputElement)("[name='" & box & "']").IsChecked = True
        Next
        Fill(page, "ExcHostName", "test-host-9")
        Fill(page, "InitialPassword", "Initial-1")
        Pick(page, "GenRandomPassword_1")
        page.QuerySelector(Of IHtmlSelectElement)("#DiscoveryHour").Value = "05"
        page = Post(page, "#SaveButton")
        Assert.Equal("The Discovery Job was saved.", page.GetElementById("Notification").TextContent)
        Assert.True(Shown(page, "NotificationImage"))
        Dim job As DataRow = StoredJobs(name).Single()
        Assert.Equal("Accounts on the test hosts", job("JobDescription").ToString())
        Assert.Equal("2", job("SiteID").ToString())
        Assert.Equal("True", job("SimulationMode").ToString())
        Assert.Equal("1,2", job("HostTypeIDs").ToString())
        Assert.Equal("1,3", job("OperatingSystemIDs").ToString())
        Assert.Equal("test-host-9", job("ExcHostName").ToString())
        Assert.Equal("False", job("GenRandomPassword").ToString())
        Assert.Equal("Initial-1", job("InitialPassword").ToString())
        ' Nothing filled Title_Field, PasswordListComboBox, Interval or DayOfWeek, so these
        ' assertions check the values the page starts with.
        Assert.Equal("[HostName]\[UserName]", job("PasswordTitle").ToString())
        Assert.Equal("Discovered by a test", job("PasswordDescription").ToString())
        Assert.Equal("1", job("PasswordListID").ToString())
        Assert.Equal("05", job("DiscoveryHour").ToString())
        Assert.Equal("W", job("Interval").ToString())
        Assert.Equal("1", job("DayOfWeek").ToString())
    End Sub

    <Fact>
    Public Sub SaveStoresTheDayOfTheIntervalShown()
        Dim name As String = "Monthly " & Guid.NewGuid().ToString()
        Dim page As IDocument = OpenFilledIn(name)
        ' Posting the interval choice runs Interval_SelectedIndexChanged, so the returned page has
        ' the monthly block. DayOfMonth_14, the fifteenth button, holds "15".
        page = Post(page, Pick(page, "Interval_2"))
        Pick(page, "DayOfMonth_14")
        ' The response is not used: the stored row is read back from the file.
        Post(page, "#SaveButton")
        Dim job As DataRow = StoredJobs(name).Single()
        Assert.Equal("15", job("DayOfMonth").ToString())
        Assert.Equal("", job("DayOfWeek").ToString())
    End Sub

    <Fact>
    Public Sub AnEmptyRequiredFieldStoresNothing()
        Dim name As String = "Unsaved " & Guid.NewGuid().ToString()
        Dim page As IDocument = OpenFilledIn(name)
        Fill(page, "Description", "")
        page = Post(page, "#SaveButton")
        Assert.Empty(StoredJobs(name))
        ' The refused save still returns the form with the entered name kept.
        Assert.Equal(name, page.QuerySelector(Of IHtmlInputElement)("#JobName").Value)
    End Sub

    <Fact>
    Public Sub AJobOfAStoredNameIsRefused()
        Dim name As String = "Twice " & Guid.NewGuid().ToString()
        Post(OpenFilledIn(name), "#SaveButton")
        ' The upper-case name differs only in case, so the page refuses it and the file keeps just
        ' the first row.
        Dim page As IDocument = Post(OpenFilledIn(name.ToUpperInvariant()), "#SaveButton")
        Assert.Equal("A Discovery Job with this name already exists.", page.GetElementById("Notification").TextContent)
        Assert.Single(StoredJobs(name))
        Assert.Empty(StoredJobs(name.ToUpperInvariant()))
    End Sub

    <Fact>
    Public Sub CancelOpensAFreshForm()
        Dim page As IDocument = OpenFilledIn("Cancelled")
        page = Post(page, "#CancelButton")
        Assert.Equal(PageUrl, page.Url)
        Assert.Equal("", page.QuerySelector(Of IHtmlInputElement)("#JobName").Value)
        Assert.NotEmpty(page.QuerySelectorAll("#Sites option"))
    End Sub
End Class
