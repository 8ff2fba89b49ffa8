<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sysCtl2Gen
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
        Me.OperateType = New MaterialSkin.Controls.MaterialComboBox()
        Me.SaveOne = New MaterialSkin.Controls.MaterialButton()
        Me.SuspendLayout()
        '
        'OperateType
        '
        Me.OperateType.Depth = 0
        Me.OperateType.Hint = "操作"
        Me.OperateType.Items.AddRange(New Object() {"重启", "Recovery", "Fastboot", "关机", "EDL", "Download"})
        Me.OperateType.Location = New System.Drawing.Point(16, 40)
        Me.OperateType.Name = "OperateType"
        Me.OperateType.Size = New System.Drawing.Size(280, 49)
        Me.OperateType.StartIndex = 0
        Me.OperateType.TabIndex = 0
        '
        'SaveOne
        '
        Me.SaveOne.AutoSize = False
        Me.SaveOne.Depth = 0
        Me.SaveOne.HighEmphasis = True
        Me.SaveOne.Icon = My.Resources.Resources.check
        Me.SaveOne.Location = New System.Drawing.Point(312, 48)
        Me.SaveOne.Name = "SaveOne"
        Me.SaveOne.Size = New System.Drawing.Size(112, 36)
        Me.SaveOne.TabIndex = 1
        Me.SaveOne.Text = "确定"
        Me.SaveOne.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.SaveOne.UseAccentColor = False
        '
        'sysCtl2Gen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(461, 120)
        Me.Controls.Add(Me.SaveOne)
        Me.Controls.Add(Me.OperateType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormStyle = MaterialSkin.Controls.MaterialForm.FormStyles.ActionBar_None
        Me.MaximizeBox = False
        Me.Name = "sysCtl2Gen"
        Me.Padding = New System.Windows.Forms.Padding(3, 26, 3, 3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系统控制"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OperateType As MaterialSkin.Controls.MaterialComboBox
    Friend WithEvents SaveOne As MaterialSkin.Controls.MaterialButton
End Class
