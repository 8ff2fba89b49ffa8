Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' Starts the program itself in a process of its own, with a fresh home, and closes its main
''' window as its close box does (an X11 WM_DELETE_WINDOW message).
''' </summary>
<Collection("app")>
Public Class ExitTests
    <DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XDefaultRootWindow(display As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XQueryTree(display As IntPtr, window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XFetchName(display As IntPtr, window As IntPtr, ByRef name As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XInternAtom(display As IntPtr, name As String, onlyIfExists As Boolean) As Long
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XSendEvent(display As IntPtr, window As IntPtr, propagate As Boolean, mask As IntPtr, message As Long()) As Integer
    End Function
    <DllImport("libX11.so.6")>
    Private Shared Function XFlush(display As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Lists the direct children of the root window. When there are none, the array is sized -1,
    ''' which makes it empty, and the copy is skipped.
    ''' </summary>
    Private Shared Function TopWindows(display As IntPtr) As IntPtr()
        Dim root, parent, children As IntPtr, count As Integer
        XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
        Dim windows(count - 1) As IntPtr
        If count > 0 Then Marshal.Copy(children, windows, 0, count)
        Return windows
    End Function

    ''' <summary>
    ''' XFetchName leaves the pointer zero when the window has no name, and that case returns "".
    ''' </summary>
    Private Shared Function Title(display As IntPtr, window As IntPtr) As String
        Dim name As IntPtr
        XFetchName(display, window, name)
        Return If(name = IntPtr.Zero, "", Marshal.PtrToStringAnsi(name))
    End Function

    ''' <summary>Starts the program, closes its window once it has started and says whether it ended.</summary>
    Private Shared Function StartAndClose(display As IntPtr, home As String) As Boolean
        Dim before = TopWindows(display)
        ' HOME points at the given folder, so the started program keeps its user settings there,
        ' where the test later finds user.config.
        Dim start As New ProcessStartInfo("mono", "part.exe") With {.UseShellExecute = False, .WorkingDirectory = App.Folder}
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("PHONE_STATE") = Path.Combine(home, "phone.json")
        Using program = Process.Start(start)
            Dim window = IntPtr.Zero, deadline = Now.AddSeconds(60)
            Do While window = IntPtr.Zero AndAlso Now < deadline
                Thread.Sleep(500)
                ' Windows that existed before the start are excluded, so only a newly created
                ' top-level window with this title counts. The loop checks every half second for
                ' up to 60 seconds.
                window = TopWindows(display).Except(before).FirstOrDefault(Function(w) Title(display, w) = "搞机工具箱")
            Loop
            ' Gives the started program time to open its start page before the close message
            ' arrives.
            Thread.Sleep(5000)
            ' Twenty-four longs fill an XEvent on a 64-bit system. The slots used follow
            ' XClientMessageEvent: type, then window, message type and format 32, with the
            ' WM_DELETE_WINDOW atom as the first data item.
            Dim message(23) As Long
            message(0) = 33 'ClientMessage
            message(4) = window.ToInt64()
            message(5) = XInternAtom(display, "WM_PROTOCOLS", False)
            message(6) = 32
            message(7) = XInternAtom(display, "WM_DELETE_WINDOW", False)
            XSendEvent(display, window, False, IntPtr.Zero, message)
            XFlush(display)
            ' A program still running after 15 seconds is killed, so no stray process outlives the
            ' test, and the false result fails the caller's assertion.
            Dim ended = program.WaitForExit(15000)
            If Not ended Then program.Kill()
            Return ended
        End Using
    End Function

    <Fact>
    Public Sub ClosingTheWindowEndsTheProgramWhileAPagePollsThePhone()
        Dim display = XOpenDisplay(IntPtr.Zero)
        ' A new random folder under the temp path, so the first start has no saved settings.
        Dim home = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Assert.NotNull(App.Main) 'the running program has put the adb placeholders in its folder
        Assert.True(StartAndClose(display, home), "did not end from 主页")
        ' Single fails unless the first run left exactly one user.config in the fresh home; the
        ' next two runs start from that file.
        Dim config = Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single()
        For Each page In {1, 4}
            ' Rewrites the number inside the StartPageIndex value element. The braces in "${1}"
            ' keep the page digit that follows from being read as part of the group number.
            File.WriteAllText(config, Regex.Replace(File.ReadAllText(config), "(""StartPageIndex""[^>]*>\s*<value>)\d+", "${1}" & page))
            Assert.True(StartAndClose(display, home), "did not end from page " & page)
        Next
    End Sub
End Class
