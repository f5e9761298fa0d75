Imports System.Web.UI
Imports Telerik.Web.UI

' Code-behind of ~/passwords/discovery/addaccountjob.aspx: the page that adds an account discovery job.
Public Class passwords_discovery_addaccountjob
    Inherits Page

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
End Class
