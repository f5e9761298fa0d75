Imports System.Data
Imports System.Web.UI
Imports Telerik.Web.UI

' Code-behind of ~/passwords/discovery/addaccountjob.aspx: the page that adds an account discovery job.
Public Class passwords_discovery_addaccountjob
    Inherits Page

    ''' <summary>
    ''' ASP.NET sets each of these fields to the markup control with the same ID. WithEvents is what
    ''' lets the Handles clauses below attach to those controls' events.
    ''' </summary>
    Protected WithEvents litHead As WebControls.Literal
    Protected WithEvents RadCodeBlock1 As RadCodeBlock
    Protected WithEvents Head1 As HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As RadScriptManager
    Protected WithEvents RadAjaxManager1 As RadAjaxManager
    Protected WithEvents Image2 As WebControls.Image
    Protected WithEvents JobTypeLabel As WebControls.Label
    Protected WithEvents NotificationImage As WebControls.Image
    Protected WithEvents Notification As WebControls.Label
    Protected WithEvents RadTabStrip1 As RadTabStrip
    Protected WithEvents JobName As WebControls.TextBox
    Protected WithEvents JobDescription As WebControls.TextBox
    Protected WithEvents Label11 As WebControls.Label
    Protected WithEvents Sites As RadComboBox
    Protected WithEvents SimulationMode As WebControls.CheckBox
    Protected WithEvents ReportAllActivities As WebControls.RadioButtonList
    Protected WithEvents HostTypes As RadComboBox
    Protected WithEvents OperatingSystems As RadComboBox
    Protected WithEvents IncHostName As WebControls.TextBox
    Protected WithEvents IncTagName As WebControls.TextBox
    Protected WithEvents ExcHostName As WebControls.TextBox
    Protected WithEvents ExcTagName As WebControls.TextBox
    Protected WithEvents AccountsToDiscover As WebControls.TextBox
    Protected WithEvents AccountsToExclude As WebControls.TextBox
    Protected WithEvents AdminGroupName As WebControls.TextBox
    Protected WithEvents LocalAdminGroupDIV As HtmlControls.HtmlGenericControl
    Protected WithEvents Div1 As HtmlControls.HtmlGenericControl
    Protected WithEvents PasswordResetEnabled As WebControls.CheckBox
    Protected WithEvents HeartbeatEnabled As WebControls.CheckBox
    Protected WithEvents PasswordListComboBox As RadComboBox
    Protected WithEvents GenRandomPassword As WebControls.RadioButtonList
    Protected WithEvents InitialPassword As WebControls.TextBox
    Protected WithEvents ResetPassword As WebControls.RadioButtonList
    Protected WithEvents RequiresCheckOut As WebControls.CheckBox
    Protected WithEvents ChangeOnCheckin As WebControls.CheckBox
    Protected WithEvents CheckInHour As RadComboBox
    Protected WithEvents CheckInMin As RadComboBox
    Protected WithEvents Title_Field As WebControls.TextBox
    Protected WithEvents Description As WebControls.TextBox
    Protected WithEvents Scripts As RadComboBox
    Protected WithEvents Div2 As HtmlControls.HtmlGenericControl
    Protected WithEvents PrivilegedAccountCredential As RadComboBox
    Protected WithEvents Div3 As HtmlControls.HtmlGenericControl
    Protected WithEvents DiscoveryJobSettingsPage As RadPageView
    Protected WithEvents Image1 As WebControls.Image
    Protected WithEvents MaintenanceWindow As WebControls.Label
    Protected WithEvents MaintenanceWindowDiv As HtmlControls.HtmlGenericControl
    Protected WithEvents DiscoveryHour As RadComboBox
    Protected WithEvents DiscoveryMinute As RadComboBox
    Protected WithEvents Interval As WebControls.RadioButtonList
    Protected WithEvents DailyDiv As HtmlControls.HtmlGenericControl
    Protected WithEvents DayOfWeek As WebControls.RadioButtonList
    Protected WithEvents WeeklyDiv As HtmlControls.HtmlGenericControl
    Protected WithEvents DayOfMonth As WebControls.RadioButtonList
    Protected WithEvents MonthlyDiv As HtmlControls.HtmlGenericControl
    Protected WithEvents SchedulePage As RadPageView
    Protected WithEvents RadMultiPage1 As RadMultiPage
    Protected WithEvents SaveButton As WebControls.LinkButton
    Protected WithEvents CancelButton As WebControls.LinkButton
    Protected WithEvents MainPanel As RadAjaxPanel
    Protected WithEvents RequiredFieldValidator1 As WebControls.RequiredFieldValidator
    Protected WithEvents RequiredFieldValidator2 As WebControls.RequiredFieldValidator
    Protected WithEvents RequiredFieldValidator5 As WebControls.RequiredFieldValidator
    Protected WithEvents RequiredFieldValidator6 As WebControls.RequiredFieldValidator
    Protected WithEvents ValidationSummary1 As WebControls.ValidationSummary
    Protected WithEvents form1 As HtmlControls.HtmlForm

    ' The lists the page offers and the jobs it saves.
    Private ReadOnly Property DataFile As String
        Get
            ' MapPath turns the app-relative path into a disk path. LoadData reads this file and
            ' SaveButton_Click writes it back, so both work on the same file.
            Return Server.MapPath("~/App_Data/discovery.xml")
        End Get
    End Property

    ''' <summary>
    ''' Each call reads the whole file into a new DataSet, so a caller sees jobs saved by earlier
    ''' requests. A missing or malformed file makes ReadXml throw, and the request fails.
    ''' </summary>
    Private Function LoadData() As DataSet
        Dim data As New DataSet()
        data.ReadXml(DataFile)
        Return data
    End Function

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' On postbacks the controls keep their items, selections and entries through view state
        ' and posted data, so the lists are bound only on a first GET. CancelButton_Click relies
        ' on this to get a freshly bound form.
        If IsPostBack Then Return
        JobTypeLabel.Text = "Add Account Discovery Job"
        Dim data As DataSet = LoadData()
        Sites.DataTextField = "SiteLocation"
        Sites.DataValueField = "SiteID"
        HostTypes.DataTextField = "HostType"
        HostTypes.DataValueField = "HostTypeID"
        OperatingSystems.DataTextField = "OperatingSystem"
        OperatingSystems.DataValueField = "OperatingSystemID"
        Sites.DataSource = data.Tables("Sites")
        HostTypes.DataSource = data.Tables("HostTypes")
        OperatingSystems.DataSource = data.Tables("OperatingSystems")
        PasswordListComboBox.DataSource = data.Tables("PasswordLists")
        Scripts.DataSource = data.Tables("Scripts")
        PrivilegedAccountCredential.DataSource = data.Tables("PrivilegedAccounts")
        ' Page.DataBind binds the page and every child control, which fills each combo box from
        ' its DataSource. It has to run before ShowMaintenanceWindow, which reads
        ' Sites.SelectedValue from the filled items.
        DataBind()
        ShowMaintenanceWindow(data)
    End Sub

    ' A site with a maintenance window shows it on the Schedule tab.
    Private Sub ShowMaintenanceWindow(data As DataSet)
        ' Cleared first, so a selection with no matching row, or a row with an empty window,
        ' leaves the text empty and hides the block. If several rows share the selected SiteID,
        ' the last one wins.
        MaintenanceWindow.Text = ""
        For Each site As DataRow In data.Tables("Sites").Rows
            If site("SiteID").ToString() = Sites.SelectedValue Then MaintenanceWindow.Text = site("MaintenanceWindow").ToString()
        Next
        MaintenanceWindowDiv.Visible = MaintenanceWindow.Text <> ""
    End Sub

    Protected Sub Sites_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sites.SelectedIndexChanged
        ShowMaintenanceWindow(LoadData())
    End Sub

    Protected Sub HostTypes_ItemChecked(sender As Object, e As EventArgs) Handles HostTypes.ItemChecked
        ' Item text is compared exactly and case-sensitively, so the admin group field shows only
        ' while an item whose text is exactly "Windows" is checked.
        LocalAdminGroupDIV.Visible = HostTypes.CheckedItems.Exists(Function(item) item.Text = "Windows")
    End Sub

    ' The settings that only apply to password resets.
    Protected Sub PasswordResetEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles PasswordResetEnabled.CheckedChanged
        ' Disabling only limits editing: SaveButton_Click stores ResetPassword, ChangeOnCheckin
        ' and Scripts whatever their enabled state.
        ResetPassword.Enabled = PasswordResetEnabled.Checked
        ChangeOnCheckin.Enabled = PasswordResetEnabled.Checked
        Scripts.Enabled = PasswordResetEnabled.Checked
    End Sub

    Protected Sub Interval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Interval.SelectedIndexChanged
        ' At most one block shows: "D", "W" and "M" pick daily, weekly and monthly, and any other
        ' value hides all three. SaveButton_Click reads WeeklyDiv and MonthlyDiv visibility to
        ' decide which day to store.
        DailyDiv.Visible = Interval.SelectedValue = "D"
        WeeklyDiv.Visible = Interval.SelectedValue = "W"
        MonthlyDiv.Visible = Interval.SelectedValue = "M"
    End Sub

    Protected Sub Page_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
        ' PreRender runs after the click handlers of the same request, so the image follows the
        ' message SaveButton_Click just set. A Label keeps its text in view state, so a message
        ' also stays on later postbacks until it is changed.
        NotificationImage.Visible = Notification.Text <> ""
    End Sub

    Private Shared Function CheckedValues(combo As RadComboBox) As String
        ' Gives the checked item values in list order, joined by commas; when none is checked, the
        ' result is an empty string. With the items of values 1 and 3 checked, the result is
        ' "1,3".
        Return String.Join(",", combo.CheckedItems.Select(Function(item) item.Value))
    End Function

    Protected Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' The LinkButton validates the page before this event runs. When a required field is
        ' empty, the method returns before reading the file, so nothing is stored and the posted
        ' entries stay in their fields.
        If Not IsValid Then Return
        Dim data As DataSet = LoadData()
        Dim jobs As DataTable = data.Tables("DiscoveryJobs")
        ' Names are compared ordinal and case-insensitive, without trimming, so "Job A" refuses
        ' "JOB A" but not "Job A ". The refusal returns before any row is made.
        For Each job As DataRow In jobs.Rows
            If String.Equals(job("JobName").ToString(), JobName.Text, StringComparison.OrdinalIgnoreCase) Then
                Notification.Text = "A Discovery Job with this name already exists."
                Return
            End If
        Next
        ' NewRow takes the columns of DiscoveryJobs as read from the file. Assigning a column name
        ' the table lacks throws ArgumentException, so every name below must exist there.
        Dim row As DataRow = jobs.NewRow()
        row("JobName") = JobName.Text
        row("JobDescription") = JobDescription.Text
        row("SiteID") = Sites.SelectedValue
        row("SimulationMode") = SimulationMode.Checked
        row("ReportAllActivities") = ReportAllActivities.SelectedValue
        row("HostTypeIDs") = CheckedValues(HostTypes)
        row("OperatingSystemIDs") = CheckedValues(OperatingSystems)
        row("IncHostName") = IncHostName.Text
        row("IncTagName") = IncTagName.Text
        row("ExcHostName") = ExcHostName.Text
        row("ExcTagName") = ExcTagName.Text
        row("AccountsToDiscover") = AccountsToDiscover.Text
        row("AccountsToExclude") = AccountsToExclude.Text
        row("AdminGroupName") = AdminGroupName.Text
        row("PasswordResetEnabled") = PasswordResetEnabled.Checked
        row("HeartbeatEnabled") = HeartbeatEnabled.Checked
        row("PasswordListID") = PasswordListComboBox.SelectedValue
        row("GenRandomPassword") = GenRandomPassword.SelectedValue
        row("InitialPassword") = InitialPassword.Text
        row("ResetPassword") = ResetPassword.SelectedValue
        row("RequiresCheckOut") = RequiresCheckOut.Checked
        row("ChangeOnCheckin") = ChangeOnCheckin.Checked
        row("CheckInHour") = CheckInHour.SelectedValue
        row("CheckInMin") = CheckInMin.SelectedValue
        row("PasswordTitle") = Title_Field.Text
        row("PasswordDescription") = Description.Text
        row("Script") = Scripts.SelectedValue
        row("PrivilegedAccountID") = PrivilegedAccountCredential.SelectedValue
        row("DiscoveryHour") = DiscoveryHour.SelectedValue
        row("DiscoveryMinute") = DiscoveryMinute.SelectedValue
        row("Interval") = Interval.SelectedValue
        ' A day is stored only for the interval whose block shows. With Interval "M" and day 15
        ' picked, DayOfMonth is "15" and DayOfWeek is empty; with "D", both are empty.
        row("DayOfWeek") = If(WeeklyDiv.Visible, DayOfWeek.SelectedValue, "")
        row("DayOfMonth") = If(MonthlyDiv.Visible, DayOfMonth.SelectedValue, "")
        jobs.Rows.Add(row)
        ' WriteXml rewrites the whole file from the DataSet loaded at the start of this request,
        ' with the one new row added.
        data.WriteXml(DataFile)
        Notification.Text = "The Discovery Job was saved."
    End Sub

    ' Drops what was entered: a fresh form.
    Protected Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' The redirect makes the browser send a GET, which is not a postback, so Page_Load binds
        ' fresh lists and each field starts at its markup default. Response.Redirect ends the
        ' current response.
        Response.Redirect(AppRelativeVirtualPath)
    End Sub
End Class
