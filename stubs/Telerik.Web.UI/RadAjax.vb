' Stands in for Telerik's control library: its AJAX and script controls. Postbacks are full page postbacks,
' so the AJAX manager and its settings are plain holders, and the script manager is ASP.NET's own.
Imports System.Web.UI
Imports System.Web.UI.WebControls

<Assembly: WebResource("Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png", "image/png")>

Namespace Telerik.Web.UI

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New List(Of AjaxSetting)

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New List(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
        Public Property UpdatePanelRenderMode As UpdatePanelRenderMode
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadCodeBlock
        Inherits Control
    End Class

    ' The control whose assembly serves the skin's images.
    Public Class RadGrid
    End Class
End Namespace

Namespace Telerik.Web

    Public NotInheritable Class SkinRegistrar
        Public Shared Function GetWebResourceUrl(page As Page, type As Type, resourceName As String) As String
            Return page.ClientScript.GetWebResourceUrl(type, resourceName)
        End Function
    End Class
End Namespace
