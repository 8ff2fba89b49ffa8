''' <summary>
''' Tests the display page (page 2) of the running program against the simulated phone: it reads
''' resolution, density and smallest width, and the overrides it sets show up in the output of `wm
''' density` and `wm size`. ChangeDensity picks the unit, types the value and clicks the change
''' button, so each call makes one override. Collection("app") groups the class with the other app
''' tests, so xUnit runs them one at a time against the shared program.
''' </summary>
<Collection("app")>
Public Class DisplayTests
    Private Shared Sub ChangeDensity(unit As Integer, value As String)
        App.OnUi(Sub(m)
                     m.DensType.SelectedIndex = unit
                     m.DensNum.Text = value
                 End Sub)
        App.Click(Function(m) m.ChangeDens)
    End Sub

    <Fact>
    Public Sub ReadsResolutionDensityAndSmallestWidth()
        ' Emptied first so the wait below ends only on text written after the page opens, not on
        ' text left from earlier.
        App.OnUi(Sub(m) m.DensNow.Text = "")
        App.Page(2)
        Dim main = App.Main
        App.WaitFor(Function() main.DensNow.Text <> "" AndAlso main.ResoNow.Text <> "")
        Assert.Equal("分辨率：1080x2400", main.ResoNow.Text.Trim())
        Assert.Matches("^显示密度\(DPI\)：440\s+最小宽度\(dp\)：393$", main.DensNow.Text)
    End Sub

    <Fact>
    Public Sub ChangesAndResetsDensityInDpiOrDpAndResolution()
        App.Page(2)
        ChangeDensity(0, "400")
        Assert.Contains("Override density: 400", App.Phone("shell wm density"))
        App.WaitFor(Function() App.Main.DensNow.Text.Contains("：400"))
        ' Smallest width is width × 160 / density: 1080 × 160 / 400 = 432, and 1080 × 160 / 440
        ' gives the 393 read at the start.
        Assert.Contains("最小宽度(dp)：432", App.Main.DensNow.Text)
        ' Unit 1 takes a smallest width in dp: 1080 × 160 / 360 gives density 480, and once the
        ' width is 720 the same 360 gives 320.
        ChangeDensity(1, "360")
        Assert.Contains("Override density: 480", App.Phone("shell wm density"))
        App.Click(Function(m) m.RestoreDens)
        Assert.DoesNotContain("Override", App.Phone("shell wm density"))
        App.OnUi(Sub(m)
                     m.ResoX.Text = "720"
                     m.ResoY.Text = "1600"
                 End Sub)
        App.Click(Function(m) m.ChangeReso)
        Assert.Contains("Override size: 720x1600", App.Phone("shell wm size"))
        ChangeDensity(1, "360")
        Assert.Contains("Override density: 320", App.Phone("shell wm density"))
        App.WaitFor(Function() App.Main.ResoNow.Text.Contains("720x1600"))
        App.Click(Function(m) m.RestoreReso)
        App.Click(Function(m) m.RestoreDens)
        Assert.DoesNotContain("Override", App.Phone("shell wm size"))
    End Sub
End Class
