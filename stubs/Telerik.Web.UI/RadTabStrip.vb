' Stands in for Telerik's control library: RadTabStrip, RadMultiPage and RadPageView, with full page postbacks.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Enum TabStripOrientation
        HorizontalTop
    End Enum

    Public Class RadTab
        Inherits Control

        Public Property Text As String
    End Class

    Public Class RadTabStrip
        Inherits Panel
        Implements IPostBackEventHandler

        Public ReadOnly Property Tabs As New List(Of RadTab)
        Public Property Orientation As TabStripOrientation
        Public Property MultiPageID As String
        Public Property Skin As String
        Public Property CausesValidation As Boolean = True

        Public Property SelectedIndex As Integer
            Get
                Return CInt(If(ViewState("SelectedIndex"), 0))
            End Get
            Set(value As Integer)
                ViewState("SelectedIndex") = value
            End Set
        End Property

        ' Choosing a tab selects it and shows the multipage's page view of the same index.
        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            If CausesValidation Then Page.Validate()
            SelectedIndex = CInt(eventArgument)
            DirectCast(NamingContainer.FindControl(MultiPageID), RadMultiPage).SelectedIndex = SelectedIndex
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For index As Integer = 0 To Tabs.Count - 1
                ' Each tab is a link that posts the page back. In Telerik, a RadTabStrip with a
                ' MultiPageID switches page views in the browser without a postback.
                writer.AddAttribute(HtmlTextWriterAttribute.Href, Page.ClientScript.GetPostBackClientHyperlink(Me, index.ToString()))
                writer.AddAttribute(HtmlTextWriterAttribute.Class, If(index = SelectedIndex, "tab selectedTab", "tab"))
                writer.RenderBeginTag(HtmlTextWriterTag.A)
                writer.WriteEncodedText(Tabs(index).Text)
                writer.RenderEndTag()
            Next
        End Sub
    End Class

    Public Class RadMultiPage
        Inherits Panel

        Public Property SelectedIndex As Integer
            Get
                Return CInt(If(ViewState("SelectedIndex"), 0))
            End Get
            Set(value As Integer)
                ViewState("SelectedIndex") = value
            End Set
        End Property

        ' Every page view is rendered, so that all their fields post back; only the selected one shows.
        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            Dim index As Integer = 0
            For Each view As RadPageView In Controls.OfType(Of RadPageView)()
                If index <> SelectedIndex Then view.Style("display") = "none"
                index += 1
            Next
            MyBase.RenderContents(writer)
        End Sub
    End Class

    Public Class RadPageView
        Inherits Panel
    End Class
End Namespace
