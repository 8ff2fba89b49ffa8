<Collection("app")>
Public Class AboutTests
    <Fact>
    Public Sub LinksOpenTheirAddresses()
        App.Page(9)
        File.WriteAllText(App.Opened, "")
        For Each link In New Func(Of 搞机工具箱.Main, Button)() {
                Function(m) m.MaterialButton6, Function(m) m.MaterialButton7, Function(m) m.MaterialButton8, Function(m) m.MaterialButton9}
            App.Click(link)
        Next
        ' The log was emptied first, so only these four clicks can make up the four lines; the
        ' openings are awaited rather than read at once.
        App.WaitFor(Function() File.ReadAllLines(App.Opened).Length = 4)
        Dim opened = File.ReadAllText(App.Opened)
        For Each address In {"https://space.bilibili.com/100000001", "http://www.coolapk.com/u/100001", "https://www.toolbox-site.example/", "https://www.toolbox-site.example/joingroup/"}
            Assert.Contains(address, opened)
        Next
    End Sub
End Class
