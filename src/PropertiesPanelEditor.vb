' Binds a Writer properties panel to the selected code block's stored properties. When content is
' selected, each property is copied into the language list, the check boxes and the line number
' box. The change handlers write each control's value back under the same key and call
' OnContentEdited. The Edit button opens EditForm on the stored language and code, and saves both
' only when the dialog returns OK.
Imports WindowsLive.Writer.Api
Imports System.Windows.Forms

Partial Public Class PropertiesPanelEditor
    Inherits SmartContentEditor

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PropertiesPanelEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' コンボボックスを初期化
        SyntaxHighlighterOption.SetDropDownList(ListLanguage, SelectedContent.Properties.GetString("lang", ""))
    End Sub

    Private Sub PropertiesPanelEditor_SelectedContentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SelectedContentChanged
        'コントロールに値を設定
        '----------------------------------------------------------------------------------
        Try
            'コンボボックス
            SyntaxHighlighterOption.SetDropDownList(ListLanguage, SelectedContent.Properties.GetString("lang", ""))

            'No Gutter
            CheckNoGutter.Checked = SelectedContent.Properties.GetBoolean("nogutter", False)

            'No Controls
            CheckNoControls.Checked = SelectedContent.Properties.GetBoolean("nocontrols", False)

            'Collapse
            CheckCollapse.Checked = SelectedContent.Properties.GetBoolean("collapse", False)

            'First Line
            CheckFirstLine.Checked = SelectedContent.Properties.GetBoolean("firstline", False)

            'Show Columns
            CheckShowColumns.Checked = SelectedContent.Properties.GetBoolean("showcolumns", False)

            'Line Value
            NumericUpDownLineValue.Value = SelectedContent.Properties.GetDecimal("linevalue", 1D)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the five check boxes: the property key comes from the control name, so renaming a
    ''' check box changes the key it saves under.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckShowColumns.CheckedChanged, CheckNoGutter.CheckedChanged, CheckNoControls.CheckedChanged, CheckFirstLine.CheckedChanged, CheckCollapse.CheckedChanged
        Dim cb As CheckBox = CType(sender, CheckBox)

        ' Example: "CheckNoGutter" lowercases to "checknogutter" and loses "check", giving
        ' "nogutter", the key read back when content is selected and when HTML is built.
        Dim key As String = cb.Name.ToLower.Replace("check", "")
        SelectedContent.Properties.SetBoolean(key, cb.Checked)

        OnContentEdited()
    End Sub

    ''' <summary>
    ''' CheckFirstLine also runs the shared handler, which saves its value; this one only ties the
    ''' line number box to it, since the number is used only with firstline.
    ''' </summary>
    Private Sub CheckFirstLine_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckFirstLine.CheckedChanged
        'First Lineの数値ボックスの有効無効
        '----------------------------------------------------------------------------------
        NumericUpDownLineValue.Enabled = CheckFirstLine.Checked

        OnContentEdited()
    End Sub

    Private Sub NumericUpDownLineValue_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownLineValue.ValueChanged
        'First Lineの数値ボックスの値を保存
        '----------------------------------------------------------------------------------
        If (SelectedContent Is Nothing) = True Then Exit Sub
        ' Setting Value while content is loaded raises this event too, so loading writes the same
        ' number back.
        SelectedContent.Properties.SetDecimal("linevalue", NumericUpDownLineValue.Value)

        OnContentEdited()
    End Sub

    ''' <summary>
    ''' SetDropDownList selects an item and so raises this; an unknown stored language is shown as
    ''' C++ and is then saved here as "C++".
    ''' </summary>
    Private Sub ListLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListLanguage.SelectedIndexChanged
        'Languageの値を保存
        '----------------------------------------------------------------------------------
        SelectedContent.Properties.SetString("lang", ListLanguage.SelectedItem.ToString)

        OnContentEdited()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEdit.Click
        'Editボタンをクリック
        '----------------------------------------------------------------------------------
        Dim dialog As New EditForm
        dialog.Initialize(SelectedContent.Properties.GetString("lang", ""), SelectedContent.Properties.GetString("code", ""))
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SelectedContent.Properties.SetString("lang", dialog.Language)
            SelectedContent.Properties.SetString("code", dialog.Code)
            ' Re-filling the list raises SelectedIndexChanged, which saves lang again and calls
            ' OnContentEdited; this handler makes no such call itself.
            SyntaxHighlighterOption.SetDropDownList(ListLanguage, dialog.Language)
        End If
        dialog.Dispose()
    End Sub
End Class
