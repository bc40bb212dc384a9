''' <summary>
''' These tests call the plug-in's publish, insert and preview methods directly, using in-memory
''' SmartContent snippets and a PublishingContext. The publish tests compare the exact HTML produced
''' from a snippet's properties. The insert tests run EditForm through a WhenShown callback
''' registered before CreateContent, which blocks on the modal dialog. They then check the returned
''' DialogResult and what was written into the snippet's bag.
''' </summary>
Public Class SyntaxHighlighterTests

    Private ReadOnly Context As New PublishingContext

    <Fact>
    Public Sub PublishWritesAliasThenOptionsInFixedOrderAndEscapesCode()
        Dim snippet As New SmartContent
        snippet.Properties.SetBoolean("showcolumns", True)
        snippet.Properties.SetBoolean("firstline", True)
        snippet.Properties.SetDecimal("linevalue", 10D)
        snippet.Properties.SetBoolean("collapse", True)
        snippet.Properties.SetBoolean("nocontrols", True)
        snippet.Properties.SetBoolean("nogutter", True)
        snippet.Properties.SetString("lang", "C#")
        snippet.Properties.SetString("code", "a<b&c>d")

        ' The options are set in a scrambled order, but the class attribute always lists the alias
        ' first, then nogutter, nocontrols, collapse, firstline and showcolumns in that fixed
        ' order. linevalue 10 is appended in brackets to firstline. In the code, <, & and > become
        ' &lt;, &amp; and &gt;.
        Assert.Equal("<pre name=""code"" class=""c#:nogutter:nocontrols:collapse:firstline[10]:showcolumns"">a&lt;b&amp;c&gt;d</pre>",
                     StartPlugin(New PropertyBag).GeneratePublishHtml(snippet, Context))
    End Sub

    <Fact>
    Public Sub PublishGivesEmptyAliasForUnknownLanguageAndNothingWithoutContent()
        Dim plugin As SyntaxHighlighter = StartPlugin(New PropertyBag)
        Dim snippet As New SmartContent
        snippet.Properties.SetString("lang", "COBOL")
        snippet.Properties.SetString("code", "x")

        ' An unknown language such as "COBOL" still produces the pre element, with an empty class.
        Assert.Equal("<pre name=""code"" class="""">x</pre>", plugin.GeneratePublishHtml(snippet, Context))
        ' A Nothing snippet gives an empty string rather than an error.
        Assert.Equal("", plugin.GeneratePublishHtml(Nothing, Context))
    End Sub

    <Fact>
    Public Sub InsertStoresCodeLanguageAndTheDisplayOptionsOfThePlugin()
        Dim pluginOptions As New PropertyBag
        pluginOptions.SetString("lang", "Python")
        pluginOptions.SetBoolean("collapse", True)
        pluginOptions.SetBoolean("firstline", True)
        pluginOptions.SetDecimal("linevalue", 5D)
        Dim snippet As New SmartContent
        Dim shownLanguage As String = Nothing
        WhenShown(Of EditForm)(Sub(dialog)
                                   shownLanguage = dialog.Language
                                   Find(Of ComboBox)(dialog, "ListLanguage").SelectedItem = "Ruby"
                                   Find(Of TextBox)(dialog, "TextCode").Text = "puts 1"
                                   Find(Of Button)(dialog, "ButtonOk").PerformClick()
                               End Sub)

        Assert.Equal(DialogResult.OK, StartPlugin(pluginOptions).CreateContent(Nothing, snippet))
        ' The dialog opened with the plug-in's default language from its options, "Python". The
        ' snippet stores the language chosen in the dialog, "Ruby".
        Assert.Equal("Python", shownLanguage)
        Assert.Equal("puts 1", snippet.Properties.GetString("code", Nothing))
        Assert.Equal("Ruby", snippet.Properties.GetString("lang", Nothing))
        ' collapse, firstline and linevalue are copied from the plug-in options into the new
        ' snippet.
        Assert.True(snippet.Properties.GetBoolean("collapse", False))
        Assert.True(snippet.Properties.GetBoolean("firstline", False))
        Assert.Equal(5D, snippet.Properties.GetDecimal("linevalue", 0D))
        ' These keys were never set in the plug-in options. Reading them with a True default still
        ' gives False, so insert wrote them as False rather than leaving them absent.
        For Each key As String In {"nogutter", "nocontrols", "showcolumns"}
            Assert.False(snippet.Properties.GetBoolean(key, True), key)
        Next
    End Sub

    <Fact>
    Public Sub InsertWithEmptyCodeCountsAsCancelAndStoresNothing()
        Dim snippet As New SmartContent
        ' OK is clicked with the code box left empty, since no code was given to the dialog.
        WhenShown(Of EditForm)(Sub(dialog) Find(Of Button)(dialog, "ButtonOk").PerformClick())

        ' Empty code makes CreateContent report Cancel even though OK was clicked, and no language
        ' is stored in the snippet.
        Assert.Equal(DialogResult.Cancel, StartPlugin(New PropertyBag).CreateContent(Nothing, snippet))
        Assert.Null(snippet.Properties.GetString("lang", Nothing))
    End Sub

    <Fact>
    Public Sub EditorPreviewFallsBackToThePublishHtmlWithoutABrowserEngine()
        Dim plugin As SyntaxHighlighter = StartPlugin(New PropertyBag)
        Dim snippet As New SmartContent
        snippet.Properties.SetString("lang", "XML/HTML")
        snippet.Properties.SetString("code", "<a/>")

        ' In this test run the editor HTML is the same string as the publish HTML.
        Assert.Equal(plugin.GeneratePublishHtml(snippet, Context), plugin.GenerateEditorHtml(snippet, Context))
    End Sub

End Class
