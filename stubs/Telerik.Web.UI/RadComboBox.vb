' Stands in for Telerik's control library: RadComboBox as a drop-down list, or a list of check boxes, on ASP.NET's own classes.
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Enum RadComboBoxFilter
        None
        Contains
    End Enum

    Public Class RadComboBoxItem
        Inherits Control

        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property Selected As Boolean
        Public Property Checked As Boolean
    End Class

    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public ReadOnly Property Items As New List(Of RadComboBoxItem)
        ''' <summary>
        ''' Skin, MaxHeight, DropDownWidth, DropDownCssClass, NoWrap, Filter, AllowCustomText and
        ''' MarkFirstMatch are only stored in this stub and change nothing rendered or posted. In
        ''' Telerik, RadComboBox uses them for its drop-down's look and typing behaviour.
        ''' </summary>
        Public Property Skin As String
        Public Property MaxHeight As Unit
        Public Property DropDownWidth As Unit
        Public Property DropDownCssClass As String
        Public Property NoWrap As Boolean
        Public Property Filter As RadComboBoxFilter
        Public Property AllowCustomText As Boolean
        Public Property MarkFirstMatch As Boolean
        Public Property AutoPostBack As Boolean
        Public Property CausesValidation As Boolean = True
        Public Property CheckBoxes As Boolean
        Public Property EmptyMessage As String = ""
        Public Property DataTextField As String
        Public Property DataValueField As String
        Public Property DataSource As Object

        Public Event SelectedIndexChanged As EventHandler
        Public Event ItemChecked As EventHandler

        ' The value of the selected item; a drop-down list with none selected shows its first.
        Public ReadOnly Property SelectedValue As String
            Get
                Dim item As RadComboBoxItem = If(Items.Find(Function(i) i.Selected), Items.FirstOrDefault())
                Return If(item Is Nothing, "", item.Value)
            End Get
        End Property

        Public ReadOnly Property CheckedItems As List(Of RadComboBoxItem)
            Get
                Return Items.FindAll(Function(i) i.Checked)
            End Get
        End Property

        ''' <summary>
        ''' This stub's DataBind appends items and never clears Items. Telerik's RadComboBox instead
        ''' replaces its items on binding unless AppendDataBoundItems is set.
        ''' </summary>
        Public Overrides Sub DataBind()
            MyBase.DataBind()
            If DataSource Is Nothing Then Return
            Dim data As Object = DataSource
            If TypeOf data Is IListSource Then data = DirectCast(data, IListSource).GetList()
            For Each row As Object In DirectCast(data, IEnumerable)
                Dim item As New RadComboBoxItem()
                item.Text = DataBinder.Eval(row, DataTextField).ToString()
                item.Value = If(String.IsNullOrEmpty(DataValueField), item.Text, DataBinder.Eval(row, DataValueField).ToString())
                Items.Add(item)
            Next
        End Sub

        ' The items are kept across postbacks: text, value, selected and checked, four strings an item.
        Protected Overrides Function SaveViewState() As Object
            Dim fields As New List(Of String)
            For Each item As RadComboBoxItem In Items
                fields.AddRange({item.Text, item.Value, item.Selected.ToString(), item.Checked.ToString()})
            Next
            Return New Pair(MyBase.SaveViewState(), fields.ToArray())
        End Function

        Protected Overrides Sub LoadViewState(savedState As Object)
            Dim state As Pair = DirectCast(savedState, Pair)
            MyBase.LoadViewState(state.First)
            Dim fields As String() = DirectCast(state.Second, String())
            Items.Clear()
            For index As Integer = 0 To fields.Length - 1 Step 4
                Items.Add(New RadComboBoxItem With {.Text = fields(index), .Value = fields(index + 1), .Selected = CBool(fields(index + 2)), .Checked = CBool(fields(index + 3))})
            Next
        End Sub

        Private Function Choice() As String
            Return SelectedValue & "|" & String.Join(",", CheckedItems.Select(Function(i) i.Value))
        End Function

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim before As String = Choice()
            For index As Integer = 0 To Items.Count - 1
                If CheckBoxes Then
                    Items(index).Checked = postCollection(UniqueID & "$" & index) IsNot Nothing
                Else
                    Items(index).Selected = Items(index).Value = postCollection(postDataKey)
                End If
            Next
            Return Choice() <> before
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            If CausesValidation Then Page.Validate()
            If CheckBoxes Then
                RaiseEvent ItemChecked(Me, EventArgs.Empty)
            Else
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                ' This stub renders a native select, or a div of labelled check boxes. Telerik
                ' renders its own input and drop-down markup, driven by script.
                Return If(CheckBoxes, HtmlTextWriterTag.Div, HtmlTextWriterTag.Select)
            End Get
        End Property

        Private Function PostBackScript() As String
            Return Page.ClientScript.GetPostBackEventReference(New PostBackOptions(Me) With {.PerformValidation = CausesValidation}, True)
        End Function

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            If CheckBoxes Then Return
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            If AutoPostBack Then writer.AddAttribute(HtmlTextWriterAttribute.Onchange, PostBackScript())
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For index As Integer = 0 To Items.Count - 1
                Dim item As RadComboBoxItem = Items(index)
                If CheckBoxes Then
                    writer.RenderBeginTag(HtmlTextWriterTag.Label)
                    writer.AddAttribute(HtmlTextWriterAttribute.Type, "checkbox")
                    writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID & "$" & index)
                    If item.Checked Then writer.AddAttribute(HtmlTextWriterAttribute.Checked, "checked")
                    If Not IsEnabled Then writer.AddAttribute(HtmlTextWriterAttribute.Disabled, "disabled")
                    If AutoPostBack Then writer.AddAttribute(HtmlTextWriterAttribute.Onclick, PostBackScript())
                    writer.RenderBeginTag(HtmlTextWriterTag.Input)
                    writer.RenderEndTag()
                    writer.WriteEncodedText(item.Text)
                    writer.RenderEndTag()
                    writer.WriteBreak()
                Else
                    writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                    If item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                    writer.RenderBeginTag(HtmlTextWriterTag.Option)
                    writer.WriteEncodedText(item.Text)
                    writer.RenderEndTag()
                End If
            Next
            If Not CheckBoxes Then Return
            If CheckedItems.Count = 0 Then writer.WriteEncodedText(EmptyMessage)
            ' Posts the list's own name, so that its check boxes are read back even when none is checked.
            If IsEnabled Then writer.Write("<input type=""hidden"" name=""{0}"" />", UniqueID)
        End Sub
    End Class
End Namespace
