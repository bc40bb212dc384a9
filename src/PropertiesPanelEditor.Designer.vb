Partial Class PropertiesPanelEditor
    Inherits WindowsLive.Writer.Api.SmartContentEditor

    Private WithEvents NumericUpDownLineValue As System.Windows.Forms.NumericUpDown
    Private WithEvents CheckShowColumns As System.Windows.Forms.CheckBox
    Private WithEvents CheckFirstLine As System.Windows.Forms.CheckBox
    Private WithEvents CheckCollapse As System.Windows.Forms.CheckBox
    Private WithEvents CheckNoControls As System.Windows.Forms.CheckBox
    Private WithEvents CheckNoGutter As System.Windows.Forms.CheckBox
    Private WithEvents ListLanguage As System.Windows.Forms.ComboBox

    Private WithEvents OptionToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    Private WithEvents ButtonEdit As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GroupOption As System.Windows.Forms.GroupBox
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PropertiesPanelEditor))
        Me.NumericUpDownLineValue = New System.Windows.Forms.NumericUpDown
        Me.CheckShowColumns = New System.Windows.Forms.CheckBox
        Me.CheckFirstLine = New System.Windows.Forms.CheckBox
        Me.CheckCollapse = New System.Windows.Forms.CheckBox
        Me.CheckNoControls = New System.Windows.Forms.CheckBox
        Me.CheckNoGutter = New System.Windows.Forms.CheckBox
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.ListLanguage = New System.Windows.Forms.ComboBox
        Me.OptionToolTip = New System.Windows.Forms.ToolTip(Me.components)
        GroupOption = New System.Windows.Forms.GroupBox
        GroupOption.SuspendLayout()
        CType(Me.NumericUpDownLineValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupOption
        '
        GroupOption.Controls.Add(Me.NumericUpDownLineValue)
        GroupOption.Controls.Add(Me.CheckShowColumns)
        GroupOption.Controls.Add(Me.CheckFirstLine)
        GroupOption.Controls.Add(Me.CheckCollapse)
        GroupOption.Controls.Add(Me.CheckNoControls)
        GroupOption.Controls.Add(Me.CheckNoGutter)
        GroupOption.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(GroupOption, "GroupOption")
        GroupOption.Name = "GroupOption"
        GroupOption.TabStop = False
        '
        'NumericUpDownLineValue
        '
        resources.ApplyResources(Me.NumericUpDownLineValue, "NumericUpDownLineValue")
        Me.NumericUpDownLineValue.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NumericUpDownLineValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownLineValue.Name = "NumericUpDownLineValue"
        Me.NumericUpDownLineValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckShowColumns
        '
        resources.ApplyResources(Me.CheckShowColumns, "CheckShowColumns")
        Me.CheckShowColumns.Name = "CheckShowColumns"
        Me.CheckShowColumns.UseVisualStyleBackColor = True
        '
        'CheckFirstLine
        '
        resources.ApplyResources(Me.CheckFirstLine, "CheckFirstLine")
        Me.CheckFirstLine.Name = "CheckFirstLine"
        Me.CheckFirstLine.UseVisualStyleBackColor = True
        '
        'CheckCollapse
        '
        resources.ApplyResources(Me.CheckCollapse, "CheckCollapse")
        Me.CheckCollapse.Name = "CheckCollapse"
        Me.CheckCollapse.UseVisualStyleBackColor = True
        '
        'CheckNoControls
        '
        resources.ApplyResources(Me.CheckNoControls, "CheckNoControls")
        Me.CheckNoControls.Name = "CheckNoControls"
        Me.CheckNoControls.UseVisualStyleBackColor = True
        '
        'CheckNoGutter
        '
        resources.ApplyResources(Me.CheckNoGutter, "CheckNoGutter")
        Me.CheckNoGutter.Name = "CheckNoGutter"
        Me.CheckNoGutter.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        resources.ApplyResources(Me.ButtonEdit, "ButtonEdit")
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.OptionToolTip.SetToolTip(Me.ButtonEdit, resources.GetString("ButtonEdit.ToolTip"))
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ListLanguage
        '
        Me.ListLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ListLanguage, "ListLanguage")
        Me.ListLanguage.FormattingEnabled = True
        Me.ListLanguage.Name = "ListLanguage"
        Me.OptionToolTip.SetToolTip(Me.ListLanguage, resources.GetString("ListLanguage.ToolTip"))
        '
        'PropertiesPanelEditor
        '
        Me.Controls.Add(Me.ListLanguage)
        Me.Controls.Add(GroupOption)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Name = "PropertiesPanelEditor"
        GroupOption.ResumeLayout(False)
        CType(Me.NumericUpDownLineValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
