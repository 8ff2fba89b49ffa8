<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LongMsgBox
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
        Me.LoadData = New System.Windows.Forms.Label()
        Me.MaterialButton1 = New MaterialSkin.Controls.MaterialButton()
        Me.WipeApk = New MaterialSkin.Controls.MaterialButton()
        Me.SuspendLayout()
        '
        'LoadData
        '
        Me.LoadData.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LoadData.Location = New System.Drawing.Point(16, 40)
        Me.LoadData.Name = "LoadData"
        Me.LoadData.Size = New System.Drawing.Size(216, 216)
        Me.LoadData.TabIndex = 7
        Me.LoadData.Text = "Label1"
        '
        'MaterialButton1
        '
        Me.MaterialButton1.AutoSize = False
        Me.MaterialButton1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MaterialButton1.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        Me.MaterialButton1.Depth = 0
        Me.MaterialButton1.HighEmphasis = True
        Me.MaterialButton1.Icon = Global.搞机工具箱.My.Resources.Resources.eraser
        Me.MaterialButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MaterialButton1.Location = New System.Drawing.Point(320, 120)
        Me.MaterialButton1.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.MaterialButton1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialButton1.Name = "MaterialButton1"
        Me.MaterialButton1.NoAccentTextColor = System.Drawing.Color.Empty
        Me.MaterialButton1.Size = New System.Drawing.Size(128, 36)
        Me.MaterialButton1.TabIndex = 2
        Me.MaterialButton1.Text = "清除数据"
        Me.MaterialButton1.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.MaterialButton1.UseAccentColor = False
        Me.MaterialButton1.UseVisualStyleBackColor = True
        '
        'WipeApk
        '
        Me.WipeApk.AutoSize = False
        Me.WipeApk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.WipeApk.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        Me.WipeApk.Depth = 0
        Me.WipeApk.HighEmphasis = True
        Me.WipeApk.Icon = Global.搞机工具箱.My.Resources.Resources.window_close
        Me.WipeApk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.WipeApk.Location = New System.Drawing.Point(72, 272)
        Me.WipeApk.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.WipeApk.MouseState = MaterialSkin.MouseState.HOVER
        Me.WipeApk.Name = "WipeApk"
        Me.WipeApk.NoAccentTextColor = System.Drawing.Color.Empty
        Me.WipeApk.Size = New System.Drawing.Size(120, 32)
        Me.WipeApk.TabIndex = 6
        Me.WipeApk.Text = "关闭"
        Me.WipeApk.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.WipeApk.UseAccentColor = False
        Me.WipeApk.UseVisualStyleBackColor = True
        '
        'LongMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(312, 408)
        Me.Controls.Add(Me.MaterialButton1)
        Me.Controls.Add(Me.LoadData)
        Me.Controls.Add(Me.WipeApk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormStyle = MaterialSkin.Controls.MaterialForm.FormStyles.ActionBar_None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LongMsgBox"
        Me.Padding = New System.Windows.Forms.Padding(3, 26, 3, 3)
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LongMsgBox"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WipeApk As MaterialSkin.Controls.MaterialButton
    Friend WithEvents LoadData As Label
    Friend WithEvents MaterialButton1 As MaterialSkin.Controls.MaterialButton
End Class
