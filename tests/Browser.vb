Imports System.Text.RegularExpressions
Imports AngleSharp
Imports AngleSharp.Dom
Imports AngleSharp.Html.Dom

' Drives the running site as a browser does: opens the page, and posts its form back with its hidden fields.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Browser
    Public ReadOnly PageUrl As String = Environment.GetEnvironmentVariable("SITE_URL")
    Public ReadOnly DataFile As String = Environment.GetEnvironmentVariable("SITE_DATA")

    Public Function Open() As IDocument
        Return BrowsingContext.[New](Configuration.Default.WithDefaultLoader()).OpenAsync(PageUrl).Result
    End Function

    ' What a click on (or a change of) the element does: its own script posts the form back.
    Public Function Post(page As IDocument, element As IElement) As IDocument
        Dim script As String = If(element.GetAttribute("href"), If(element.GetAttribute("onclick"), element.GetAttribute("onchange")))
        Dim target As Match = Regex.Match(script, "(?:__doPostBack|WebForm_PostBackOptions)\(\\?['""]([^'""\\]*)\\?['""],\s*\\?['""]([^'""\\]*)")
        Assert.True(target.Success, script)
        page.QuerySelector(Of IHtmlInputElement)("#__EVENTTARGET").Value = target.Groups(1).Value
        page.QuerySelector(Of IHtmlInputElement)("#__EVENTARGUMENT").Value = target.Groups(2).Value
        Return page.Forms(0).SubmitAsync().Result
    End Function

    Public Function Post(page As IDocument, selector As String) As IDocument
        Return Post(page, page.QuerySelector(selector))
    End Function

    ' Checks or unchecks the check box labelled text inside the element, then posts as its click does.
    Public Function Check(page As IDocument, selector As String, text As String, checked As Boolean) As IDocument
        Dim box As IHtmlInputElement = page.QuerySelectorAll(selector & " label").First(Function(l) l.TextContent.Trim() = text).QuerySelector(Of IHtmlInputElement)("input")
        box.IsChecked = checked
        Return Post(page, box)
    End Function

    ' Checks the radio button as a click does: the others of its group are unchecked.
    Public Function Pick(page As IDocument, id As String) As IHtmlInputElement
        Dim radio As IHtmlInputElement = page.QuerySelector(Of IHtmlInputElement)("#" & id)
        For Each other As IHtmlInputElement In page.QuerySelectorAll(Of IHtmlInputElement)("[name='" & radio.Name & "']")
            other.IsChecked = False
        Next
        radio.IsChecked = True
        Return radio
    End Function

    Public Function Shown(page As IDocument, id As String) As Boolean
        Return page.GetElementById(id) IsNot Nothing
    End Function
End Module
