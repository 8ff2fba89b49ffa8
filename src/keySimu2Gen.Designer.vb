<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class keySimu2Gen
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
        Me.KeyType = New MaterialSkin.Controls.MaterialComboBox()
        Me.SaveOne = New MaterialSkin.Controls.MaterialButton()
        Me.SuspendLayout()
        '
        'KeyType
        '
        Me.KeyType.Depth = 0
        Me.KeyType.Hint = "按键"
        Me.KeyType.Items.AddRange(New Object() {"主页", "返回", "多任务", "电源", "增加音量", "减小音量", "静音"})
        Me.KeyType.Location = New System.Drawing.Point(16, 40)
        Me.KeyType.Name = "KeyType"
        Me.KeyType.Size = New System.Drawing.Size(280, 49)
        Me.KeyType.StartIndex = 0
        Me.KeyType.TabIndex = 0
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
        'keySimu2Gen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(461, 120)
        Me.Controls.Add(Me.SaveOne)
        Me.Controls.Add(Me.KeyType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormStyle = MaterialSkin.Controls.MaterialForm.FormStyles.ActionBar_None
        Me.MaximizeBox = False
        Me.Name = "keySimu2Gen"
        Me.Padding = New System.Windows.Forms.Padding(3, 26, 3, 3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "按键模拟"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KeyType As MaterialSkin.Controls.MaterialComboBox
    Friend WithEvents SaveOne As MaterialSkin.Controls.MaterialButton
End Class
