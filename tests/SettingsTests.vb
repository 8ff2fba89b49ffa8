''' <summary>
''' Tests the settings page (page 8), which shows the stored settings and saves them back through
''' its two save buttons. It also tests the settings class itself, where a value never assigned must
''' keep its default through a save and a fresh load.
''' </summary>
<Collection("app")>
Public Class SettingsTests
    <Fact>
    Public Sub SettingsPageShowsAndSavesEachSetting()
        App.Settings.allowDowngrade = True
        App.Page(8)
        Dim main = App.Main
        Assert.True(main.AllowDg.Checked)
        Assert.Equal("/sdcard/", main.RePathOnPhone.Text)
        App.OnUi(Sub(m)
                     m.AllowDg.Checked = False
                     m.ClearInput.Checked = True
                     m.ClearOutput.Checked = True
                     m.PushToPc.Checked = True
                     m.PushToPcDel.Checked = True
                     m.RePathOnPhone.Text = "/sdcard/Download/"
                     m.DSPI.SelectedItem = "电池管理"
                 End Sub)
        App.Click(Function(m) m.SavaPath)
        App.Click(Function(m) m.SaveDefPage)
        Assert.False(App.Settings.allowDowngrade)
        Assert.True(App.Settings.clearI AndAlso App.Settings.clearO AndAlso App.Settings.PushToPc AndAlso App.Settings.PushToPcDel)
        Assert.Equal("/sdcard/Download/", App.Settings.pushFilePath)
        ' The chosen start page 电池管理 is saved as index 4.
        Assert.Equal(4, App.Settings.StartPageIndex)
        App.OnUi(Sub(m) m.PushToPc.Checked = False)
        ' Unchecking the pull-to-PC box at once disables and clears the delete-after box and its
        ' setting, without a save.
        Assert.False(main.PushToPcDel.Enabled OrElse main.PushToPcDel.Checked OrElse App.Settings.PushToPcDel)
        ' Restores the earlier values and saves them for the other tests.
        App.OnUi(Sub(m)
                     m.ClearInput.Checked = False
                     m.ClearOutput.Checked = False
                     m.RePathOnPhone.Text = "/sdcard/"
                 End Sub)
        App.Click(Function(m) m.SavaPath)
    End Sub

    <Fact>
    Public Sub SettingNeverAssignedKeepsItsDefaultThroughSaveAndReload()
        ' Starts from no saved settings, as a new user does.
        App.ForgetSavedSettings()
        ' Only autoFill is set before saving, so pushFilePath is read back as never assigned.
        Dim saved As New 搞机工具箱.My.MySettings With {.autoFill = True}
        saved.Save()
        Assert.Equal("/sdcard/", New 搞机工具箱.My.MySettings().pushFilePath)
    End Sub
End Class
