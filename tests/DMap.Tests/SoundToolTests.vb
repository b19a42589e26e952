Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports DMap

''' <summary>
''' Job 19: Tools > 메아리 편집기 실행 starts Programs/TransMaker.exe, or brings the running one forward.
''' </summary>
Public Class SoundToolTests

    <Fact>
    Public Sub FirstUseStartsTransMakerSecondUseRaisesItAndStartsNoOther()
        Assert.True(WaitFor(Function() Process.GetProcessesByName("TransMaker").Length = 0), "a TransMaker is already running")
        Dim frame As New frmMainFrame
        frame.Show()
        Settle()
        Dim started As Process = Nothing
        Try
            Choose(frame, "도구", "메아리 편집기 실행")
            Assert.True(WaitFor(Function() Process.GetProcessesByName("TransMaker").Length > 0), "no TransMaker started")
            started = Process.GetProcessesByName("TransMaker")(0)
            ' Its window, the newest, is on top; then DMap's frame is put above it.
            Assert.True(WaitFor(Function() TopWindowPid() = started.Id), "no TransMaker window")
            frame.BringToFront()
            Settle()
            Assert.NotEqual(CLng(started.Id), TopWindowPid())

            ' Second use, repeated while the window is still being shown (AppActivate throws until
            ' the process has a visible window, as VB's does).
            Assert.True(WaitFor(Function()
                                    Try
                                        Choose(frame, "도구", "메아리 편집기 실행")
                                        Return True
                                    Catch ex As ArgumentException
                                        Return False
                                    End Try
                                End Function), "second use did not find the TransMaker window")
            Settle()
            Assert.Equal(CLng(started.Id), TopWindowPid())
            Threading.Thread.Sleep(500)
            Assert.Equal({started.Id}, Array.ConvertAll(Process.GetProcessesByName("TransMaker"), Function(p) p.Id))
        Finally
            If started IsNot Nothing AndAlso Not started.HasExited Then started.Kill()
            Answer(Press(DialogResult.Yes), Sub() frame.Close())
        End Try
    End Sub

    Private Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 200
            If condition() Then Return True
            Settle()
        Next
        Return False
    End Function

    ''' <summary>The process id in _NET_WM_PID of the topmost top-level X window (0 if it has none).</summary>
    Private Function TopWindowPid() As Long
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        Dim root, parent, children, type, items, bytesAfter, data As IntPtr, count, format As Integer
        XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
        Dim top As IntPtr = Marshal.ReadIntPtr(children, (count - 1) * IntPtr.Size)
        XFree(children)
        XGetWindowProperty(display, top, XInternAtom(display, "_NET_WM_PID", False), IntPtr.Zero, New IntPtr(1), False, New IntPtr(6), type, format, items, bytesAfter, data)
        XCloseDisplay(display)
        If data = IntPtr.Zero Then Return 0
        Dim pid As Long = If(items = IntPtr.Zero, 0, Marshal.ReadIntPtr(data).ToInt64())
        XFree(data)
        Return pid
    End Function
End Class
