<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchSimuCtl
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
        Me.X1 = New MaterialSkin.Controls.MaterialTextBox2()
        Me.Y1 = New MaterialSkin.Controls.MaterialTextBox2()
        Me.X2 = New MaterialSkin.Controls.MaterialTextBox2()
        Me.Y2 = New MaterialSkin.Controls.MaterialTextBox2()
        Me.SaveOne = New MaterialSkin.Controls.MaterialButton()
        Me.SuspendLayout()
        '
        'OperateType
        '
        Me.OperateType.Depth = 0
        Me.OperateType.Hint = "操作"
        Me.OperateType.Items.AddRange(New Object() {"点击", "滑动"})
        Me.OperateType.Location = New System.Drawing.Point(16, 40)
        Me.OperateType.Name = "OperateType"
        Me.OperateType.Size = New System.Drawing.Size(160, 49)
        Me.OperateType.StartIndex = 0
        Me.OperateType.TabIndex = 0
        '
        'X1
        '
        Me.X1.Depth = 0
        Me.X1.Hint = "X1"
        Me.X1.Location = New System.Drawing.Point(16, 104)
        Me.X1.Name = "X1"
        Me.X1.Size = New System.Drawing.Size(64, 48)
        Me.X1.TabIndex = 1
        '
        'Y1
        '
        Me.Y1.Depth = 0
        Me.Y1.Hint = "Y1"
        Me.Y1.Location = New System.Drawing.Point(88, 104)
        Me.Y1.Name = "Y1"
        Me.Y1.Size = New System.Drawing.Size(64, 48)
        Me.Y1.TabIndex = 2
        '
        'X2
        '
        Me.X2.Depth = 0
        Me.X2.Hint = "X2"
        Me.X2.Location = New System.Drawing.Point(160, 104)
        Me.X2.Name = "X2"
        Me.X2.Size = New System.Drawing.Size(64, 48)
        Me.X2.TabIndex = 3
        '
        'Y2
        '
        Me.Y2.Depth = 0
        Me.Y2.Hint = "Y2"
        Me.Y2.Location = New System.Drawing.Point(232, 104)
        Me.Y2.Name = "Y2"
        Me.Y2.Size = New System.Drawing.Size(64, 48)
        Me.Y2.TabIndex = 4
        '
        'SaveOne
        '
        Me.SaveOne.AutoSize = False
        Me.SaveOne.Depth = 0
        Me.SaveOne.HighEmphasis = True
        Me.SaveOne.Icon = My.Resources.Resources.check
        Me.SaveOne.Location = New System.Drawing.Point(312, 112)
        Me.SaveOne.Name = "SaveOne"
        Me.SaveOne.Size = New System.Drawing.Size(112, 36)
        Me.SaveOne.TabIndex = 5
        Me.SaveOne.Text = "确定"
        Me.SaveOne.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.SaveOne.UseAccentColor = False
        '
        'TouchSimuCtl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(461, 189)
        Me.Controls.Add(Me.SaveOne)
        Me.Controls.Add(Me.Y2)
        Me.Controls.Add(Me.X2)
        Me.Controls.Add(Me.Y1)
        Me.Controls.Add(Me.X1)
        Me.Controls.Add(Me.OperateType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormStyle = MaterialSkin.Controls.MaterialForm.FormStyles.ActionBar_None
        Me.MaximizeBox = False
        Me.Name = "TouchSimuCtl"
        Me.Padding = New System.Windows.Forms.Padding(3, 26, 3, 3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "触控模拟"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OperateType As MaterialSkin.Controls.MaterialComboBox
    Friend WithEvents X1 As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents Y1 As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents X2 As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents Y2 As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents SaveOne As MaterialSkin.Controls.MaterialButton
End Class
