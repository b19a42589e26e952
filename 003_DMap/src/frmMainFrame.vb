' Acts as the MDI frame of a map editor: it opens and saves .dia map documents in frmMainChild
' windows, exports the active map as a raster or metafile image, and passes the chosen navigation
' tool to each child's MapControl. Menu clicks and toolbar buttons lead to the same handlers,
' because the toolbar handler calls the matching menu handler. EnableTools keeps menus and buttons
' enabled only while a frmMainChild is active, and it copies their states into the menu actually
' shown through ShownMenu and ShowMenuStates. mConfig is loaded on Load, drives the tmSave
' auto-save timer and is written back when the frame closes.
Imports MapObjects2

Public Class frmMainFrame

    ''' <summary>
    ''' Settings shared by the frame: Load and mnuOption_Click use it to configure tmSave,
    ''' mnuSave_Click uses it to restore the timer after its dialog, and Closing writes it back.
    ''' </summary>
    Public mConfig As MyConfig

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

  Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
    ' The wait cursor stays on until the child window is shown and the tool states are refreshed.
    Cursor.Current = Cursors.WaitCursor
    Dim fChild As New frmMainChild
    fChild.MdiParent = Me
    fChild.Show()
    ' Called after Show so that ActiveMdiChild is the new child when EnableTools tests its type.
    EnableTools()
    Cursor.Current = Cursors.Default
  End Sub

  Private Sub frmMainFrame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    mConfig = New MyConfig
    mConfig.LoadConfig()
    ' Interval is in milliseconds, as for any Windows Forms timer.
    If mConfig.UseAutoSave Then
      tmSave.Interval = mConfig.AutoSaveInterval
      tmSave.Enabled = True
    Else
      tmSave.Enabled = False

    End If

    Dim CommandLineArgs As String() = System.Environment.GetCommandLineArgs()
    ' Element 0 is the executable path, so only the first real argument is considered, and it
    ' opens only if it ends in the lower-case .dia suffix.
    If CommandLineArgs.Length > 1 Then
      Dim s As String
      s = CommandLineArgs.GetValue(1).ToString()
      If s.EndsWith(".dia") Then
        OpenDiaFile(s)
      End If
    End If

    EnableTools()
  End Sub

  Private Sub MainToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles MainToolBar.ButtonClick
    Dim btnstr As String = e.Button.Text
    ' Buttons are matched by their caption text, so two buttons with the same text would both run
    ' the first matching branch.
    If btnstr = tbNew.Text Then
      mnuNew_Click(Me, New EventArgs)
    ElseIf btnstr = tbOpen.Text Then
      mnuOpen_Click(Me, New EventArgs)
    ElseIf btnstr = tbSave.Text Then
      mnuSave_Click(Me, New EventArgs)
    ElseIf btnstr = tbSaveImage.Text Then
      mnuSaveImage_Click(Me, New EventArgs)
    ElseIf btnstr = tbSelect.Text Then
      mnuSelectTool_Click(Me, New EventArgs)
    ElseIf btnstr = tbZoomIn.Text Then
      mnuZoomIn_Click(Me, New EventArgs)
    ElseIf btnstr = tbZoomOut.Text Then
      mnuZoomOut_Click(Me, New EventArgs)
    ElseIf btnstr = tbPan.Text Then
      mnuPan_Click(Me, New EventArgs)
    ElseIf btnstr = tbZoomRect.Text Then
      mnuZoomRect_Click(Me, New EventArgs)
    ElseIf btnstr = tbRunTrans.Text Then
      mnuRunSoundProcess_Click(Me, New EventArgs)

    End If

  End Sub

  Private Sub mnuSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveImage.Click
    Dim SaveControlDialog As New SaveFileDialog
    SaveControlDialog.Filter = "bmp files (*.bmp)|*.bmp|" & _
                "jpeg files (*.jpg)|*.jpg|" & _
                "tiff files (*.tiff)|*.tiff|" & _
                "gif files (*.gif)|*.gif|" & _
                 "EMF files (*.emf)|*.emf|" & _
                "WMF files (*.wmf)|*.wmf"

    SaveControlDialog.AddExtension = True
    If SaveControlDialog.ShowDialog() = DialogResult.OK Then


      ' This check runs after the dialog, so with no active child the chosen file name is simply
      ' not written.
      If ActiveMdiChild Is Nothing Then Exit Sub

      If ActiveMdiChild.GetType().Name = "frmMainChild" Then
        Dim mainChild As frmMainChild
        mainChild = ActiveMdiChild

        Dim mapImage As Image
        ' The export is always 1000 by 1000 pixels, whatever the size of the map window.
        mapImage = New Bitmap(1000, 1000, Imaging.PixelFormat.Format32bppRgb)
        Dim g As Graphics = Graphics.FromImage(mapImage)
        Dim hDC As System.IntPtr
        hDC = g.GetHdc()
        ' OutputMap draws the current map view onto the bitmap through its GDI device context.
        mainChild.MapControl.axMap.OutputMap(hDC.ToInt32)
        ' The device context must be released before the bitmap is saved, because GDI+ keeps the
        ' image locked while its DC is out.
        g.ReleaseHdc(hDC)


        ' FilterIndex counts from 1 in the order of the filter string above, so 5 and 6 are the
        ' EMF and WMF entries, which go through SaveMetafile.
        Select Case SaveControlDialog.FilterIndex
          Case 1
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
          Case 2
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
          Case 3
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Tiff)
          Case 4
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Gif)
          Case 5
            SaveMetafile(mapImage, SaveControlDialog.FileName, False)
          Case 6
            SaveMetafile(mapImage, SaveControlDialog.FileName, True)
        End Select
        mapImage.Dispose()
        g.Dispose()

      End If
    End If
    SaveControlDialog.Dispose()

  End Sub

  ''' <summary>
  ''' GDI+ has no EMF or WMF encoder, so the image is written as a metafile whose one drawing record
  ''' stretches the image's device-independent bitmap (its BMP encoding less the 14-byte file
  ''' header) over a frame of the image's size in pixels at 96 per inch.
  ''' </summary>
  Private Shared Sub SaveMetafile(ByVal image As Image, ByVal fileName As String, ByVal wmf As Boolean)
    Dim bmp() As Byte
    Using encoded As New IO.MemoryStream
      image.Save(encoded, System.Drawing.Imaging.ImageFormat.Bmp)
      bmp = encoded.ToArray()
    End Using
    ' The BMP file header is 14 bytes, so what remains is the DIB: info header, any colour table,
    ' then the pixels.
    Dim dibSize As Integer = bmp.Length - 14
    ' Bytes 10 to 13 of a BMP file hold the offset of the pixel data, so this value less 14 is the
    ' size of the info header and colour table. For a 40-byte header with no colour table the
    ' offset is 54 and bmiSize is 40.
    Dim bmiSize As Integer = BitConverter.ToInt32(bmp, 10) - 14
    Dim w As Integer = image.Width, h As Integer = image.Height
    Dim f As New IO.BinaryWriter(IO.File.Create(fileName))
    If wmf Then
      ' Placeable header, then its checksum: the XOR of its ten words.
      Dim sum As UShort = 0
      For Each word As UShort In New UShort() {&HCDD7US, &H9AC6US, 0, 0, 0, CUShort(w), CUShort(h), 96, 0, 0}
        f.Write(word)
        sum = sum Xor word
      Next
      f.Write(sum)
      ' Sizes in words: the header, window origin and extent, STRETCHDIB and end of file.
      Dim stretchWords As Integer = 14 + dibSize \ 2
      ' The nine-word header gives the header size, version, total file size in words as an
      ' Integer, number of objects, largest record as an Integer, and an unused word.
      f.Write(CShort(1)) : f.Write(CShort(9)) : f.Write(CShort(&H300))
      f.Write(9 + 5 + 5 + stretchWords + 3) : f.Write(CShort(0)) : f.Write(stretchWords) : f.Write(CShort(0))
      f.Write(5) : f.Write(CShort(&H20B)) : f.Write(CShort(0)) : f.Write(CShort(0))
      f.Write(5) : f.Write(CShort(&H20C)) : f.Write(CShort(h)) : f.Write(CShort(w))
      ' SRCCOPY of the whole bitmap, its colours given as RGB values, onto the whole frame.
      f.Write(stretchWords) : f.Write(CShort(&HF43)) : f.Write(&HCC0020)
      ' Source height, width, y and x, then destination height, width, y and x, which map the
      ' whole bitmap onto the window set by the records above.
      For Each value As Short In New Short() {0, CShort(h), CShort(w), 0, 0, CShort(h), CShort(w), 0, 0}
        f.Write(value)
      Next
      f.Write(bmp, 14, dibSize)
      ' The three-word closing record has a function of zero.
      f.Write(3) : f.Write(CShort(0))
    Else
      ' EMR_HEADER (bounds in pixels, frame in hundredths of a millimetre, signature " EMF", three
      ' records, one handle), EMR_STRETCHDIBITS with the bitmap at offset 80, and EMR_EOF.
      Dim stretchSize As Integer = 80 + dibSize
      ' The frame comes from pixels at 96 per inch: for a 1000-pixel width, 999 * 2540 \ 96 =
      ' 26431 hundredths of a millimetre. The device size of 960 by 960 pixels over 254 by 254
      ' millimetres also gives 96 per inch.
      For Each value As Integer In New Integer() {1, 88, 0, 0, w - 1, h - 1, 0, 0, (w - 1) * 2540 \ 96, (h - 1) * 2540 \ 96, _
          &H464D4520, &H10000, 88 + stretchSize + 20, 3, 1, 0, 0, 0, 960, 960, 254, 254, _
          81, stretchSize, 0, 0, w - 1, h - 1, 0, 0, 0, 0, w, h, 80, bmiSize, 80 + bmiSize, dibSize - bmiSize, 0, &HCC0020, w, h}
        f.Write(value)
      Next
      f.Write(bmp, 14, dibSize)
      ' EMR_EOF has no palette entries, a palette offset of 16 and a size of 20 bytes, repeated in
      ' its last field.
      For Each value As Integer In New Integer() {14, 20, 0, 16, 20}
        f.Write(value)
      Next
    End If
    ' An exception before this point leaves the file stream open and the file partly written.
    f.Close()
  End Sub

  Public Sub OpenDiaFile(ByVal fn As String)
    Cursor.Current = Cursors.WaitCursor
    Dim fChild As New frmMainChild
    fChild.MdiParent = Me
    ' DocName is set before ReadFile, and the title and ShowInfo come after it, so they reflect
    ' the loaded document.
    fChild.DocName = fn
    fChild.Show()
    fChild.ReadFile(fn)
    fChild.Text = fn
    fChild.ShowInfo()
    Cursor.Current = Cursors.Default

  End Sub
  Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
    Dim OpenDiaDialog As New OpenFileDialog
    OpenDiaDialog.Filter = "map files (*.dia)|*.dia"
    If OpenDiaDialog.ShowDialog() = DialogResult.OK Then
      ' Cancelling the dialog opens nothing, but EnableTools below still runs.
      OpenDiaFile(OpenDiaDialog.FileName)
    End If
    OpenDiaDialog.Dispose()
    EnableTools()
  End Sub

  Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
    Dim SaveDialog As New SaveFileDialog

    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild
      Dim StrFileName As String
      mainChild = ActiveMdiChild
      ' When DocName still equals this literal, the child has no file yet, so the user is asked
      ' for a name, starting from newmap1.dia.
      If mainChild.DocName = "새지도" Then
        ' The timer is stopped while the modal dialog is open, because a Windows Forms timer still
        ' ticks during a modal loop, and tmSave_Tick would otherwise call this method again.
        tmSave.Enabled = False
        SaveDialog.Filter = "map files (*.dia)|*.dia"
        SaveDialog.AddExtension = True
        SaveDialog.FileName = "newmap1.dia"
        Dim result As DialogResult
        result = SaveDialog.ShowDialog()
        ' The timer is restarted only if auto-save is still on in the settings.
        tmSave.Enabled = mConfig.UseAutoSave
        If result = DialogResult.OK Then
          StrFileName = SaveDialog.FileName
        End If
        If result = DialogResult.Cancel Then
          SaveDialog.Dispose()
          Exit Sub
        End If
      Else
        StrFileName = mainChild.DocName
      End If
      ' DocName and the title change only when SaveFile returns True, so a failed save keeps the
      ' old name and asks again next time.
      If mainChild.SaveFile(StrFileName) Then
        mainChild.DocName = StrFileName
        mainChild.Text = StrFileName
      End If
    End If
    SaveDialog.Dispose()


  End Sub

  Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
    Dim SaveDialog As New SaveFileDialog
    ' The timer is paused for the whole Save As, dialog included, and restored from mConfig
    ' afterwards.
    tmSave.Enabled = False
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild
      Dim StrFileName As String
      mainChild = ActiveMdiChild
      SaveDialog.Filter = "map files (*.dia)|*.dia"
      SaveDialog.AddExtension = True
      If SaveDialog.ShowDialog() = DialogResult.OK Then
        StrFileName = SaveDialog.FileName
        If mainChild.SaveFile(StrFileName) Then
          mainChild.DocName = StrFileName
          mainChild.Text = StrFileName
        End If
      End If
      tmSave.Enabled = mConfig.UseAutoSave
    End If
    SaveDialog.Dispose()
  End Sub

  Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
    Me.Close()
  End Sub

  Private Sub mnuSelectTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectTool.Click
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild

      mainChild = ActiveMdiChild
      ' Exactly one of the five tool buttons is shown pushed; the other tool handlers below follow
      ' the same pattern for their own tool.
      tbSelect.Pushed = True
      tbZoomIn.Pushed = False
      tbZoomOut.Pushed = False
      tbPan.Pushed = False
      tbZoomRect.Pushed = False
      ' The tool is stored on the active child's MapControl, so each map window keeps its own
      ' tool.
      mainChild.MapControl.ToolStatus = MapControl.ToolTypeConstants.toolSelect
    End If

  End Sub

  Private Sub mnuZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomIn.Click
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild

      mainChild = ActiveMdiChild
      tbSelect.Pushed = False
      tbZoomIn.Pushed = True
      tbZoomOut.Pushed = False
      tbPan.Pushed = False
      tbZoomRect.Pushed = False
      mainChild.MapControl.ToolStatus = MapControl.ToolTypeConstants.toolZoomIn
    End If
  End Sub

  Private Sub mnuZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOut.Click
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild

      mainChild = ActiveMdiChild
      tbSelect.Pushed = False
      tbZoomOut.Pushed = True
      tbZoomIn.Pushed = False
      tbPan.Pushed = False
      tbZoomRect.Pushed = False
      mainChild.MapControl.ToolStatus = MapControl.ToolTypeConstants.toolZoomOut
    End If
  End Sub

  Private Sub mnuPan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPan.Click
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild

      mainChild = ActiveMdiChild
      tbSelect.Pushed = False
      tbPan.Pushed = True
      tbZoomOut.Pushed = False
      tbZoomIn.Pushed = False
      tbZoomRect.Pushed = False
      mainChild.MapControl.ToolStatus = MapControl.ToolTypeConstants.toolPan
    End If
  End Sub

  Private Sub mnuZoomRect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomRect.Click
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild

      mainChild = ActiveMdiChild
      tbSelect.Pushed = False
      tbZoomOut.Pushed = False
      tbZoomIn.Pushed = False
      tbPan.Pushed = False
      tbZoomRect.Pushed = True
      mainChild.MapControl.ToolStatus = MapControl.ToolTypeConstants.toolZoomRect
    End If
  End Sub

  Private Sub mnuTools_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTools.Popup
    EnableTools()
  End Sub

  ''' <summary>
  ''' Each map window keeps its own tool, so on activation the buttons are set to match the newly
  ''' active child. The If Not guards skip rewriting when the right button is already pushed.
  ''' </summary>
  Private Sub frmMainFrame_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild
      mainChild = ActiveMdiChild
      Select Case mainChild.MapControl.ToolStatus
        Case MapControl.ToolTypeConstants.toolSelect
          If Not tbSelect.Pushed Then
            tbSelect.Pushed = True
            tbZoomIn.Pushed = False
            tbZoomOut.Pushed = False
            tbPan.Pushed = False
            tbZoomRect.Pushed = False
          End If
        Case MapControl.ToolTypeConstants.toolZoomIn
          If Not tbZoomIn.Pushed Then
            tbSelect.Pushed = False
            tbZoomIn.Pushed = True
            tbZoomOut.Pushed = False
            tbPan.Pushed = False
            tbZoomRect.Pushed = False
          End If
        Case MapControl.ToolTypeConstants.toolZoomOut
          If Not tbZoomOut.Pushed Then
            tbSelect.Pushed = False
            tbZoomOut.Pushed = True
            tbZoomIn.Pushed = False
            tbPan.Pushed = False
            tbZoomRect.Pushed = False
          End If
        Case MapControl.ToolTypeConstants.toolPan
          If Not tbPan.Pushed Then
            tbSelect.Pushed = False
            tbPan.Pushed = True
            tbZoomOut.Pushed = False
            tbZoomIn.Pushed = False
            tbZoomRect.Pushed = False
          End If
        Case MapControl.ToolTypeConstants.toolZoomRect
          If Not tbZoomRect.Pushed Then
            tbSelect.Pushed = False
            tbPan.Pushed = False
            tbZoomOut.Pushed = False
            tbZoomIn.Pushed = False
            tbZoomRect.Pushed = True
          End If
      End Select
    End If
    ' Runs even when no child is active, so tools are disabled once the last window closes.
    EnableTools()
  End Sub

  Public Sub EnableTools()
    ' Tools are enabled only when the active child is a frmMainChild; an ImageView window or no
    ' window at all falls through to the disabling branch below.
    If Me.MdiChildren.GetLength(0) <> 0 Then
      If ActiveMdiChild.GetType().Name = "frmMainChild" Then
        mnuPan.Enabled = True
        mnuZoomIn.Enabled = True
        mnuZoomOut.Enabled = True
        mnuZoomRect.Enabled = True
        mnuSelectTool.Enabled = True
        mnuSave.Enabled = True
        mnuSaveAs.Enabled = True
        mnuSaveImage.Enabled = True
        mnuAllMapSave.Enabled = True
        mnuViewMount.Enabled = True
        mnuSymColor.Enabled = True
        tbPan.Enabled = True
        tbSelect.Enabled = True
        tbZoomIn.Enabled = True
        tbZoomOut.Enabled = True
        tbZoomRect.Enabled = True
        tbSave.Enabled = True
        tbSaveImage.Enabled = True
        ' Menu states are copied to the shown menu in both branches, since under Mono a maximized
        ' child shows its own copy of the menu.
        ShowMenuStates(MainMenu.MenuItems, ShownMenu.MenuItems)
        Exit Sub
      End If
    End If
    mnuPan.Enabled = False
    mnuZoomIn.Enabled = False
    mnuZoomOut.Enabled = False
    mnuZoomRect.Enabled = False
    mnuSelectTool.Enabled = False
    mnuSave.Enabled = False
    mnuSaveAs.Enabled = False
    mnuSaveImage.Enabled = False
    mnuAllMapSave.Enabled = False
    mnuViewMount.Enabled = False
    mnuSymColor.Enabled = False

    tbPan.Enabled = False
    tbSelect.Enabled = False
    tbZoomIn.Enabled = False
    tbZoomOut.Enabled = False
    tbZoomRect.Enabled = False
    tbSave.Enabled = False
    tbSaveImage.Enabled = False
    ShowMenuStates(MainMenu.MenuItems, ShownMenu.MenuItems)

  End Sub

  ''' <summary>
  ''' The menu the frame shows: under Mono a maximized child shows a copy of MainMenu, made when it
  ''' was activated, with the Enabled and Checked states of that moment.
  ''' </summary>
  Friend ReadOnly Property ShownMenu() As Menu
    Get
      Return GetType(Form).GetProperty("ActiveMenu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Me, Nothing)
    End Get
  End Property

  ''' <summary>
  ''' Carries the Enabled and Checked states of MainMenu's items to the items of the same text in
  ''' the menu shown, so that they can be chosen and their shortcuts run.
  ''' </summary>
  Private Sub ShowMenuStates(ByVal items As Menu.MenuItemCollection, ByVal shownItems As Menu.MenuItemCollection)
    For Each shown As MenuItem In shownItems
      For Each item As MenuItem In items
        ' When the shown menu is MainMenu itself, each item is compared with itself and skipped.
        ' Items are paired by text, so the states of the last MainMenu item with a given text win,
        ' and submenus are paired recursively in the same way.
        If item IsNot shown And item.Text = shown.Text Then
          shown.Enabled = item.Enabled
          shown.Checked = item.Checked
          ShowMenuStates(item.MenuItems, shown.MenuItems)
        End If
      Next
    Next
  End Sub

  Private Sub mnuFile_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.Popup
    EnableTools()
  End Sub

  Private Sub mnuViewMount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewMount.Click
    ' The check mark is toggled first; ViewMount then runs on the active child.
    mnuViewMount.Checked = Not mnuViewMount.Checked
    ' The new check state must reach the shown copy of the menu, or that copy would keep showing
    ' the old state.
    ShowMenuStates(MainMenu.MenuItems, ShownMenu.MenuItems)
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild

      mainChild = ActiveMdiChild
      mainChild.ViewMount()
    End If
  End Sub

  Private Sub mnuAllMapSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllMapSave.Click
    Dim SaveControlDialog As New SaveFileDialog
    SaveControlDialog.Filter = "bmp files (*.bmp)|*.bmp|" & _
                "jpeg files (*.jpg)|*.jpg|" & _
                "tiff files (*.tiff)|*.tiff|" & _
                "gif files (*.gif)|*.gif|" & _
                 "EMF files (*.emf)|*.emf|" & _
                "WMF files (*.wmf)|*.wmf"

    SaveControlDialog.AddExtension = True
    If SaveControlDialog.ShowDialog() = DialogResult.OK Then
      If ActiveMdiChild Is Nothing = False And _
         ActiveMdiChild.GetType().Name = "frmMainChild" Then

        Dim mainChild As frmMainChild
        mainChild = ActiveMdiChild
        Dim districtExtent As MapObjects2.Rectangle
        ' The image covers the whole extent of the layer named A_District, not the current view.
        districtExtent = mainChild.Map.Layers.Item("A_District").Extent


        Dim viewExtent As MapObjects2.Rectangle
        viewExtent = mainChild.Map.Extent


        ' The zoom factor and view extent are kept here and put back after rendering, so the
        ' user's view is unchanged after the export.
        Dim zoomFactor As Double = mainChild.MapControl.ZoomFactor
        mainChild.MapControl.ZoomFactor = 0.1

        mainChild.Map.Extent = districtExtent

        Dim mapImage As Image
        ' The whole-map export is rendered at a fixed 2500 by 2500 pixels.
        mapImage = New Bitmap(2500, 2500, Imaging.PixelFormat.Format32bppRgb)
        Dim g As Graphics = Graphics.FromImage(mapImage)
        Dim hDC As System.IntPtr
        hDC = g.GetHdc()
        mainChild.MapControl.axMap.OutputMap(hDC.ToInt32)
        g.ReleaseHdc(hDC)
        ' The view is restored right after rendering and before the file is written, so the window
        ' goes back to the user's zoom.
        mainChild.Map.Extent = viewExtent ' 현재 줌 리턴하게 수정
        mainChild.MapControl.ZoomFactor = zoomFactor
        Select Case SaveControlDialog.FilterIndex
          Case 1
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
          Case 2
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
          Case 3
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Tiff)
          Case 4
            mapImage.Save(SaveControlDialog.FileName, System.Drawing.Imaging.ImageFormat.Gif)
          Case 5
            SaveMetafile(mapImage, SaveControlDialog.FileName, False)
          Case 6
            SaveMetafile(mapImage, SaveControlDialog.FileName, True)
        End Select
        mapImage.Dispose()
        g.Dispose()
      End If
    End If
    SaveControlDialog.Dispose()
  End Sub

  Private Sub tmSave_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmSave.Tick
    ' Any error in a single save is skipped, so one failing window does not stop the other windows
    ' from being saved.
    On Error Resume Next

    Dim mainChild As frmMainChild
    Dim mainChildform As Form
    Dim activeChild As Form = ActiveMdiChild

    ' mnuSave_Click saves ActiveMdiChild, so each map window is activated in turn, and the one
    ' the user had active is activated again afterwards.
    For Each mainChildform In Me.MdiChildren
      mainChild = mainChildform
      If mainChild Is Nothing = False And _
         mainChild.GetType().Name = "frmMainChild" Then
        mainChild.Activate()
        ' tmSave is passed as sender. For a child that has no file yet, this opens the Save dialog
        ' from the timer.
        mnuSave_Click(tmSave, e)
      End If
    Next
    ' The window that was active before the loop is activated again.
    activeChild.Activate()
  End Sub

  Private Sub mnuRunSoundProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRunSoundProcess.Click
    Dim transMakerProcesses() As Process
    transMakerProcesses = Process.GetProcessesByName("TransMaker")
    ' UBound of an empty array is -1, so the program is started only when no process named
    ' TransMaker is running; otherwise the first one found is brought to the front.
    If UBound(transMakerProcesses) < 0 Then
      ' The program is expected in a Programs folder under this application's startup directory.
      Shell(Application.StartupPath + "\Programs\TransMaker.exe", AppWinStyle.MaximizedFocus)
    Else
      AppActivate(transMakerProcesses(0).Id)
    End If

  End Sub

  Private Sub mnuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOption.Click
    Dim frmOption As New frmOption
    ' The dialog is given the frame's settings object, then ViewConfig fills the dialog from it.
    frmOption.config = Me.mConfig
    frmOption.ViewConfig()
    If frmOption.ShowDialog() = DialogResult.OK Then
      frmOption.SaveConfig()
      ' After OK the timer is set again from the settings, so a new interval or on/off choice
      ' takes effect at once.
      If mConfig.UseAutoSave Then
        tmSave.Interval = mConfig.AutoSaveInterval
        tmSave.Enabled = True
      Else
        tmSave.Enabled = False

      End If
    End If
    frmOption.Dispose()

  End Sub

  Private Sub frmMainFrame_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    ' Choosing No cancels the close; choosing Yes writes the settings before the frame closes.
    Dim res As DialogResult = MessageBox.Show("프로그램을 끝내시겠습니까?", "알림", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    If res = DialogResult.No Then
      e.Cancel = True
    Else
      mConfig.SaveConfig()
    End If

  End Sub

  Private Sub mnuSymColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSymColor.Click
    ' Toggles the check mark, copies it to the shown menu as in mnuViewMount_Click, then calls
    ' ViewCaption on the active map window.
    mnuSymColor.Checked = Not mnuSymColor.Checked
    ShowMenuStates(MainMenu.MenuItems, ShownMenu.MenuItems)
    If ActiveMdiChild Is Nothing Then Exit Sub
    If ActiveMdiChild.GetType().Name = "frmMainChild" Then
      Dim mainChild As frmMainChild

      mainChild = ActiveMdiChild
      mainChild.ViewCaption()
    End If
  End Sub

  Private Sub mnuOpenImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenImage.Click
    Dim fImage As New ImageView
    Dim fg As Image
    Dim ofg As New OpenFileDialog
    ' The viewer window is shown before the file dialog and disposed only if the dialog is
    ' cancelled.
    fImage.MdiParent = Me
    fImage.Show()
    ofg.Filter = "JPG image (*.jpg)|*.jpg|" & _
               "BMP image (*.bmp)|*.bmp|" & _
               "EMF image (*.emf)|*.emf|" & _
               "GIF image (*.gif)|*.gif|" & _
               "All files (*.*)|*.*"
    If ofg.ShowDialog = DialogResult.OK Then
      If ofg.FileName <> "" Then
        ' FromFile keeps the image file open for as long as the image is in use.
        fg = Bitmap.FromFile(ofg.FileName)
        fImage.Text = "지도 이미지 - " & ofg.FileName
        ' The label shows the image size in pixels as width X height.
        fImage.Label7.Text = fg.Width & " X " & fg.Height
        fImage.Viewer.Image = fg
      End If
    Else
      fImage.Dispose()
    End If
    ofg.Dispose()
    ' An ImageView is now active, so EnableTools disables the map tools.
    EnableTools()
  End Sub
End Class
