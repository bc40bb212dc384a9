<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditForm
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Forms Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListLanguage = New System.Windows.Forms.ComboBox()
        Me.TextCode = New System.Windows.Forms.TextBox()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListLanguage
        '
        Me.ListLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListLanguage.Location = New System.Drawing.Point(12, 12)
        Me.ListLanguage.Name = "ListLanguage"
        Me.ListLanguage.Size = New System.Drawing.Size(160, 21)
        '
        'TextCode
        '
        Me.TextCode.AcceptsReturn = True
        Me.TextCode.AcceptsTab = True
        Me.TextCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextCode.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.TextCode.Location = New System.Drawing.Point(12, 39)
        Me.TextCode.Multiline = True
        Me.TextCode.Name = "TextCode"
        Me.TextCode.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextCode.Size = New System.Drawing.Size(456, 280)
        Me.TextCode.WordWrap = False
        '
        'ButtonOk
        '
        Me.ButtonOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(312, 328)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(393, 328)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.Text = "Cancel"
        '
        'EditForm
        '
        Me.AcceptButton = Me.ButtonOk
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(480, 363)
        Me.Controls.Add(Me.ListLanguage)
        Me.Controls.Add(Me.TextCode)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonCancel)
        Me.MinimizeBox = False
        Me.Name = "EditForm"
        Me.ShowInTaskbar = False
        Me.Text = "Code"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ListLanguage As System.Windows.Forms.ComboBox
    Private WithEvents TextCode As System.Windows.Forms.TextBox
    Private WithEvents ButtonOk As System.Windows.Forms.Button
    Private WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
