''' <summary>
''' These tests build the plug-in's side panel with CreateEditor and give it a snippet before
''' placing it on a shown form, as the host does. The first test checks that the controls show the
''' snippet's property bag. It then checks that each change to a control is written to the bag at
''' once and raises ContentEdited exactly once. The second test clicks the panel's Edit button,
''' which opens EditForm modally. A WhenShown callback registered beforehand runs the dialog, so the
''' assertions only run after the dialog has closed.
''' </summary>
Public Class PropertiesPanelEditorTests

    ''' <summary>
    ''' Shows the side panel as the host does: given its snippet before it is shown.
    ''' </summary>
    Private Shared Function ShowPanel(ByVal snippet As SmartContent, ByVal window As Form) As SmartContentEditor
        ' The editor site is passed as Nothing, and the panel still loads and edits the snippet
        ' here.
        Dim editor As SmartContentEditor = StartPlugin(New PropertyBag).CreateEditor(Nothing)
        editor.SelectedContent = snippet
        window.Controls.Add(editor)
        window.Show()
        Return editor
    End Function

    <Fact>
    Public Sub SidePanelShowsTheSnippetAndStoresEachChange()
        Dim snippet As New SmartContent
        snippet.Properties.SetString("lang", "VB")
        snippet.Properties.SetBoolean("nocontrols", True)
        snippet.Properties.SetBoolean("firstline", True)
        snippet.Properties.SetDecimal("linevalue", 3D)
        Using window As New Form
            Dim editor As SmartContentEditor = ShowPanel(snippet, window)
            Dim edits As Integer = 0
            ' The handler is attached after the snippet has been loaded, so edits counts only the
            ' changes made below, not the initial display.
            AddHandler editor.ContentEdited, Sub() edits += 1

            Assert.Equal("VB", Find(Of ComboBox)(editor, "ListLanguage").SelectedItem)
            Assert.True(Find(Of CheckBox)(editor, "CheckNoControls").Checked)
            ' nogutter is absent from the snippet's bag, so the box shows the default False.
            Assert.False(Find(Of CheckBox)(editor, "CheckNoGutter").Checked)
            Assert.Equal(3D, Find(Of NumericUpDown)(editor, "NumericUpDownLineValue").Value)
            ' The line-value box is enabled because the snippet has firstline set to True.
            Assert.True(Find(Of NumericUpDown)(editor, "NumericUpDownLineValue").Enabled)

            Find(Of CheckBox)(editor, "CheckNoGutter").Checked = True
            Assert.True(snippet.Properties.GetBoolean("nogutter", False))
            ' A single checkbox change gives exactly one ContentEdited event, and the bag already
            ' holds the new value when the event count is read.
            Assert.Equal(1, edits)

            Find(Of ComboBox)(editor, "ListLanguage").SelectedItem = "PHP"
            Assert.Equal("PHP", snippet.Properties.GetString("lang", Nothing))
            Assert.Equal(2, edits)
        End Using
    End Sub

    <Fact>
    Public Sub SidePanelEditOpensTheSnippetAndOkStoresWhatItReturns()
        Dim snippet As New SmartContent
        snippet.Properties.SetString("lang", "CSS")
        snippet.Properties.SetString("code", "p {}")
        Dim shown As String = Nothing
        Using window As New Form
            Dim editor As SmartContentEditor = ShowPanel(snippet, window)
            WhenShown(Of EditForm)(Sub(dialog)
                                       shown = dialog.Language & " " & dialog.Code
                                       Find(Of ComboBox)(dialog, "ListLanguage").SelectedItem = "JavaScript"
                                       Find(Of TextBox)(dialog, "TextCode").Text = "f();"
                                       Find(Of Button)(dialog, "ButtonOk").PerformClick()
                                   End Sub)

            ' PerformClick does not return until the modal EditForm closes, which the WhenShown
            ' callback causes by clicking OK.
            Find(Of Button)(editor, "ButtonEdit").PerformClick()

            ' The dialog opened with the snippet's stored language and code, "CSS" and "p {}".
            Assert.Equal("CSS p {}", shown)
            Assert.Equal("JavaScript", snippet.Properties.GetString("lang", Nothing))
            Assert.Equal("f();", snippet.Properties.GetString("code", Nothing))
            ' After OK, the panel's own language list is refreshed to the newly stored value, not
            ' just the bag.
            Assert.Equal("JavaScript", Find(Of ComboBox)(editor, "ListLanguage").SelectedItem)
        End Using
    End Sub

End Class
