<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class softSimu2Gen
    Inherits MaterialSkin.Controls.MaterialForm

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(softSimu2Gen))
        Me.Timerpkg = New System.Windows.Forms.Timer(Me.components)
        Me.Timeract = New System.Windows.Forms.Timer(Me.components)
        Me.OperateType = New MaterialSkin.Controls.MaterialComboBox()
        Me.pkg = New MaterialSkin.Controls.MaterialTextBox2()
        Me.SaveOne = New MaterialSkin.Controls.MaterialButton()
        Me.SuspendLayout()
        '
        'Timerpkg
        '
        Me.Timerpkg.Interval = 300
        '
        'Timeract
        '
        Me.Timeract.Interval = 300
        '
        'OperateType
        '
        Me.OperateType.AutoResize = False
        Me.OperateType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OperateType.Depth = 0
        Me.OperateType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.OperateType.DropDownHeight = 174
        Me.OperateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OperateType.DropDownWidth = 121
        Me.OperateType.Font = New System.Drawing.Font("微软雅黑", 10.0!)
        Me.OperateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OperateType.FormattingEnabled = True
        Me.OperateType.Hint = "操作"
        Me.OperateType.IntegralHeight = False
        Me.OperateType.ItemHeight = 43
        Me.OperateType.Items.AddRange(New Object() {"启动软件", "启动活动", "强行停止", "卸载软件"})
        Me.OperateType.Location = New System.Drawing.Point(16, 40)
        Me.OperateType.MaxDropDownItems = 4
        Me.OperateType.MouseState = MaterialSkin.MouseState.OUT
        Me.OperateType.Name = "OperateType"
        Me.OperateType.Size = New System.Drawing.Size(160, 49)
        Me.OperateType.StartIndex = 0
        Me.OperateType.TabIndex = 53
        '
        'pkg
        '
        Me.pkg.AnimateReadOnly = False
        Me.pkg.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.pkg.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.pkg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pkg.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.pkg.Depth = 0
        Me.pkg.Font = New System.Drawing.Font("微软雅黑", 18.0!)
        Me.pkg.HideSelection = True
        Me.pkg.Hint = "包名"
        Me.pkg.LeadingIcon = Nothing
        Me.pkg.Location = New System.Drawing.Point(16, 104)
        Me.pkg.MaxLength = 32767
        Me.pkg.MouseState = MaterialSkin.MouseState.OUT
        Me.pkg.Name = "pkg"
        Me.pkg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.pkg.PrefixSuffixText = Nothing
        Me.pkg.ReadOnly = False
        Me.pkg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pkg.SelectedText = ""
        Me.pkg.SelectionLength = 0
        Me.pkg.SelectionStart = 0
        Me.pkg.ShortcutsEnabled = True
        Me.pkg.Size = New System.Drawing.Size(280, 48)
        Me.pkg.TabIndex = 72
        Me.pkg.TabStop = False
        Me.pkg.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.pkg.TrailingIcon = Nothing
        Me.pkg.UseSystemPasswordChar = False
        '
        'SaveOne
        '
        Me.SaveOne.AutoSize = False
        Me.SaveOne.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SaveOne.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.SaveOne.Depth = 0
        Me.SaveOne.HighEmphasis = True
        Me.SaveOne.Icon = My.Resources.Resources.check
        Me.SaveOne.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SaveOne.Location = New System.Drawing.Point(312, 112)
        Me.SaveOne.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.SaveOne.MouseState = MaterialSkin.MouseState.HOVER
        Me.SaveOne.Name = "SaveOne"
        Me.SaveOne.NoAccentTextColor = System.Drawing.Color.Empty
        Me.SaveOne.Size = New System.Drawing.Size(112, 36)
        Me.SaveOne.TabIndex = 73
        Me.SaveOne.Text = "确定"
        Me.SaveOne.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.SaveOne.UseAccentColor = False
        Me.SaveOne.UseVisualStyleBackColor = True
        '
        'softSimu2Gen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(461, 189)
        Me.Controls.Add(Me.SaveOne)
        Me.Controls.Add(Me.pkg)
        Me.Controls.Add(Me.OperateType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormStyle = MaterialSkin.Controls.MaterialForm.FormStyles.ActionBar_None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "softSimu2Gen"
        Me.Padding = New System.Windows.Forms.Padding(3, 26, 3, 3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "软件控制"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timerpkg As System.Windows.Forms.Timer
    Friend WithEvents Timeract As System.Windows.Forms.Timer
    Friend WithEvents OperateType As MaterialSkin.Controls.MaterialComboBox
    Friend WithEvents pkg As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents SaveOne As MaterialSkin.Controls.MaterialButton
End Class
