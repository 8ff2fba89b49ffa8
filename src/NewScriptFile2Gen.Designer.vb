<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewScriptFile2Gen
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
        Me.ScriptName = New MaterialSkin.Controls.MaterialTextBox2()
        Me.SaveOne = New MaterialSkin.Controls.MaterialButton()
        Me.SuspendLayout()
        '
        'ScriptName
        '
        Me.ScriptName.Depth = 0
        Me.ScriptName.Hint = "脚本名称"
        Me.ScriptName.Location = New System.Drawing.Point(16, 40)
        Me.ScriptName.Name = "ScriptName"
        Me.ScriptName.Size = New System.Drawing.Size(280, 48)
        Me.ScriptName.TabIndex = 0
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
        'NewScriptFile2Gen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(461, 120)
        Me.Controls.Add(Me.SaveOne)
        Me.Controls.Add(Me.ScriptName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormStyle = MaterialSkin.Controls.MaterialForm.FormStyles.ActionBar_None
        Me.MaximizeBox = False
        Me.Name = "NewScriptFile2Gen"
        Me.Padding = New System.Windows.Forms.Padding(3, 26, 3, 3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "新建脚本"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ScriptName As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents SaveOne As MaterialSkin.Controls.MaterialButton
End Class
