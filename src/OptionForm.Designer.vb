<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GroupOption As System.Windows.Forms.GroupBox
        Dim LabelLanguage As System.Windows.Forms.Label
        Dim LabelTag As System.Windows.Forms.Label
        Dim optionToolTip As System.Windows.Forms.ToolTip
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionForm))
        Me.ListLanguage = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownLineValue = New System.Windows.Forms.NumericUpDown()
        Me.CheckShowColumns = New System.Windows.Forms.CheckBox()
        Me.CheckFirstLine = New System.Windows.Forms.CheckBox()
        Me.CheckCollapse = New System.Windows.Forms.CheckBox()
        Me.CheckNoControls = New System.Windows.Forms.CheckBox()
        Me.CheckNoGutter = New System.Windows.Forms.CheckBox()
        Me.ListTag = New System.Windows.Forms.ComboBox()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonOk = New System.Windows.Forms.Button()
        GroupOption = New System.Windows.Forms.GroupBox()
        LabelLanguage = New System.Windows.Forms.Label()
        LabelTag = New System.Windows.Forms.Label()
        optionToolTip = New System.Windows.Forms.ToolTip(Me.components)
        GroupOption.SuspendLayout()
        CType(Me.NumericUpDownLineValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupOption
        '
        GroupOption.AccessibleDescription = Nothing
        GroupOption.AccessibleName = Nothing
        resources.ApplyResources(GroupOption, "GroupOption")
        GroupOption.BackgroundImage = Nothing
        GroupOption.Controls.Add(LabelLanguage)
        GroupOption.Controls.Add(Me.ListLanguage)
        GroupOption.Controls.Add(Me.NumericUpDownLineValue)
        GroupOption.Controls.Add(Me.CheckShowColumns)
        GroupOption.Controls.Add(Me.CheckFirstLine)
        GroupOption.Controls.Add(Me.CheckCollapse)
        GroupOption.Controls.Add(Me.CheckNoControls)
        GroupOption.Controls.Add(Me.CheckNoGutter)
        GroupOption.FlatStyle = System.Windows.Forms.FlatStyle.System
        GroupOption.Font = Nothing
        GroupOption.Name = "GroupOption"
        GroupOption.TabStop = False
        optionToolTip.SetToolTip(GroupOption, resources.GetString("GroupOption.ToolTip"))
        '
        'LabelLanguage
        '
        LabelLanguage.AccessibleDescription = Nothing
        LabelLanguage.AccessibleName = Nothing
        resources.ApplyResources(LabelLanguage, "LabelLanguage")
        LabelLanguage.Name = "LabelLanguage"
        optionToolTip.SetToolTip(LabelLanguage, resources.GetString("LabelLanguage.ToolTip"))
        '
        'ListLanguage
        '
        Me.ListLanguage.AccessibleDescription = Nothing
        Me.ListLanguage.AccessibleName = Nothing
        resources.ApplyResources(Me.ListLanguage, "ListLanguage")
        Me.ListLanguage.BackgroundImage = Nothing
        Me.ListLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListLanguage.Font = Nothing
        Me.ListLanguage.FormattingEnabled = True
        Me.ListLanguage.Name = "ListLanguage"
        optionToolTip.SetToolTip(Me.ListLanguage, resources.GetString("ListLanguage.ToolTip"))
        '
        'NumericUpDownLineValue
        '
        Me.NumericUpDownLineValue.AccessibleDescription = Nothing
        Me.NumericUpDownLineValue.AccessibleName = Nothing
        resources.ApplyResources(Me.NumericUpDownLineValue, "NumericUpDownLineValue")
        Me.NumericUpDownLineValue.Font = Nothing
        Me.NumericUpDownLineValue.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NumericUpDownLineValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownLineValue.Name = "NumericUpDownLineValue"
        optionToolTip.SetToolTip(Me.NumericUpDownLineValue, resources.GetString("NumericUpDownLineValue.ToolTip"))
        Me.NumericUpDownLineValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckShowColumns
        '
        Me.CheckShowColumns.AccessibleDescription = Nothing
        Me.CheckShowColumns.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckShowColumns, "CheckShowColumns")
        Me.CheckShowColumns.BackgroundImage = Nothing
        Me.CheckShowColumns.Font = Nothing
        Me.CheckShowColumns.Name = "CheckShowColumns"
        optionToolTip.SetToolTip(Me.CheckShowColumns, resources.GetString("CheckShowColumns.ToolTip"))
        Me.CheckShowColumns.UseVisualStyleBackColor = True
        '
        'CheckFirstLine
        '
        Me.CheckFirstLine.AccessibleDescription = Nothing
        Me.CheckFirstLine.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckFirstLine, "CheckFirstLine")
        Me.CheckFirstLine.BackgroundImage = Nothing
        Me.CheckFirstLine.Font = Nothing
        Me.CheckFirstLine.Name = "CheckFirstLine"
        optionToolTip.SetToolTip(Me.CheckFirstLine, resources.GetString("CheckFirstLine.ToolTip"))
        Me.CheckFirstLine.UseVisualStyleBackColor = True
        '
        'CheckCollapse
        '
        Me.CheckCollapse.AccessibleDescription = Nothing
        Me.CheckCollapse.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckCollapse, "CheckCollapse")
        Me.CheckCollapse.BackgroundImage = Nothing
        Me.CheckCollapse.Font = Nothing
        Me.CheckCollapse.Name = "CheckCollapse"
        optionToolTip.SetToolTip(Me.CheckCollapse, resources.GetString("CheckCollapse.ToolTip"))
        Me.CheckCollapse.UseVisualStyleBackColor = True
        '
        'CheckNoControls
        '
        Me.CheckNoControls.AccessibleDescription = Nothing
        Me.CheckNoControls.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckNoControls, "CheckNoControls")
        Me.CheckNoControls.BackgroundImage = Nothing
        Me.CheckNoControls.Font = Nothing
        Me.CheckNoControls.Name = "CheckNoControls"
        optionToolTip.SetToolTip(Me.CheckNoControls, resources.GetString("CheckNoControls.ToolTip"))
        Me.CheckNoControls.UseVisualStyleBackColor = True
        '
        'CheckNoGutter
        '
        Me.CheckNoGutter.AccessibleDescription = Nothing
        Me.CheckNoGutter.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckNoGutter, "CheckNoGutter")
        Me.CheckNoGutter.BackgroundImage = Nothing
        Me.CheckNoGutter.Font = Nothing
        Me.CheckNoGutter.Name = "CheckNoGutter"
        optionToolTip.SetToolTip(Me.CheckNoGutter, resources.GetString("CheckNoGutter.ToolTip"))
        Me.CheckNoGutter.UseVisualStyleBackColor = True
        '
        'LabelTag
        '
        LabelTag.AccessibleDescription = Nothing
        LabelTag.AccessibleName = Nothing
        resources.ApplyResources(LabelTag, "LabelTag")
        LabelTag.Name = "LabelTag"
        optionToolTip.SetToolTip(LabelTag, resources.GetString("LabelTag.ToolTip"))
        '
        'ListTag
        '
        Me.ListTag.AccessibleDescription = Nothing
        Me.ListTag.AccessibleName = Nothing
        resources.ApplyResources(Me.ListTag, "ListTag")
        Me.ListTag.BackgroundImage = Nothing
        Me.ListTag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListTag.Font = Nothing
        Me.ListTag.FormattingEnabled = True
        Me.ListTag.Items.AddRange(New Object() {resources.GetString("ListTag.Items"), resources.GetString("ListTag.Items1")})
        Me.ListTag.Name = "ListTag"
        optionToolTip.SetToolTip(Me.ListTag, resources.GetString("ListTag.ToolTip"))
        '
        'ButtonCancel
        '
        Me.ButtonCancel.AccessibleDescription = Nothing
        Me.ButtonCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        Me.ButtonCancel.BackgroundImage = Nothing
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Font = Nothing
        Me.ButtonCancel.Name = "ButtonCancel"
        optionToolTip.SetToolTip(Me.ButtonCancel, resources.GetString("ButtonCancel.ToolTip"))
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.AccessibleDescription = Nothing
        Me.ButtonOk.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonOk, "ButtonOk")
        Me.ButtonOk.BackgroundImage = Nothing
        Me.ButtonOk.Font = Nothing
        Me.ButtonOk.Name = "ButtonOk"
        optionToolTip.SetToolTip(Me.ButtonOk, resources.GetString("ButtonOk.ToolTip"))
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'OptionForm
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.ButtonCancel
        Me.Controls.Add(LabelTag)
        Me.Controls.Add(Me.ListTag)
        Me.Controls.Add(GroupOption)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionForm"
        Me.ShowInTaskbar = False
        optionToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        GroupOption.ResumeLayout(False)
        GroupOption.PerformLayout()
        CType(Me.NumericUpDownLineValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ButtonCancel As System.Windows.Forms.Button
    Private WithEvents ButtonOk As System.Windows.Forms.Button
    Private WithEvents NumericUpDownLineValue As System.Windows.Forms.NumericUpDown
    Private WithEvents CheckShowColumns As System.Windows.Forms.CheckBox
    Private WithEvents CheckFirstLine As System.Windows.Forms.CheckBox
    Private WithEvents CheckCollapse As System.Windows.Forms.CheckBox
    Private WithEvents CheckNoControls As System.Windows.Forms.CheckBox
    Private WithEvents CheckNoGutter As System.Windows.Forms.CheckBox
    Private WithEvents ListTag As System.Windows.Forms.ComboBox
    Private WithEvents ListLanguage As System.Windows.Forms.ComboBox
End Class
