''' <summary>
''' Each test registers a WhenShown callback before calling EditOptions, because EditOptions opens
''' the options dialog modally and blocks until it closes. The callback runs inside that modal loop.
''' It reads the dialog's controls by name, changes some of them, and clicks OK or Cancel. Only
''' after EditOptions returns does the test check the plug-in's property bag. So the bag is the only
''' channel between what the dialog showed and what it saved.
''' </summary>
Public Class OptionFormTests

    <Fact>
    Public Sub OptionsDialogShowsTheStoredOptionsAndOkWritesThemAllBack()
        Dim pluginOptions As New PropertyBag
        pluginOptions.SetBoolean("nocontrols", True)
        pluginOptions.SetBoolean("firstline", True)
        pluginOptions.SetDecimal("linevalue", 7D)
        pluginOptions.SetString("lang", "Java")
        pluginOptions.SetString("tag", "textarea")
        Dim shown As String = Nothing
        WhenShown(Of OptionForm)(Sub(dialog)
                                     Dim lineValue As NumericUpDown = Find(Of NumericUpDown)(dialog, "NumericUpDownLineValue")
                                     ' With this bag, nogutter was never set, so the dialog shows
                                     ' it unchecked. The other values come straight from the bag.
                                     ' The line-value box is enabled because firstline is checked.
                                     ' String.Join formats the results as
                                     ' "False,True,True,7,True,Java,textarea".
                                     shown = String.Join(",", Find(Of CheckBox)(dialog, "CheckNoGutter").Checked, Find(Of CheckBox)(dialog, "CheckNoControls").Checked,
                                                         Find(Of CheckBox)(dialog, "CheckFirstLine").Checked, lineValue.Value, lineValue.Enabled,
                                                         Find(Of ComboBox)(dialog, "ListLanguage").SelectedItem, Find(Of ComboBox)(dialog, "ListTag").SelectedItem)
                                     Find(Of CheckBox)(dialog, "CheckNoGutter").Checked = True
                                     Find(Of CheckBox)(dialog, "CheckCollapse").Checked = True
                                     Find(Of CheckBox)(dialog, "CheckShowColumns").Checked = True
                                     Find(Of CheckBox)(dialog, "CheckNoControls").Checked = False
                                     lineValue.Value = 12D
                                     Find(Of ComboBox)(dialog, "ListLanguage").SelectedItem = "Sql"
                                     Find(Of ComboBox)(dialog, "ListTag").SelectedItem = "pre"
                                     Find(Of Button)(dialog, "ButtonOk").PerformClick()
                                 End Sub)

        StartPlugin(pluginOptions).EditOptions(Nothing)

        ' shown is set inside the callback, so it can only be checked here, once the modal loop
        ' has ended.
        Assert.Equal("False,True,True,7,True,Java,textarea", shown)
        Assert.True(pluginOptions.GetBoolean("nogutter", False))
        Assert.False(pluginOptions.GetBoolean("nocontrols", True))
        Assert.True(pluginOptions.GetBoolean("collapse", False))
        ' firstline was not touched in the dialog, yet OK still writes it. OK stores every option,
        ' not just the ones that changed.
        Assert.True(pluginOptions.GetBoolean("firstline", False))
        Assert.True(pluginOptions.GetBoolean("showcolumns", False))
        Assert.Equal(12D, pluginOptions.GetDecimal("linevalue", 0D))
        Assert.Equal("Sql", pluginOptions.GetString("lang", Nothing))
        Assert.Equal("pre", pluginOptions.GetString("tag", Nothing))
    End Sub

    <Fact>
    Public Sub OptionsDialogCancelWritesNothingAndLineValueFollowsFirstLine()
        Dim pluginOptions As New PropertyBag
        Dim enabled As New List(Of Boolean)
        WhenShown(Of OptionForm)(Sub(dialog)
                                     Dim lineValue As NumericUpDown = Find(Of NumericUpDown)(dialog, "NumericUpDownLineValue")
                                     enabled.Add(lineValue.Enabled)
                                     Find(Of CheckBox)(dialog, "CheckFirstLine").Checked = True
                                     enabled.Add(lineValue.Enabled)
                                     Find(Of CheckBox)(dialog, "CheckNoGutter").Checked = True
                                     Find(Of Button)(dialog, "ButtonCancel").PerformClick()
                                 End Sub)

        StartPlugin(pluginOptions).EditOptions(Nothing)

        ' With an empty bag, firstline defaults to unchecked, so the line-value box starts
        ' disabled. Checking CheckFirstLine enables it at once, before OK or Cancel, which gives
        ' {False, True}.
        Assert.Equal({False, True}, enabled)
        Assert.False(pluginOptions.GetBoolean("firstline", False))
        Assert.False(pluginOptions.GetBoolean("nogutter", False))
        ' Cancel writes no key at all, not even defaults, so lang is still absent and the Nothing
        ' default comes back.
        Assert.Null(pluginOptions.GetString("lang", Nothing))
    End Sub

End Class
