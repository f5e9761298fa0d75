Imports AngleSharp.Dom
Imports AngleSharp.Html.Dom

''' <summary>
''' Tests that each server postback returns a page whose visibility, values or disabled state follow
''' the control just changed. Each test opens a page, changes a control in that document or hands a
''' selector to the shared helpers, posts, and asserts on the document that comes back. Every later
''' step works on the newest returned page, so each test checks a switch one way and then back the
''' other way.
''' </summary>
Public Class PostBackTests
    ''' <summary>
    ''' Passes whatever Pick returns for the radio id straight to Post and returns the posted page.
    ''' </summary>
    Private Shared Function Choose(page As IDocument, radio As String) As IDocument
        Return Post(page, Pick(page, radio))
    End Function

    <Fact>
    Public Sub TheIntervalShowsOnlyItsOwnDayChoice()
        Dim page As IDocument = Choose(Open(), "Interval_2")
        Assert.True(Shown(page, "MonthlyDiv"))
        Assert.False(Shown(page, "WeeklyDiv"))
        ' The second choice is posted from the page that the first postback returned.
        page = Choose(page, "Interval_0")
        Assert.True(Shown(page, "DailyDiv"))
        Assert.False(Shown(page, "MonthlyDiv"))
    End Sub

    <Fact>
    Public Sub TheWindowsHostTypeShowsTheLocalAdminGroup()
        Dim page As IDocument = Check(Open(), "#HostTypes", "Linux", True)
        Assert.False(Shown(page, "LocalAdminGroupDIV"))
        page = Check(page, "#HostTypes", "Windows", True)
        Assert.Equal("Administrators", page.QuerySelector(Of IHtmlInputElement)("#LocalAdminGroupDIV #AdminGroupName").Value)
        ' Calling Check with False for the same value is expected to hide the group again.
        page = Check(page, "#HostTypes", "Windows", False)
        Assert.False(Shown(page, "LocalAdminGroupDIV"))
    End Sub

    <Fact>
    Public Sub ASiteWithAMaintenanceWindowShowsIt()
        Dim page As IDocument = Open()
        Assert.Equal("Saturday 22:00 - Sunday 04:00", page.GetElementById("MaintenanceWindow").TextContent)
        ' The select value is set on the current document before posting, so the postback sees the
        ' new site.
        page.QuerySelector(Of IHtmlSelectElement)("#Sites").Value = "2"
        page = Post(page, "#Sites")
        Assert.False(Shown(page, "MaintenanceWindowDiv"))
        page.QuerySelector(Of IHtmlSelectElement)("#Sites").Value = "3"
        page = Post(page, "#Sites")
        Assert.Equal("Every day 01:00 - 03:00", page.GetElementById("MaintenanceWindow").TextContent)
    End Sub

    <Fact>
    Public Sub PasswordResetsEnableTheirSettings()
        Dim page As IDocument = Open()
        page.QuerySelector(Of IHtmlInputElement)("#PasswordResetEnabled").IsChecked = False
        page = Post(page, "#PasswordResetEnabled")
        For Each selector As String In {"#ResetPassword_0", "#ChangeOnCheckin", "#Scripts"}
            ' The selector is passed as the assertion message, so a failure names the control that
            ' is still enabled.
            Assert.True(page.QuerySelector(selector).HasAttribute("disabled"), selector)
        Next
        page.QuerySelector(Of IHtmlInputElement)("#PasswordResetEnabled").IsChecked = True
        page = Post(page, "#PasswordResetEnabled")
        For Each selector As String In {"#ResetPassword_0", "#ChangeOnCheckin", "#Scripts"}
            Assert.False(page.QuerySelector(selector).HasAttribute("disabled"), selector)
        Next
    End Sub
End Class
