Imports System.Reflection
Imports DMap
Imports MapObjects2

''' <summary>
''' The map window's jobs: New map, the map tools, the view menu, selecting and finding districts,
''' and the image exports.
''' </summary>
Public Class MapWindowTests
    Implements IDisposable

    Private ReadOnly frame As New frmMainFrame

    Public Sub New()
        frame.Show()
        Settle()
    End Sub

    ''' <summary>
    ''' Each map window is closed answering No to saving, then the main window answering Yes to
    ''' exiting.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each child As Form In frame.MdiChildren
            Answer(Press(DialogResult.No), Sub() child.Close())
        Next
        Answer(Press(DialogResult.Yes), Sub() frame.Close())
    End Sub

    Private Function NewMap() As frmMainChild
        Choose(frame, "파일", "새 문서")
        Settle()
        Return CType(frame.ActiveMdiChild, frmMainChild)
    End Function

    ''' <summary>Hands a mouse event to the map control as the window system would.</summary>
    Private Shared Sub Mouse(ByVal child As frmMainChild, ByVal name As String, ByVal p As Drawing.Point)
        ' Looked up on Control, where the On... methods are protected and overridable; Invoke
        ' still dispatches to the map control's override.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
            child.Map, New Object() {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
    End Sub

    Private Shared Function PixelOf(ByVal child As frmMainChild, ByVal district As String) As Drawing.Point
        ' Finds the district by its full name in the A_District layer and returns its centroid in
        ' window pixels.
        Dim rc As Recordset = CType(child.Map.Layers.Item("A_District"), MapLayer).SearchExpression("name = '" & district & "'")
        Dim x, y As Single
        child.Map.FromMapPoint(CType(rc.Fields.Item("shape").Value, Polygon).Centroid, x, y)
        Return New Drawing.Point(CInt(x), CInt(y))
    End Function

    <Fact>
    Public Sub NewMapShowsTheFourLayersColouredByHeightAndZoomedAboutTheCentre()
        Dim child As frmMainChild = NewMap()
        For Each name As String In New String() {"height", "A_District", "province", "grid"}
            Assert.NotNull(child.Map.Layers.Item(name))
        Next
        ' The renderer is used late-bound through Object, so ValueCount, Value and Symbol are
        ' resolved at run time.
        Dim height As Object = child.Map.Layers.Item("height").Renderer
        For i As Integer = 0 To height.ValueCount - 1
            ' VB's RGB packs red + green × 256 + blue × 65536, so RGB(110, 140, 80) is 5278830,
            ' the colour expected for height value "0".
            If height.Value(i) = "0" Then Assert.Equal(CUInt(RGB(110, 140, 80)), height.Symbol(i).Color)
        Next
        Assert.Equal(0.35, child.MapControl.ZoomFactor)
        Dim full As MapObjects2.Rectangle = child.Map.FullExtent
        Dim view As MapObjects2.Rectangle = child.Map.Extent
        ' The view is centred on the full extent to within one map unit and shows less than half
        ' its width, as the 0.35 zoom gives.
        Assert.InRange(view.Center.X, full.Center.X - 1, full.Center.X + 1)
        Assert.InRange(view.Center.Y, full.Center.Y - 1, full.Center.Y + 1)
        Assert.True(view.Width < full.Width * 0.5)
    End Sub

    <Fact>
    Public Sub ToolsFromMenuAndToolbarAreKeptPerWindowAndResyncedOnActivation()
        Dim first As frmMainChild = NewMap()
        Dim second As frmMainChild = NewMap()
        ' The menu tool goes to the active window, the second: zoom in is ToolStatus 1 and pushes
        ' its toolbar button.
        Choose(frame, "도구", "지도확대")
        Assert.Equal(1, second.MapControl.ToolStatus)
        Assert.True(frame.tbZoomIn.Pushed)
        ' The toolbar handler is called directly by reflection; pan is ToolStatus 3 and moves the
        ' pushed button.
        GetType(frmMainFrame).GetMethod("MainToolBar_ButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
            frame, New Object() {frame.MainToolBar, New ToolBarButtonClickEventArgs(frame.tbPan)})
        Assert.Equal(3, second.MapControl.ToolStatus)
        Assert.True(frame.tbPan.Pushed And Not frame.tbZoomIn.Pushed)

        ' Activating the first window brings back its own tool, select (0), and the toolbar
        ' follows it.
        first.Activate()
        Settle()
        Assert.Equal(0, first.MapControl.ToolStatus)
        Assert.True(frame.tbSelect.Pushed And Not frame.tbPan.Pushed)
    End Sub

    <Fact>
    Public Sub StatusBarShowsTheMousePositionInDegreesMinutesAndSeconds()
        Dim child As frmMainChild = NewMap()
        Mouse(child, "OnMouseMove", New Drawing.Point(40, 50))
        Dim p As MapObjects2.Point = child.Map.ToMapPoint(40, 50)
        Dim x As Integer = CInt(p.X), y As Integer = CInt(p.Y)
        ' Map coordinates are read as whole seconds: x = 460800 gives 460800 \ 3600 = 128 degrees,
        ' 0 minutes, 0 seconds, shown as 동경 128도00분00초.
        Assert.Equal(String.Format("동경 {0:000}도{1:00}분{2:00}초 : 북위 {3:00}도{4:00}분{5:00}초",
                                   x \ 3600, (x Mod 3600) \ 60, x Mod 60, y \ 3600, (y Mod 3600) \ 60, y Mod 60),
                     frame.sbMain.Panels(0).Text)
    End Sub

    <Fact>
    Public Sub ViewMenuHidesAndShowsMountainsAndDistrictNames()
        Dim child As frmMainChild = NewMap()
        Dim view As MenuItem = frame.ShownMenu.MenuItems.Cast(Of MenuItem).First(Function(m) m.Text = "표시")
        ' ProcessCmdKey is called as the frame would for Ctrl+M; it returns True when the shortcut
        ' is handled, and each press toggles the height layer with the first 표시 item's check.
        Dim shortcut As Func(Of Boolean) = Function() CBool(GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(frame, New Object() {New Message(), Keys.Control Or Keys.M}))
        Assert.True(shortcut())
        Assert.False(child.Map.Layers.Item("height").Visible Or view.MenuItems(0).Checked)
        Assert.True(shortcut())
        Assert.True(child.Map.Layers.Item("height").Visible And view.MenuItems(0).Checked)
        ' The district-name item starts checked, and choosing it turns the names off.
        Choose(frame, "표시", "지명표시")
        Assert.False(child.MapControl.ViewDistrictName Or view.MenuItems(1).Checked)
    End Sub

    <Fact>
    Public Sub ClickWithTheSelectToolSelectsTheDistrict()
        Dim child As frmMainChild = NewMap()
        Mouse(child, "OnMouseUp", PixelOf(child, "경기도 수원시"))
        ' The text box shows the district name and its Tag keeps the district code.
        Assert.Equal("경기도 수원시", child.txtDistrict.Text)
        Assert.Equal("3101", child.txtDistrict.Tag)
    End Sub

    <Fact>
    Public Sub FindDistrictByNameListsMatchesInNameOrderOrSaysNoneMatch()
        Dim child As frmMainChild = NewMap()
        child.tabInfo.SelectedTab = child.tabPageSearch
        ' 경상 matches part of a name; the results come in name order.
        child.txtFindDistrict.Text = "경상"
        child.btnFindByDistrict.PerformClick()
        Assert.Equal(New Object() {"경상남도 진주시", "경상북도 안동시"}, child.lstFindResultDistrict.Items.Cast(Of Object).ToArray())

        child.txtFindDistrict.Text = "없는곳"
        Dim said As String = Nothing
        Answer(Sub(f)
                   said = MessageOf(f)
                   f.DialogResult = DialogResult.OK
               End Sub, Sub() child.btnFindByDistrict.PerformClick())
        ' With no match a message says so and the list is left empty.
        Assert.Contains("지역을 찾지 못하였습니다.", said)
        Assert.Empty(child.lstFindResultDistrict.Items)
    End Sub

    <Fact>
    Public Sub DoubleClickOnAResultPansToItWhenOutOfViewAndSelectsIt()
        Dim child As frmMainChild = NewMap()
        child.tabInfo.SelectedTab = child.tabPageSearch
        child.txtFindDistrict.Text = "제주"
        child.btnFindByDistrict.PerformClick()
        ' The first 제주 result is double-clicked; it lies outside the starting view, so the map
        ' pans to it.
        child.lstFindResultDistrict.SelectedIndex = 0
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
            child.lstFindResultDistrict, New Object() {EventArgs.Empty})

        Dim rc As Recordset = CType(child.Map.Layers.Item("A_District"), MapLayer).SearchExpression("name = '제주 제주시'")
        Dim centroid As MapObjects2.Point = CType(rc.Fields.Item("shape").Value, Polygon).Centroid
        ' Panning centres the map on the district's centroid, checked on Y to within one unit, and
        ' the district is selected.
        Assert.InRange(child.Map.Extent.Center.Y, centroid.Y - 1, centroid.Y + 1)
        Assert.Equal("제주 제주시", child.txtDistrict.Text)
        Assert.Equal("3901", child.txtDistrict.Tag)
    End Sub

    <Fact>
    Public Sub SaveMapImageWritesEachFormatAt1000AndWholeMapAt2500KeepingTheView()
        Dim child As frmMainChild = NewMap()
        Dim dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim extensions() As String = {"bmp", "jpg", "tiff", "gif", "emf", "wmf"}
        Dim formats() As Imaging.ImageFormat = {Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Tiff,
                                                Imaging.ImageFormat.Gif, Imaging.ImageFormat.Emf, Imaging.ImageFormat.Wmf}
        ' The format number, from 1, picks the same entry in extensions and formats and goes to
        ' Pick with the path.
        For format As Integer = 1 To 6
            Dim path As String = IO.Path.Combine(dir, "view." & extensions(format - 1))
            Answer(Pick(path, format), Sub() Choose(frame, "파일", "지도이미지 저장"))
            Using saved As Image = Image.FromFile(path)
                Assert.Equal(New Size(1000, 1000), saved.Size)
                Assert.Equal(formats(format - 1), saved.RawFormat)
            End Using
        Next

        Dim view As MapObjects2.Rectangle = child.Map.Extent
        Dim whole As String = IO.Path.Combine(dir, "whole.bmp")
        ' The whole map is written at 2500 by 2500, and the view is left as it was.
        Answer(Pick(whole, 1), Sub() Choose(frame, "파일", "전체 지도이미지 저장"))
        Using saved As New Bitmap(whole)
            Assert.Equal(New Size(2500, 2500), saved.Size)
            Dim colours As New HashSet(Of Color)
            ' 50 samples on the diagonal, every 50 pixels; more than three colours shows a drawn
            ' map, not a blank one.
            For i As Integer = 0 To 2499 Step 50
                colours.Add(saved.GetPixel(i, i))
            Next
            Assert.True(colours.Count > 3)
        End Using
        Assert.Equal(view.Left, child.Map.Extent.Left)
        Assert.Equal(0.35, child.MapControl.ZoomFactor)

        ' A metafile opens in the map image viewer too.
        Answer(Pick(IO.Path.Combine(dir, "view.emf")), Sub() Choose(frame, "파일", "지도이미지 불러오기"))
        Assert.Equal("1000 X 1000", CType(frame.ActiveMdiChild, ImageView).Label7.Text)
    End Sub
End Class
