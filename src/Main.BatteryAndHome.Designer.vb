Partial Class Main
    Inherits MaterialSkin.Controls.MaterialForm

    Friend WithEvents PushToPc As MaterialSkin.Controls.MaterialSwitch
    Friend WithEvents Label46 As Label
    Friend WithEvents LogInfo As MaterialSkin.Controls.MaterialButton
    Friend WithEvents DownBtn As MaterialSkin.Controls.MaterialButton
    Friend WithEvents EDLBtn As MaterialSkin.Controls.MaterialButton
    Friend WithEvents serialLabel As TextBox
    Friend WithEvents linuxLabel As Label
    Friend WithEvents ConnDevice As MaterialSkin.Controls.MaterialComboBox
    Friend WithEvents Label52 As Label
    Friend WithEvents ConnText As Label
    Friend WithEvents RefreshDevices As MaterialSkin.Controls.MaterialButton
    Friend WithEvents Label3 As Label
    Friend WithEvents MaterialButton11 As MaterialSkin.Controls.MaterialButton
    Friend WithEvents MaterialButton12 As MaterialSkin.Controls.MaterialButton
    Friend WithEvents batSta As MaterialSkin.Controls.MaterialMultiLineTextBox
    Friend WithEvents PhbUniApk As MaterialSkin.Controls.MaterialButton
    Friend WithEvents MaterialCard13 As MaterialSkin.Controls.MaterialCard
    Friend WithEvents SetACCharge As MaterialSkin.Controls.MaterialSwitch
    Friend WithEvents SetUSBCharge As MaterialSkin.Controls.MaterialSwitch
    Friend WithEvents RestoreBat As MaterialSkin.Controls.MaterialButton
    Friend WithEvents SetWirelessCharge As MaterialSkin.Controls.MaterialSwitch
    Friend WithEvents SetNoCharge As MaterialSkin.Controls.MaterialSwitch
    Friend WithEvents ChangeBatVol As MaterialSkin.Controls.MaterialButton
    Friend WithEvents BatVol As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents ChangeBatPer As MaterialSkin.Controls.MaterialButton
    Friend WithEvents BatPer As MaterialSkin.Controls.MaterialTextBox2
    Friend WithEvents BatStaStart As MaterialSkin.Controls.MaterialButton
    Friend WithEvents SampleBat As MaterialSkin.Controls.MaterialComboBox
    Friend WithEvents Label54 As Label
    Friend WithEvents LANDebug As MaterialSkin.Controls.MaterialButton
    Friend WithEvents CheckButtonROT As MaterialSkin.Controls.MaterialCheckbox
End Class
