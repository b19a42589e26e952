Imports System.Collections
Imports System.Linq
Imports System.Reflection
Imports DialectDBEngine
Imports DMap

''' <summary>
''' Dialect maps (jobs 3, 5, 7, 10, 11, 20) through the map window, on a copy of the database.
''' </summary>
Public Class DialectMapTests
    Implements IDisposable

    Private ReadOnly frame As New frmMainFrame
    ''' <summary>
    ''' A fresh folder per test, so tests never share a database or .dia files; Dispose deletes it.
    ''' </summary>
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "dmap-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' Only the database file is copied; DBPath names the folder that holds it.
    ''' </summary>
    Public Sub New()
        frame.Show()
        Settle()
        IO.Directory.CreateDirectory(dir)
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "DialectDatabase", "DialectDB.mdb"), IO.Path.Combine(dir, "DialectDB.mdb"))
        frame.mConfig.DBPath = dir
        frame.mConfig.UseRandSymbol = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' MdiChildren returns an array, so closing windows inside the loop does not disturb it; No
        ' skips each save question.
        For Each child As Form In frame.MdiChildren
            Answer(Press(DialogResult.No), Sub() child.Close())
        Next
        frame.mConfig = New MyConfig   ' the stored options, which closing writes back
        Answer(Press(DialogResult.Yes), Sub() frame.Close())
        IO.Directory.Delete(dir, True)
    End Sub

    Private Function NewMap(Optional ByVal word As String = Nothing) As frmMainChild
        Choose(frame, "파일", "새 문서")
        Settle()
        Dim child As frmMainChild = CType(frame.ActiveMdiChild, frmMainChild)
        ' With a word, the new map is built for it at once, as pressing Enter would.
        If word IsNot Nothing Then Enter(child.txtSWord, word)
        Return child
    End Function

    ''' <summary>
    ''' Looks the protected On... method up on the runtime type by name and calls it in place of the
    ''' window system's event.
    ''' </summary>
    Private Shared Sub Raise(ByVal c As Object, ByVal handler As String, ByVal e As EventArgs)
        c.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared Sub Enter(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>
    ''' Draws the map through OutputMap into the device context of a 300 by 300 bitmap; the context
    ''' is released before the Graphics is disposed, since GetHdc locks the Graphics until then.
    ''' </summary>
    Private Shared Function Snapshot(ByVal child As frmMainChild) As Bitmap
        Dim image As New Bitmap(300, 300), g As Graphics = Graphics.FromImage(image), hdc As IntPtr = g.GetHdc()
        child.Map.OutputMap(hdc.ToInt32())
        g.ReleaseHdc(hdc)
        g.Dispose()
        Return image
    End Function

    Private Shared Function Differs(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        ' 90000 is 300 × 300 pixels; index i is pixel (i Mod 300, i \ 300), so i = 301 is (1, 1),
        ' and Any stops at the first difference.
        Return Enumerable.Range(0, 90000).Any(Function(i) a.GetPixel(i Mod 300, i \ 300) <> b.GetPixel(i Mod 300, i \ 300))
    End Function

    Private Shared Function Texts(ByVal items As IEnumerable) As String()
        Return (From s As Object In items Select CStr(s)).ToArray()
    End Function

    Private Shared Function Dialect(ByVal child As frmMainChild, ByVal word As String) As DIALECT_INFO
        ' Single throws unless exactly one entry has that word, so a duplicate would fail here
        ' too.
        Return (From d As DIALECT_INFO In child.MapControl.DialectData.DialectWords Where d.DialectWord = word).Single()
    End Function

    Private Shared Function MenuItem(ByVal child As frmMainChild, ByVal word As String) As MenuItem
        ' Found by its text among the items of the + button's context menu; Single throws on none
        ' or several.
        Return (From m As MenuItem In child.btnAddDialect.ContextMenu.MenuItems Where m.Text = word).Single()
    End Function

    ''' <summary>Selects 춘천 (3201: 강냉이) with the select tool, adds 옥시기 from the + menu.</summary>
    Private Shared Sub Assign(ByVal child As frmMainChild)
        ' The mouse-up is sent at the district's polygon centroid, turned into window pixels by
        ' FromMapPoint.
        Dim rc As MapObjects2.Recordset = child.Map.Layers.Item("A_District").SearchExpression("objectcode = '3201'")
        Dim x, y As Single
        child.Map.FromMapPoint(CType(rc.Fields.Item("shape").Value, MapObjects2.Polygon).Centroid, x, y)
        Raise(child.Map, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(x), CInt(y), 0))
        MenuItem(child, "옥시기").PerformClick()
    End Sub

    <Fact>
    Public Sub EnterOnAStandardWordListsItsDialectsAndDrawsTheirSymbolsOnTheMap()
        Dim child As frmMainChild = NewMap()
        Dim before As Bitmap = Snapshot(child)
        Enter(child.txtSWord, "옥수수")

        Dim rows As ListView.ListViewItemCollection = child.lvDialectInfo.Items
        ' Each row joins the word, column 1's number and column 3's mark, 미디어 for a word with
        ' files and * for one without.
        Assert.Equal({"강냉이 0.45 미디어", "옥시기 0.25 미디어", "옥수깽이 0.2 *", "강낭대죽 0.1 *"},
                     (From r As ListViewItem In rows Select r.Text & " " & r.SubItems(1).Text & " " & r.SubItems(3).Text).ToArray())
        For i As Integer = 0 To 3
            Dim d As DIALECT_INFO = child.MapControl.DialectData.DialectWords(i)
            ' With random symbols on, each word's symbol code lies in this range and its colour is
            ' opaque, alpha 255.
            Assert.InRange(d.SnapSymbol, &H16A0, &H1810)
            Assert.Equal(CStr(ChrW(d.SnapSymbol)), rows(i).SubItems(2).Text)
            Assert.Equal(255, Color.FromArgb(d.SymbolColor).A)
        Next
        ' Differs is true as soon as one pixel changed, here by the drawn symbols.
        Assert.True(Differs(before, Snapshot(child)), "no symbol drawn")
    End Sub

    <Fact>
    Public Sub AnUnknownWordShowsTheEnginesMessageAndKeepsTheWordShown()
        Dim child As frmMainChild = NewMap("옥수수")
        Dim shown As String = Nothing
        Answer(Sub(f)
                   shown = MessageOf(f)
                   f.DialogResult = DialogResult.OK
               End Sub, Sub() Enter(child.txtSWord, "없는말"))

        ' The engine's message is shown with the name of the method that failed.
        Assert.Equal("BuildDialectMapFromDatabase() : 일치하는 방언을 찾을수 없습니다.", shown)
        ' The failed word changes nothing: the word box, the four rows and 강냉이's nine districts
        ' stay.
        Assert.Equal("옥수수", child.txtSWord.Text)
        Assert.Equal(4, child.lvDialectInfo.Items.Count)
        Assert.Equal(9, Dialect(child, "강냉이").DistrictCodes.Count)
    End Sub

    <Fact>
    Public Sub ADialectAddedToTheSelectedDistrictOnceAndDeletedFromItIsRedrawn()
        Dim child As frmMainChild = NewMap("옥수수")
        Dim before As Bitmap = Snapshot(child)
        Assign(child)
        ' A second click for the same district adds nothing: the list and the codes below show 옥시기
        ' and 3201 once.
        MenuItem(child, "옥시기").PerformClick()
        Assert.Equal({"강냉이", "옥시기"}, Texts(child.lstDialectList.Items))
        ' The selected district's code is appended after the word's existing ones.
        Assert.Equal({"3301", "3501", "3801", "3201"}, Texts(Dialect(child, "옥시기").DistrictCodes))
        Dim added As Bitmap = Snapshot(child)
        Assert.True(Differs(before, added), "the added symbol is not drawn")

        child.lstDialectList.SelectedItem = "강냉이"
        ' Delete in the district's list removes the selected dialect from that district, and the
        ' map redraws without its symbol.
        Raise(child.lstDialectList, "OnKeyUp", New KeyEventArgs(Keys.Delete))
        Assert.Equal({"옥시기"}, Texts(child.lstDialectList.Items))
        Assert.DoesNotContain("3201", Texts(Dialect(child, "강냉이").DistrictCodes))
        Assert.True(Differs(added, Snapshot(child)), "the deleted symbol is still drawn")
    End Sub

    <Fact>
    Public Sub FindByDialectListsTheDistrictsThatUseTheWordAndNoneForAnUnusedWord()
        Dim child As frmMainChild = NewMap()
        child.tabInfo.SelectedTab = child.tabPageSearch
        ' Enter in the find box and the find button both search; a word no district uses gives an
        ' empty list, not a message.
        Enter(child.txtFindDialect, "정구지")
        Assert.Equal({"경상남도 진주시", "경상북도 안동시", "충청북도 청주시"}, Texts(child.lstFindResultDistrict.Items))

        child.txtFindDialect.Text = "부초"
        child.btnFindByDialect.PerformClick()
        Assert.Empty(child.lstFindResultDistrict.Items)
    End Sub

    Private Shared Function Symbols(ByVal child As frmMainChild) As String()
        ' Each word's symbol then colour, in word order, as the .dia file writes them between
        ' [SYMBOL] and [/SYMBOL].
        Return (From d As DIALECT_INFO In child.MapControl.DialectData.DialectWords From v In {d.SnapSymbol, d.SymbolColor} Select CStr(v)).ToArray()
    End Function

    Private Function SavedAs(ByVal child As frmMainChild, ByVal name As String) As String
        Dim path As String = IO.Path.Combine(dir, name)
        ' Activated first, so the menu command acts on this window.
        child.Activate()
        Answer(Pick(path), Sub() Choose(frame, "파일", "다른 이름으로 저장"))
        Return path
    End Function

    <Fact>
    Public Sub SaveOnANewMapAsksForANameAndWritesTheDatabaseAndTheDiaFile()
        Dim child As frmMainChild = NewMap("옥수수")
        Assign(child)
        Dialect(child, "강낭대죽").SupInfoPaths.Add("\media\gang.wav")
        Dim path As String = IO.Path.Combine(dir, "new.dia")
        ' A new map has no file name, so Save asks for one as Save As would.
        Answer(Pick(path), Sub() Choose(frame, "파일", "저장"))

        Assert.Equal({path, path}, {child.DocName, child.Text})
        ' Saving also writes the map's changes into the database: 3201 is now among 옥시기's codes
        ' and the file for 강낭대죽 is stored.
        Assert.Equal({"3301", "3501", "3801", "3201"}, child.MapControl.dbEngine.DialectWord2DistricCodes("옥시기"))
        Assert.Equal({"\media\gang.wav"}, child.MapControl.dbEngine.DialectWord2SupInformations("강낭대죽"))
        Dim e As MapObjects2.Rectangle = child.Map.Extent
        ' The .dia layout: the word, the symbols block, the extent as left, top, right and bottom,
        ' and the zoom factor 0.35.
        Assert.Equal({"옥수수", "[SYMBOL]"}.Concat(Symbols(child)).Concat({"[/SYMBOL]", "[RECTANGLE]"}).Concat(From v In {e.Left, e.Top, e.Right, e.Bottom} Select t = v.ToString()) _
                     .Concat({"[/RECTANGLE]", "[ZOOM]", "0.35", "[/ZOOM]"}), IO.File.ReadAllLines(path))
    End Sub

    <Fact>
    Public Sub CancelOnSaveSavesNothingAndSaveAsSavesUnderTheNewNameAutosaveStayingOff()
        ' Autosave is turned off first so the timer cannot save the map while the test runs.
        frame.mConfig.UseAutoSave = False
        frame.tmSave.Enabled = False
        Dim child As frmMainChild = NewMap("옥수수")
        Assign(child)
        ' Pick(Nothing) cancels the name dialog: no file, the title keeps 새지도, and the database is
        ' untouched, so edits reach it only by saving.
        Answer(Pick(Nothing), Sub() Choose(frame, "파일", "저장"))
        Assert.Equal("새지도", child.DocName)
        Assert.Empty(IO.Directory.GetFiles(dir, "*.dia"))
        Assert.DoesNotContain("3201", child.MapControl.dbEngine.DialectWord2DistricCodes("옥시기"))

        Dim path As String = SavedAs(child, "other.dia")
        Assert.True(IO.File.Exists(path) AndAlso child.Text = path)
        Assert.Contains("3201", child.MapControl.dbEngine.DialectWord2DistricCodes("옥시기"))
        ' Save As leaves the stopped autosave timer stopped.
        Assert.False(frame.tmSave.Enabled)
    End Sub

    <Fact>
    Public Sub TheAutosaveTimerSavesEveryMapWindowAndLeavesTheActiveOneActive()
        Dim first As frmMainChild = NewMap("옥수수"), second As frmMainChild = NewMap("가위")
        ' Each map is saved once so it has a file name, then the files are deleted; only autosave
        ' can bring them back.
        Dim paths As String() = {SavedAs(first, "first.dia"), SavedAs(second, "second.dia")}
        first.Activate()
        Array.ForEach(paths, AddressOf IO.File.Delete)

        ' A 100 ms interval, polled up to 50 times, gives the timer time to fire.
        frame.tmSave.Interval = 100
        frame.tmSave.Enabled = True
        For i As Integer = 1 To 50
            If Array.TrueForAll(paths, AddressOf IO.File.Exists) Then Exit For
            Settle()
        Next
        frame.tmSave.Enabled = False
        ' The first line of each file is its map's word, so each window was saved to its own file.
        Assert.Equal({"옥수수", "가위"}, (From p In paths Select IO.File.ReadAllLines(p)(0)).ToArray())
        ' Saving every window must not leave the last one saved active.
        Assert.Same(first, frame.ActiveMdiChild)
    End Sub

    <Fact>
    Public Sub OpenFromTheToolbarRebuildsTheWordAndRestoresSymbolsColoursExtentAndZoom()
        Dim child As frmMainChild = NewMap("옥수수")
        Assign(child)
        ' Zooms to 0.2 about the current centre so the reopened zoom and extent differ from a new
        ' map's 0.35.
        child.MapControl.ZoomMap(0.2, child.Map.Extent.Center)
        Dim path As String = SavedAs(child, "map.dia")
        Dim saved As String() = Symbols(child)
        Dim center As MapObjects2.Point = child.Map.Extent.Center
        Answer(Press(DialogResult.No), Sub() child.Close())

        ' The toolbar's Open button, raised through OnButtonClick with tbOpen, opens the chosen
        ' file in a new map window.
        Answer(Pick(path), Sub() Raise(frame.MainToolBar, "OnButtonClick", New ToolBarButtonClickEventArgs(frame.tbOpen)))
        Dim opened As frmMainChild = CType(frame.ActiveMdiChild, frmMainChild)
        Assert.Equal(path, opened.Text)
        Assert.Equal("옥수수", opened.txtSWord.Text)
        Assert.Equal({"3301", "3501", "3801", "3201"}, Texts(Dialect(opened, "옥시기").DistrictCodes))
        Assert.Equal(saved, Symbols(opened))
        Assert.Equal(0.2, opened.MapControl.ZoomFactor)
        Assert.Equal({center.X, center.Y}, {opened.Map.Extent.Center.X, opened.Map.Extent.Center.Y})

        ' A file cut off in its symbols, and a missing one (as a start argument may name it), show
        ' the read error.
        IO.File.WriteAllLines(path, {"옥수수", "[SYMBOL]", "65"})
        For Each name As String In {path, path & ".missing"}
            Dim message As String = Nothing
            Answer(Sub(box)
                       message = MessageOf(box)
                       box.DialogResult = DialogResult.OK
                   End Sub, Sub() frame.OpenDiaFile(name))
            Assert.Equal("지도파일의 읽기에서 오류가 있습니다.", message)
        Next
    End Sub

    <Fact>
    Public Sub ClosingAMapWindowAsksCancelKeepsItAndNoClosesItWithItsDatabaseConnection()
        Dim child As frmMainChild = NewMap("옥수수")
        Dim asked As String = Nothing
        Answer(Sub(f)
                   asked = MessageOf(f)
                   f.DialogResult = DialogResult.Cancel
               End Sub, Sub() child.Close())
        ' The question names the window's document.
        Assert.Equal("새지도 지도를 저장하시겠습니까?", asked)
        Assert.Equal(New Form() {child}, frame.MdiChildren)

        Answer(Press(DialogResult.No), Sub() child.Close())
        Assert.Empty(frame.MdiChildren)
        Assert.Empty(IO.Directory.GetFiles(dir, "*.dia"))
        ' After closing without saving, the engine no longer writes the map to the database: the
        ' call returns False.
        Assert.False(child.MapControl.dbEngine.UpdateDatabaseByDialectMapBlock(child.MapControl.DialectData))
    End Sub

    <Fact>
    Public Sub YesOnClosingSavesThatWindowThoughAnotherIsActive()
        Dim child As frmMainChild = NewMap("옥수수"), other As frmMainChild = NewMap("가위")
        Dim paths As String() = {SavedAs(child, "map.dia"), SavedAs(other, "other.dia")}
        Array.ForEach(paths, AddressOf IO.File.Delete)
        ' Yes saves the window being closed, not the active one: only map.dia reappears.
        Answer(Press(DialogResult.Yes), Sub() child.Close())
        Assert.Equal(New Form() {other}, frame.MdiChildren)
        Assert.Equal({paths(0)}, IO.Directory.GetFiles(dir, "*.dia"))
    End Sub
End Class
