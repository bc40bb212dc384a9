' Edits a plugin's stored settings through one shared IProperties store. Initialize must run
' first: it keeps the store and loads each key into its control, using a default when the key is
' missing. The OK handler writes every control back under the same keys and sets DialogResult to
' OK, and Options returns the same store.
#Region " Imports Statements "
Imports System.Windows.Forms
Imports WindowsLive.Writer.Api
#End Region

Public Class OptionForm

#Region " Class Members "
    ''' <summary>
    ''' Assigned only in Initialize, and both loading and saving go through it.
    ''' </summary>
    Dim PluginOption As WindowsLive.Writer.Api.IProperties
#End Region

#Region " Read Only Properties "
    Public ReadOnly Property Options() As WindowsLive.Writer.Api.IProperties
        Get
            Options = PluginOption
        End Get
    End Property
#End Region

#Region " Initialize Method "
    Public Sub Initialize(ByVal pluginOptions As WindowsLive.Writer.Api.IProperties)

        ' Any exception during loading is swallowed, so controls not yet reached keep their
        ' current values.
        Try

            PluginOption = pluginOptions

            'Export Options
            CheckNoGutter.Checked = PluginOption.GetBoolean("nogutter", False)
            CheckNoControls.Checked = PluginOption.GetBoolean("nocontrols", False)
            CheckCollapse.Checked = PluginOption.GetBoolean("collapse", False)
            CheckFirstLine.Checked = PluginOption.GetBoolean("firstline", False)
            CheckShowColumns.Checked = PluginOption.GetBoolean("showcolumns", False)
            ' Setting CheckFirstLine.Checked above raises CheckedChanged when the value changes,
            ' which updates this field's Enabled state.
            NumericUpDownLineValue.Value = PluginOption.GetDecimal("linevalue", 1D)

            'Set Highlighter options
            SyntaxHighlighterOption.SetDropDownList(ListLanguage, PluginOption.GetString("lang", SyntaxHighlighterOption.DefaultLanguage))

            'Post options
            ListTag.Items.Clear()
            ListTag.Items.AddRange(New String() {"pre", "textarea"})
            ' Any stored tag other than exactly "pre" selects textarea; "PRE", for example, gives
            ' index 1.
            If PluginOption.GetString("tag", "pre").Equals("pre") Then
                ListTag.SelectedIndex = 0
            Else
                ListTag.SelectedIndex = 1
            End If

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region " Form Ok Button Action "
    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click

        'Export Options
        PluginOption.SetBoolean("nogutter", CheckNoGutter.Checked)
        PluginOption.SetBoolean("nocontrols", CheckNoControls.Checked)
        PluginOption.SetBoolean("collapse", CheckCollapse.Checked)
        PluginOption.SetBoolean("firstline", CheckFirstLine.Checked)
        PluginOption.SetBoolean("showcolumns", CheckShowColumns.Checked)
        PluginOption.SetDecimal("linevalue", NumericUpDownLineValue.Value)

        'Set Highlighter options
        PluginOption.SetString("lang", ListLanguage.SelectedItem.ToString)

        'Post options
        PluginOption.SetString("tag", If(ListTag.SelectedIndex = 1, "textarea", "pre"))

        ' In a dialog shown with ShowDialog, setting DialogResult closes the form and makes
        ' ShowDialog return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
#End Region

#Region " Enable NumericUpDownLineValue Only if First Line is checked "
    Private Sub CheckFirstLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFirstLine.CheckedChanged
        ' Keeps the line value editable only while the first-line box is ticked.
        NumericUpDownLineValue.Enabled = CheckFirstLine.Checked
    End Sub
#End Region

End Class
