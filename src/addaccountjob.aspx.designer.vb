Option Strict On
Option Explicit On

Imports System.Web.UI
Imports Telerik.Web.UI
Imports HtmlControls = System.Web.UI.HtmlControls
Imports WebControls = System.Web.UI.WebControls

Namespace ASP
Public Class passwords_discovery_addaccountjob_aspx
    Inherits Global.passwords_discovery_addaccountjob

    Private Shared initialized As Boolean
    Private Shared stringResource As Object
    Private Shared wrappedFileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/passwords/discovery/addaccountjob.aspx"
        If Not initialized Then
            stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/passwords/discovery/addaccountjob.aspx"
            dependencies(1) = "~/passwords/discovery/addaccountjob.aspx.vb"
            wrappedFileDependencies = GetWrappedFileDependencies(dependencies)
            initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Private Shared Function Pixels(value As Double) As WebControls.Unit
        Return New WebControls.Unit(value, WebControls.UnitType.Pixel)
    End Function

    Private Function BuildComboItem(text As String, selected As Boolean) As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = text
        item.Value = text
        If selected Then
            item.Selected = True
        End If
        Return item
    End Function

    Private Shared Function BuildListItem(value As String, text As String, selected As Boolean) As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Value = value
        If selected Then
            item.Selected = True
        End If
        item.Text = text
        Return item
    End Function

    Private Function BuildStylesheetLink() As HtmlControls.HtmlLink
        Dim link As New HtmlControls.HtmlLink()
        link.Href = "~/App_Themes/stylesheet-8000.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    Private Function BuildTitle() As HtmlControls.HtmlTitle
        Return New HtmlControls.HtmlTitle()
    End Function

    Private Function BuildLitHead() As WebControls.Literal
        Dim ctl As New WebControls.Literal()
        litHead = ctl
        ctl.ID = "litHead"
        Return ctl
    End Function

    Private Function BuildSkinCodeBlock() As RadCodeBlock
        Dim block As New RadCodeBlock()
        block.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderSkinCodeBlock))
        Return block
    End Function

    Private Sub RenderSkinCodeBlock(writer As HtmlTextWriter, parameterContainer As Global.System.Web.UI.Control)
        Me.WriteUTF8ResourceString(writer, 0, 349, True)
        writer.Write(Global.Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
        Me.WriteUTF8ResourceString(writer, 349, 440, True)
    End Sub

    Private Function BuildRadCodeBlock1() As RadCodeBlock
        Dim block As New RadCodeBlock()
        RadCodeBlock1 = block
        block.ID = "RadCodeBlock1"
        Dim parser As IParserAccessor = block
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(789, 923, True))
        Return block
    End Function

    Private Function BuildHead1() As HtmlControls.HtmlHead
        Dim head As New HtmlControls.HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(BuildStylesheetLink())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8136.min.js""></script>" & vbCrLf & "    "))
        parser.AddParsedSubObject(BuildTitle())
        parser.AddParsedSubObject(BuildLitHead())
        parser.AddParsedSubObject(BuildSkinCodeBlock())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <style type=""text/css"">" & vbCrLf & "        td input[type=""radio""], label {" & vbCrLf & "            cursor: pointer;" & vbCrLf & "        }" & vbCrLf & "    </style>" & vbCrLf & vbCrLf & "    "))
        parser.AddParsedSubObject(BuildRadCodeBlock1())
        Return head
    End Function

    Private Function BuildRadScriptManager1() As RadScriptManager
        Dim manager As New RadScriptManager()
        RadScriptManager1 = manager
        manager.ID = "RadScriptManager1"
        manager.AsyncPostBackTimeout = 3600
        Return manager
    End Function

    Private Function BuildHostTypesAjaxSetting() As AjaxSetting
        Dim setting As New AjaxSetting()
        setting.AjaxControlID = "HostTypes"
        Dim updated As New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        setting.UpdatedControls.Add(updated)
        Return setting
    End Function

    Private Function BuildRadAjaxManager1() As RadAjaxManager
        Dim manager As New RadAjaxManager()
        RadAjaxManager1 = manager
        manager.ApplyStyleSheetSkin(Me)
        manager.ID = "RadAjaxManager1"
        DirectCast(manager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        manager.AjaxSettings.Add(BuildHostTypesAjaxSetting())
        Return manager
    End Function

    Private Function BuildImage2() As WebControls.Image
        Dim img As New WebControls.Image()
        Image2 = img
        img.ApplyStyleSheetSkin(Me)
        img.ID = "Image2"
        img.ImageUrl = "~/images/black-discover-hosts-16.png"
        img.ImageAlign = WebControls.ImageAlign.Baseline
        Return img
    End Function

    Private Function BuildJobTypeLabel() As WebControls.Label
        Dim lbl As New WebControls.Label()
        JobTypeLabel = lbl
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "JobTypeLabel"
        Return lbl
    End Function

    Private Function BuildNotificationImage() As WebControls.Image
        Dim img As New WebControls.Image()
        NotificationImage = img
        img.ApplyStyleSheetSkin(Me)
        img.ID = "NotificationImage"
        img.ImageUrl = "~/images/red-info-16.png"
        img.ImageAlign = WebControls.ImageAlign.AbsBottom
        DirectCast(img, IAttributeAccessor).SetAttribute("style", "padding-right: 5px;")
        Return img
    End Function

    Private Function BuildNotification() As WebControls.Label
        Dim lbl As New WebControls.Label()
        Notification = lbl
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "Notification"
        Return lbl
    End Function

    Private Function BuildTab(text As String) As RadTab
        Dim tab As New RadTab()
        tab.ApplyStyleSheetSkin(Me)
        tab.Text = text
        Return tab
    End Function

    Private Function BuildRadTabStrip1() As RadTabStrip
        Dim strip As New RadTabStrip()
        RadTabStrip1 = strip
        strip.ApplyStyleSheetSkin(Me)
        strip.ID = "RadTabStrip1"
        strip.Orientation = TabStripOrientation.HorizontalTop
        strip.Width = Pixels(997.0)
        strip.SelectedIndex = 0
        strip.MultiPageID = "RadMultiPage1"
        strip.Skin = "Metro"
        strip.CausesValidation = False
        strip.Tabs.Add(BuildTab("Discovery Job Settings"))
        strip.Tabs.Add(BuildTab("Schedule"))
        Return strip
    End Function

    Private Function BuildJobName() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        JobName = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "JobName"
        box.Width = Pixels(555.0)
        box.MaxLength = 100
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildJobDescription() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        JobDescription = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "JobDescription"
        box.Width = Pixels(555.0)
        box.MaxLength = 300
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildLabel11() As WebControls.Label
        Dim lbl As New WebControls.Label()
        Label11 = lbl
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "Label11"
        lbl.Text = "Site Location"
        Return lbl
    End Function

    Private Function BuildSites() As RadComboBox
        Dim combo As New RadComboBox()
        Sites = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "Sites"
        combo.Skin = "Metro"
        combo.Width = Pixels(558.0)
        combo.MaxHeight = Pixels(300.0)
        combo.DropDownWidth = Pixels(558.0)
        combo.NoWrap = True
        combo.AutoPostBack = True
        combo.CausesValidation = False
        combo.Filter = RadComboBoxFilter.Contains
        combo.AllowCustomText = False
        combo.MarkFirstMatch = False
        Return combo
    End Function

    Private Function BuildSimulationMode() As WebControls.CheckBox
        Dim box As New WebControls.CheckBox()
        SimulationMode = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "SimulationMode"
        box.CausesValidation = False
        Return box
    End Function

    Private Function BuildReportAllActivities() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        ReportAllActivities = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ReportAllActivities"
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        list.Items.Add(BuildListItem("False", "Only newly Discovered Accounts", True))
        list.Items.Add(BuildListItem("True", "All Discovered Accounts - New or Existing", False))
        Return list
    End Function

    Private Function BuildHostTypes() As RadComboBox
        Dim combo As New RadComboBox()
        HostTypes = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "HostTypes"
        combo.Skin = "Metro"
        combo.Width = Pixels(440.0)
        combo.AutoPostBack = True
        combo.MaxHeight = Pixels(440.0)
        combo.CausesValidation = False
        combo.CheckBoxes = True
        combo.DropDownWidth = Pixels(350.0)
        combo.NoWrap = True
        combo.EmptyMessage = "-- Select Host Type--"
        Return combo
    End Function

    Private Function BuildOperatingSystems() As RadComboBox
        Dim combo As New RadComboBox()
        OperatingSystems = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "OperatingSystems"
        combo.Skin = "Metro"
        combo.Width = Pixels(440.0)
        combo.AutoPostBack = True
        combo.MaxHeight = Pixels(440.0)
        combo.CausesValidation = False
        combo.CheckBoxes = True
        combo.DropDownWidth = Pixels(350.0)
        combo.NoWrap = True
        combo.EmptyMessage = "-- Select OS --"
        Return combo
    End Function

    Private Function BuildIncHostName() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        IncHostName = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "IncHostName"
        box.Width = Pixels(440.0)
        box.MaxLength = 1000
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildIncTagName() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        IncTagName = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "IncTagName"
        box.Width = Pixels(440.0)
        box.MaxLength = 1000
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildExcHostName() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        ExcHostName = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "ExcHostName"
        box.Width = Pixels(440.0)
        box.MaxLength = 1000
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildExcTagName() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        ExcTagName = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "ExcTagName"
        box.Width = Pixels(440.0)
        box.MaxLength = 1000
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildAccountsToDiscover() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        AccountsToDiscover = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "AccountsToDiscover"
        box.Width = Pixels(440.0)
        box.MaxLength = 1000
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildAccountsToExclude() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        AccountsToExclude = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "AccountsToExclude"
        box.Width = Pixels(440.0)
        box.MaxLength = 1000
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildAdminGroupName() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        AdminGroupName = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "AdminGroupName"
        box.Width = Pixels(440.0)
        box.MaxLength = 50
        box.AutoPostBack = False
        box.Text = "Administrators"
        Return box
    End Function

    Private Function BuildLocalAdminGroupDIV() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        LocalAdminGroupDIV = div
        div.ID = "LocalAdminGroupDIV"
        div.Visible = False
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1712, 709, True))
        parser.AddParsedSubObject(BuildAdminGroupName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2421, 431, True))
        Return div
    End Function

    Private Function BuildDiv1() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        Div1 = div
        div.ID = "Div1"
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "padding: 10px 5px 10px 5px;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2852, 584, True))
        parser.AddParsedSubObject(BuildHostTypes())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3436, 414, True))
        parser.AddParsedSubObject(BuildOperatingSystems())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3850, 1120, True))
        parser.AddParsedSubObject(BuildIncHostName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4970, 411, True))
        parser.AddParsedSubObject(BuildIncTagName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5381, 1308, True))
        parser.AddParsedSubObject(BuildExcHostName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 15px;"">&nbsp;</td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    "))
        parser.AddParsedSubObject(BuildExcTagName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6689, 1150, True))
        parser.AddParsedSubObject(BuildAccountsToDiscover())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7839, 434, True))
        parser.AddParsedSubObject(BuildAccountsToExclude())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8273, 344, True))
        parser.AddParsedSubObject(BuildLocalAdminGroupDIV())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        "))
        Return div
    End Function

    Private Function BuildPasswordResetEnabled() As WebControls.CheckBox
        Dim box As New WebControls.CheckBox()
        PasswordResetEnabled = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "PasswordResetEnabled"
        box.AutoPostBack = True
        box.Checked = True
        Return box
    End Function

    Private Function BuildHeartbeatEnabled() As WebControls.CheckBox
        Dim box As New WebControls.CheckBox()
        HeartbeatEnabled = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "HeartbeatEnabled"
        box.AutoPostBack = False
        box.Checked = True
        Return box
    End Function

    Private Function BuildPasswordListComboBox() As RadComboBox
        Dim combo As New RadComboBox()
        PasswordListComboBox = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "PasswordListComboBox"
        combo.Skin = "Metro"
        combo.Width = Pixels(335.0)
        combo.AutoPostBack = True
        combo.MaxHeight = Pixels(300.0)
        combo.CausesValidation = False
        combo.DropDownWidth = Pixels(593.0)
        combo.NoWrap = True
        combo.Filter = RadComboBoxFilter.Contains
        combo.AllowCustomText = False
        combo.MarkFirstMatch = False
        combo.DataTextField = "PasswordList"
        combo.DataValueField = "PasswordListID"
        DirectCast(combo, IAttributeAccessor).SetAttribute("style", "padding-top: 5px;")
        Return combo
    End Function

    Private Function BuildGenRandomPassword() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        GenRandomPassword = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "GenRandomPassword"
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        list.Items.Add(BuildListItem("True", "Yes", True))
        list.Items.Add(BuildListItem("False", "No", False))
        Return list
    End Function

    Private Function BuildInitialPassword() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        InitialPassword = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "InitialPassword"
        box.Width = Pixels(330.0)
        box.MaxLength = 500
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildResetPassword() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        ResetPassword = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ResetPassword"
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        list.Items.Add(BuildListItem("True", "Yes", False))
        list.Items.Add(BuildListItem("False", "No", True))
        Return list
    End Function

    Private Function BuildRequiresCheckOut() As WebControls.CheckBox
        Dim box As New WebControls.CheckBox()
        RequiresCheckOut = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "RequiresCheckOut"
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildChangeOnCheckin() As WebControls.CheckBox
        Dim box As New WebControls.CheckBox()
        ChangeOnCheckin = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "ChangeOnCheckin"
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildCheckInHour() As RadComboBox
        Dim combo As New RadComboBox()
        CheckInHour = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "CheckInHour"
        combo.Skin = "Metro"
        combo.Width = Pixels(45.0)
        combo.DropDownWidth = Pixels(280.0)
        combo.DropDownCssClass = "multipleRowsColumns"
        DirectCast(combo, IAttributeAccessor).SetAttribute("style", "margin-top: -4px;")
        For hour As Integer = 0 To 23
            combo.Items.Add(BuildComboItem(hour.ToString("00"), hour = 1))
        Next
        Return combo
    End Function

    Private Function BuildCheckInMin() As RadComboBox
        Dim combo As New RadComboBox()
        CheckInMin = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "CheckInMin"
        combo.Skin = "Metro"
        combo.Width = Pixels(45.0)
        combo.DropDownWidth = Pixels(280.0)
        combo.DropDownCssClass = "multipleRowsColumns"
        DirectCast(combo, IAttributeAccessor).SetAttribute("style", "margin-top: -4px;")
        For minute As Integer = 0 To 55 Step 5
            combo.Items.Add(BuildComboItem(minute.ToString("00"), minute = 0))
        Next
        Return combo
    End Function

    Private Function BuildTitle_Field() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        Title_Field = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "Title_Field"
        box.Width = Pixels(330.0)
        box.MaxLength = 255
        box.AutoPostBack = False
        box.Text = "[HostName]\[UserName]"
        Return box
    End Function

    Private Function BuildDescription() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        Description = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "Description"
        box.Width = Pixels(330.0)
        box.MaxLength = 255
        box.AutoPostBack = False
        Return box
    End Function

    Private Function BuildScripts() As RadComboBox
        Dim combo As New RadComboBox()
        Scripts = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "Scripts"
        combo.Skin = "Metro"
        combo.Width = Pixels(415.0)
        combo.AutoPostBack = True
        combo.MaxHeight = Pixels(300.0)
        combo.CausesValidation = False
        combo.DropDownWidth = Pixels(415.0)
        combo.NoWrap = True
        combo.Filter = RadComboBoxFilter.Contains
        combo.AllowCustomText = False
        combo.MarkFirstMatch = False
        combo.DataTextField = "Description"
        DirectCast(combo, IAttributeAccessor).SetAttribute("style", "padding-top: 5px;")
        Return combo
    End Function

    Private Function BuildDiv2() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        Div2 = div
        div.ID = "Div2"
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "padding: 10px 5px 10px 5px;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8617, 457, True))
        parser.AddParsedSubObject(BuildPasswordResetEnabled())
        parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp;&nbsp;&nbsp;Enabled for Heartbeat "))
        parser.AddParsedSubObject(BuildHeartbeatEnabled())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9074, 379, True))
        parser.AddParsedSubObject(BuildPasswordListComboBox())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9453, 467, True))
        parser.AddParsedSubObject(BuildGenRandomPassword())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9920, 373, True))
        parser.AddParsedSubObject(BuildInitialPassword())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10293, 332, True))
        parser.AddParsedSubObject(BuildResetPassword())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10625, 302, True))
        parser.AddParsedSubObject(BuildRequiresCheckOut())
        parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & vbCrLf & "                                            Change Password On Check In"))
        parser.AddParsedSubObject(BuildChangeOnCheckin())
        parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp;&nbsp;&nbsp&nbsp;&nbsp&nbsp;&nbsp;" & vbCrLf & "                                            Check In Automatically&nbsp;" & vbCrLf & "                                            "))
        parser.AddParsedSubObject(BuildCheckInHour())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                &nbsp;Hour(s)&nbsp;" & vbCrLf & "                                            "))
        parser.AddParsedSubObject(BuildCheckInMin())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10927, 890, True))
        parser.AddParsedSubObject(BuildTitle_Field())
        parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & "                                                    <td style=""vertical-align: top; width: 15px;"">&nbsp;</td>" & vbCrLf & "                                                    <td style=""vertical-align: top;""><strong>Description</strong>&nbsp;&nbsp;"))
        parser.AddParsedSubObject(BuildDescription())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11817, 456, True))
        parser.AddParsedSubObject(BuildScripts())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return div
    End Function

    Private Function BuildPrivilegedAccountCredential() As RadComboBox
        Dim combo As New RadComboBox()
        PrivilegedAccountCredential = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "PrivilegedAccountCredential"
        combo.Skin = "Metro"
        combo.Width = Pixels(500.0)
        combo.AutoPostBack = False
        combo.MaxHeight = Pixels(300.0)
        combo.CausesValidation = False
        combo.DropDownWidth = Pixels(500.0)
        combo.NoWrap = True
        combo.Filter = RadComboBoxFilter.Contains
        combo.AllowCustomText = False
        combo.MarkFirstMatch = False
        combo.DataTextField = "Description"
        combo.DataValueField = "PrivilegedAccountID"
        Return combo
    End Function

    Private Function BuildDiv3() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        Div3 = div
        div.ID = "Div3"
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "padding: 10px 5px 10px 5px;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12273, 311, True))
        parser.AddParsedSubObject(BuildPrivilegedAccountCredential())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return div
    End Function

    Private Function BuildDiscoveryJobSettingsPage() As RadPageView
        Dim page As New RadPageView()
        DiscoveryJobSettingsPage = page
        page.ApplyStyleSheetSkin(Me)
        page.ID = "DiscoveryJobSettingsPage"
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12584, 632, True))
        parser.AddParsedSubObject(BuildJobName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13216, 527, True))
        parser.AddParsedSubObject(BuildJobDescription())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td style=""height: 30px; width: 200px;""><strong>"))
        parser.AddParsedSubObject(BuildLabel11())
        parser.AddParsedSubObject(New LiteralControl("</strong><span class=""requiredField"">*</span></td>" & vbCrLf & "                                            <td style=""width: 15px;"">:</td>" & vbCrLf & "                                            <td style=""height: 30px;"">" & vbCrLf & "                                                 "))
        parser.AddParsedSubObject(BuildSites())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13743, 540, True))
        parser.AddParsedSubObject(BuildSimulationMode())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14283, 641, True))
        parser.AddParsedSubObject(BuildReportAllActivities())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14924, 425, True))
        parser.AddParsedSubObject(BuildDiv1())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15349, 283, True))
        parser.AddParsedSubObject(BuildDiv2())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15632, 311, True))
        parser.AddParsedSubObject(BuildDiv3())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </fieldset>" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        Return page
    End Function

    Private Function BuildImage1() As WebControls.Image
        Dim img As New WebControls.Image()
        Image1 = img
        img.ApplyStyleSheetSkin(Me)
        img.ID = "Image1"
        img.ImageUrl = "~/images/red-info-16.png"
        img.ImageAlign = WebControls.ImageAlign.AbsBottom
        Return img
    End Function

    Private Function BuildMaintenanceWindow() As WebControls.Label
        Dim lbl As New WebControls.Label()
        MaintenanceWindow = lbl
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "MaintenanceWindow"
        Return lbl
    End Function

    Private Function BuildMaintenanceWindowDiv() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        MaintenanceWindowDiv = div
        div.ID = "MaintenanceWindowDiv"
        div.Visible = False
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(BuildImage1())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15943, 331, True))
        parser.AddParsedSubObject(BuildMaintenanceWindow())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <br /><br /><br />" & vbCrLf & "                                    "))
        Return div
    End Function

    Private Function BuildDiscoveryHour() As RadComboBox
        Dim combo As New RadComboBox()
        DiscoveryHour = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "DiscoveryHour"
        combo.Skin = "Metro"
        combo.Width = Pixels(45.0)
        combo.DropDownWidth = Pixels(280.0)
        combo.Height = Pixels(80.0)
        combo.DropDownCssClass = "multipleRowsColumns"
        For hour As Integer = 0 To 23
            combo.Items.Add(BuildComboItem(hour.ToString("00"), hour = 23))
        Next
        Return combo
    End Function

    Private Function BuildDiscoveryMinute() As RadComboBox
        Dim combo As New RadComboBox()
        DiscoveryMinute = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "DiscoveryMinute"
        combo.Skin = "Metro"
        combo.Width = Pixels(50.0)
        combo.DropDownWidth = Pixels(280.0)
        combo.Height = Pixels(170.0)
        combo.DropDownCssClass = "multipleRowsColumns"
        For minute As Integer = 0 To 59
            combo.Items.Add(BuildComboItem(minute.ToString("00"), minute = 0))
        Next
        Return combo
    End Function

    Private Function BuildInterval() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        Interval = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "Interval"
        list.AutoPostBack = True
        list.RepeatDirection = WebControls.RepeatDirection.Vertical
        list.Width = Pixels(80.0)
        list.Items.Add(BuildListItem("D", "Daily", False))
        list.Items.Add(BuildListItem("W", "Weekly", True))
        list.Items.Add(BuildListItem("M", "Monthly", False))
        Return list
    End Function

    Private Function BuildDailyDiv() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        DailyDiv = div
        div.ID = "DailyDiv"
        div.Visible = False
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl("No additional settings for a Daily Schedule"))
        Return div
    End Function

    Private Function BuildDayOfWeek() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        DayOfWeek = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DayOfWeek"
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        list.CellSpacing = 10
        list.Items.Add(BuildListItem("1", "Sunday", True))
        list.Items.Add(BuildListItem("2", "Monday", False))
        list.Items.Add(BuildListItem("3", "Tuesday", False))
        list.Items.Add(BuildListItem("4", "Wednesday", False))
        list.Items.Add(BuildListItem("5", "Thursday", False))
        list.Items.Add(BuildListItem("6", "Friday", False))
        list.Items.Add(BuildListItem("7", "Saturday", False))
        Return list
    End Function

    Private Function BuildWeeklyDiv() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        WeeklyDiv = div
        div.ID = "WeeklyDiv"
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        Select the day of the week you would like the Discovery Job to be executed.<br />" & vbCrLf & "                                                        "))
        parser.AddParsedSubObject(BuildDayOfWeek())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return div
    End Function

    Private Function BuildDayOfMonth() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        DayOfMonth = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DayOfMonth"
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        list.RepeatColumns = 16
        list.CellSpacing = 6
        For day As Integer = 1 To 31
            list.Items.Add(BuildListItem(day.ToString(), day.ToString(), day = 1))
        Next
        list.Items.Add(BuildListItem("0", "Last", False))
        Return list
    End Function

    Private Function BuildMonthlyDiv() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        MonthlyDiv = div
        div.ID = "MonthlyDiv"
        div.Visible = False
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        Select the day of the month you would like the Discovery Job to be executed.<br />" & vbCrLf & "                                                        "))
        parser.AddParsedSubObject(BuildDayOfMonth())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return div
    End Function

    Private Function BuildSchedulePage() As RadPageView
        Dim page As New RadPageView()
        SchedulePage = page
        page.ApplyStyleSheetSkin(Me)
        page.ID = "SchedulePage"
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16274, 275, True))
        parser.AddParsedSubObject(BuildMaintenanceWindowDiv())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    Execute Discovery Job at:&nbsp;&nbsp;" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(BuildDiscoveryHour())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;Hour" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(BuildDiscoveryMinute())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16549, 632, True))
        parser.AddParsedSubObject(BuildInterval())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17181, 502, True))
        parser.AddParsedSubObject(BuildDailyDiv())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(BuildWeeklyDiv())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(BuildMonthlyDiv())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17683, 327, True))
        Return page
    End Function

    Private Function BuildRadMultiPage1() As RadMultiPage
        Dim multiPage As New RadMultiPage()
        RadMultiPage1 = multiPage
        multiPage.ApplyStyleSheetSkin(Me)
        multiPage.ID = "RadMultiPage1"
        multiPage.SelectedIndex = 0
        multiPage.Width = Pixels(995.0)
        multiPage.CssClass = "multiPage"
        Dim parser As IParserAccessor = multiPage
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <!-- Beginning of Discovery Job Settings Tab -->" & vbCrLf & vbCrLf & "                            "))
        parser.AddParsedSubObject(BuildDiscoveryJobSettingsPage())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <!-- End of Discovery Job Settings Tab -->" & vbCrLf & vbCrLf & "                            <!-- Beginning of Schedule Tab -->" & vbCrLf & "                            "))
        parser.AddParsedSubObject(BuildSchedulePage())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <!-- End of Schedule Tab -->" & vbCrLf & "                                                       " & vbCrLf & "                        "))
        Return multiPage
    End Function

    Private Function BuildSaveButton() As WebControls.LinkButton
        Dim button As New WebControls.LinkButton()
        SaveButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "SaveButton"
        button.CssClass = "stLink2"
        button.CausesValidation = True
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("Save"))
        Return button
    End Function

    Private Function BuildCancelButton() As WebControls.LinkButton
        Dim button As New WebControls.LinkButton()
        CancelButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "CancelButton"
        button.CssClass = "stLink2"
        button.CausesValidation = False
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("Cancel"))
        Return button
    End Function

    Private Function BuildMainPanel() As RadAjaxPanel
        Dim panel As New RadAjaxPanel()
        MainPanel = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "MainPanel"
        panel.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
        panel.Height = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
        panel.CssClass = "mainPanel"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "                    <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "                        <div class=""title"">" & vbCrLf & "                            "))
        parser.AddParsedSubObject(BuildImage2())
        parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
        parser.AddParsedSubObject(BuildJobTypeLabel())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18010, 353, True))
        parser.AddParsedSubObject(BuildNotificationImage())
        parser.AddParsedSubObject(BuildNotification())
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildRadTabStrip1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <!-- no spaces between the tabstrip and multipage, in order to remove unnecessary whitespace -->" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildRadMultiPage1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div style=""width: 997px; text-align: right; float: left; padding-top: 10px;"">" & vbCrLf & "                            "))
        parser.AddParsedSubObject(BuildSaveButton())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(BuildCancelButton())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <br /><br />" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
        Return panel
    End Function

    Private Function BuildRequiredFieldValidator1() As WebControls.RequiredFieldValidator
        Dim validator As New WebControls.RequiredFieldValidator()
        RequiredFieldValidator1 = validator
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator1"
        validator.ControlToValidate = "JobName"
        validator.Display = WebControls.ValidatorDisplay.None
        validator.ErrorMessage = "Discovery Job Name is a required field"
        Return validator
    End Function

    Private Function BuildRequiredFieldValidator2() As WebControls.RequiredFieldValidator
        Dim validator As New WebControls.RequiredFieldValidator()
        RequiredFieldValidator2 = validator
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator2"
        validator.ControlToValidate = "JobDescription"
        validator.Display = WebControls.ValidatorDisplay.None
        validator.ErrorMessage = "Job Description is a required field"
        Return validator
    End Function

    Private Function BuildRequiredFieldValidator5() As WebControls.RequiredFieldValidator
        Dim validator As New WebControls.RequiredFieldValidator()
        RequiredFieldValidator5 = validator
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator5"
        validator.ControlToValidate = "Title_Field"
        validator.Display = WebControls.ValidatorDisplay.None
        validator.ErrorMessage = "Password Title is a required field"
        Return validator
    End Function

    Private Function BuildRequiredFieldValidator6() As WebControls.RequiredFieldValidator
        Dim validator As New WebControls.RequiredFieldValidator()
        RequiredFieldValidator6 = validator
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator6"
        validator.ControlToValidate = "Description"
        validator.Display = WebControls.ValidatorDisplay.None
        validator.ErrorMessage = "Password Description is a required field"
        Return validator
    End Function

    Private Function BuildValidationSummary1() As WebControls.ValidationSummary
        Dim summary As New WebControls.ValidationSummary()
        ValidationSummary1 = summary
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "ValidationSummary1"
        summary.Height = Pixels(67.0)
        summary.ShowMessageBox = True
        summary.ShowSummary = False
        Return summary
    End Function

    Private Function BuildForm1() As HtmlControls.HtmlForm
        Dim form As New HtmlControls.HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildRadScriptManager1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildRadAjaxManager1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildMainPanel())
        parser.AddParsedSubObject(New LiteralControl("            " & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        "))
        parser.AddParsedSubObject(BuildRequiredFieldValidator1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildRequiredFieldValidator2())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildRequiredFieldValidator5())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildRequiredFieldValidator6())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildValidationSummary1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        " & vbCrLf & "    "))
        Return form
    End Function

    Private Sub BuildControlTree(ctrl As passwords_discovery_addaccountjob_aspx)
        ctrl.ViewStateEncryptionMode = Global.System.Web.UI.ViewStateEncryptionMode.Always
        InitializeCulture()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        parser.AddParsedSubObject(BuildHead1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        parser.AddParsedSubObject(BuildForm1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(stringResource, 0)
        BuildControlTree(Me)
        AddWrappedFileDependencies(wrappedFileDependencies)
        Request.ValidateInput()
    End Sub

    Public Overrides Function GetTypeHashCode() As Integer
        Return 402152307
    End Function

    Public Overrides Sub ProcessRequest(context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
