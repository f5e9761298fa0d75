Imports AngleSharp.Dom

Public Class PageTests
    <Fact>
    Public Sub PageOpensWithItsWholeForm()
        Dim page As IDocument = Open()
        Assert.Equal(200, CInt(page.StatusCode))
        Assert.DoesNotContain("Server Error", page.Body.TextContent)
        For Each id As String In {"JobName", "JobDescription", "Sites", "SimulationMode", "HostTypes", "OperatingSystems", "AccountsToDiscover", "PasswordListComboBox", "Title_Field", "Scripts", "PrivilegedAccountCredential", "DiscoveryHour", "DiscoveryMinute", "Interval", "DayOfWeek"}
            Assert.True(Shown(page, id), id)
        Next
        For Each label As String In {"Discovery Job Name", "Host Types", "Password List", "Privileged Account Credential", "Execute Discovery Job at", "Interval"}
            Assert.Contains(label, page.Body.TextContent)
        Next
        Assert.Equal("Save", page.GetElementById("SaveButton").TextContent)
        Assert.Equal("Cancel", page.GetElementById("CancelButton").TextContent)
    End Sub

    <Fact>
    Public Sub ChoosingTheScheduleTabShowsItsFieldsAndHidesTheSettings()
        Dim page As IDocument = Open()
        ' The multipage marks each unselected view with display none while rendering, after view
        ' state is saved, so the style is not kept. Once the second tab is posted, SchedulePage
        ' has no style attribute at all.
        Assert.Contains("none", page.GetElementById("SchedulePage").GetAttribute("style"))
        ' The second link of the strip is the Schedule tab; its href posts index 1 back to the
        ' strip.
        page = Post(page, "#RadTabStrip1 a:nth-child(2)")
        Assert.Null(page.GetElementById("SchedulePage").GetAttribute("style"))
        Assert.Contains("none", page.GetElementById("DiscoveryJobSettingsPage").GetAttribute("style"))
        Assert.Contains("selectedTab", page.QuerySelector("#RadTabStrip1 a:nth-child(2)").ClassName)
    End Sub
End Class
