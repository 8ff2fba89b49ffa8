''' <summary>
''' Tests page 5, which reads font scale, animation scales and screen-off timeout from the phone on
''' entry. It writes new values when a slider is released or the lock time is confirmed. The tests
''' set a slider's Value and then pass Release, a left-button event, to its MouseUp handler.
''' </summary>
<Collection("app")>
Public Class SteplessTests
    Private Shared ReadOnly Release As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)

    <Fact>
    Public Sub ReadsOnEntryAndSetsFontAnimationsAndLockTimeout()
        App.Phone("shell settings put global window_animation_scale 0.5")
        App.Page(5)
        Dim main = App.Main
        App.WaitFor(Function() main.FontInfo.Text = "当前倍数：1x" AndAlso main.AniSpeedW.Text = "窗口：0.5x")
        App.WaitFor(Function() main.LockDuraNow.Text = "当前锁屏时间：30 s")
        ' The numbers fit slider value = scale × 25: a scale of 0.5 reads as 12, a value of 30
        ' writes 1.2, and 50 writes 2.
        Assert.Equal(12, main.WinAnmiSlider.Value)
        App.OnUi(Sub(m) m.SysFontSlider.Value = 30)
        App.Raise("SysFontSlider_MouseUp", Release)
        Assert.Equal("1.2", App.Phone("shell settings get system font_scale"))
        Assert.Equal("当前倍数：1.2x", main.FontInfo.Text)
        App.OnUi(Sub(m)
                     m.WinAnmiSlider.Value = 50
                     m.DuraAnmiSlider.Value = 50
                     m.ProgAnmiSlider.Value = 50
                 End Sub)
        For Each handler In {"WinAnmiSlider_MouseUp", "DuraAnmiSlider_MouseUp", "ProgAnmiSlider_MouseUp"}
            App.Raise(handler, Release)
        Next
        For Each key In {"window_animation_scale", "transition_animation_scale", "animator_duration_scale"}
            Assert.Equal("2", App.Phone("shell settings get global " & key))
        Next
        App.OnUi(Sub(m) m.LockScrDura.Text = "60")
        App.Answer("确定")
        App.Click(Function(m) m.AutoLockScreen)
        ' 60 seconds typed, 60000 milliseconds stored.
        Assert.Equal("60000", App.Phone("shell settings get system screen_off_timeout"))
        Assert.Equal("当前锁屏时间：60 s", main.LockDuraNow.Text)
    End Sub
End Class
