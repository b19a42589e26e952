Imports DMap

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window's own jobs: options, map image viewer, exit.
''' </summary>
Public Class MainFrameTests

    ''' <summary>
    ''' A fresh main window per test, shown and settled; each test closes it itself, answering Yes.
    ''' </summary>
    Private Function StartFrame() As frmMainFrame
        Dim frame As New frmMainFrame
        frame.Show()
        Settle()
        Return frame
    End Function

    <Fact>
    Public Sub OptionsShowMinutesAndOkStoresMillisecondsAndRestartsAutosave()
        Dim frame As frmMainFrame = StartFrame()
        frame.mConfig.UseAutoSave = True
        ' The interval is kept in milliseconds and shown in minutes: 5 × 60 × 1000 = 300000 shows
        ' as 5, and 10 entered becomes 600000.
        frame.mConfig.AutoSaveInterval = 5 * 60 * 1000
        Dim shown As Decimal
        Answer(Sub(f)
                   Dim opt As frmOption = CType(f, frmOption)
                   shown = opt.udSaveInterval.Value
                   opt.udSaveInterval.Value = 10
                   opt.btnOK.PerformClick()
               End Sub, Sub() Choose(frame, "도구", "옵션"))

        Assert.Equal(5D, shown)
        Assert.Equal(10 * 60 * 1000, frame.mConfig.AutoSaveInterval)
        Assert.Equal(10 * 60 * 1000, frame.tmSave.Interval)
        ' OK also restarts the autosave timer with the new interval.
        Assert.True(frame.tmSave.Enabled)
        Answer(Press(DialogResult.Yes), Sub() frame.Close())
    End Sub

    <Fact>
    Public Sub OpenMapImageShowsPictureAndSizeAndCancelLeavesNoViewer()
        Dim frame As frmMainFrame = StartFrame()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "dmap-view.png")
        ' A 64 by 48 picture to open; the viewer's label shows its size as width X height.
        Using picture As New Bitmap(64, 48)
            picture.Save(path, Imaging.ImageFormat.Png)
        End Using

        Answer(Pick(path), Sub() Choose(frame, "파일", "지도이미지 불러오기"))
        Dim viewer As ImageView = CType(frame.MdiChildren(0), ImageView)
        Assert.Equal("64 X 48", viewer.Label7.Text)
        Assert.Equal(New Size(64, 48), viewer.Viewer.Image.Size)

        ' Cancelling the second open adds no second viewer.
        Answer(Pick(Nothing), Sub() Choose(frame, "파일", "지도이미지 불러오기"))
        Settle()
        Assert.Equal(1, frame.MdiChildren.Length)
        Answer(Press(DialogResult.Yes), Sub() frame.Close())
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveEachMapWindowThenOnceToExitNoOrCancelKeepsTheProgramYesClosesItAndKeepsTheOptions()
        Dim frame As frmMainFrame = StartFrame()
        frame.mConfig.AutoSaveInterval = 7 * 60 * 1000
        ' With no map window open, No to the exit question keeps the program.
        Answer(Press(DialogResult.No), Sub() Choose(frame, "파일", "끝내기"))
        Assert.True(frame.Visible And Not frame.IsDisposed)

        Choose(frame, "파일", "새 문서")
        Settle()
        Dim child As Form = frame.ActiveMdiChild
        Dim asked As String = Nothing
        ' With a map window open, its save question comes first; Cancel there stops the exit
        ' before any exit question.
        Answer(Sub(f)
                   asked = MessageOf(f)
                   f.DialogResult = DialogResult.Cancel
               End Sub, Sub() Choose(frame, "파일", "끝내기"))
        Assert.Equal("새지도 지도를 저장하시겠습니까?", asked)
        Assert.Equal(New Form() {child}, frame.MdiChildren)
        Assert.False(frame.IsDisposed)

        ' No to saving the map, then Yes to the exit question.
        Answer(Press(DialogResult.No), Sub() Choose(frame, "파일", "끝내기"))
        Assert.True(frame.IsDisposed)
        ' The disposed child must also be unmapped by X, not left drawn.
        Assert.False(Shown(child), "the closed map window is left on the screen")
        ' A new MyConfig reads the stored options, so the 7 minutes set before exit were written
        ' back.
        Assert.Equal(7 * 60 * 1000, New MyConfig().AutoSaveInterval)
    End Sub

    ''' <summary>Whether X shows the window of a control on the screen (its map state IsViewable).</summary>
    Private Shared Function Shown(ByVal c As Control) As Boolean
        ' A display is opened for each call, and the control's Handle is passed as its X window.
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero), attributes As XWindowAttributes
        XGetWindowAttributes(display, c.Handle, attributes)
        XCloseDisplay(display)
        Return attributes.mapState = 2
    End Function
End Class
