' Shows one dialect map in an MDI child window. On load it opens the database connection and adds
' the shape layers from the mapdata folder to the map control. It then lists the dialect words of
' the current standard word, lets the user attach them to or detach them from the selected
' district, and searches districts by name or by dialect. All of this reads and changes the shared
' MapControl.DialectData, and txtDistrict.Tag carries the selected district's code between the
' handlers. SaveFile and ReadFile store the symbols, extent and zoom in a tagged text file, and
' the database connection is closed only after the closing prompt has had the chance to save.
Imports MapObjects2
Imports DialectDBEngine
Imports WMPLib
Imports AxWMPLib
Imports System.Math
Imports System.ComponentModel

Public Class frmMainChild

    ''' <summary>
    ''' Set to 0.2 on load; the zoom applied to the map is kept in MapControl.ZoomFactor instead.
    ''' </summary>
    Public gZoomFactor As Single

    ' Win API
    Declare Auto Function GetDC Lib "user32.dll" (ByVal hWnd As IntPtr) As Int32

    ''' <summary>
    ''' Assigned only in the Resize handler, so ViewMount, ShapeDataOpen and the other users of
    ''' Me.Map rely on a Resize having run first.
    ''' </summary>
    Public Map As AxMapObjects2.AxMap
    ''' <summary>
    ''' Window title and the name shown in the save prompt; left empty, it gets a default title on
    ''' load.
    ''' </summary>
    Public DocName As String
    ''' <summary>
    ''' Points at MapControl.DialectData while a dialect is added to or removed from a district.
    ''' </summary>
    Public MapData As DIALECT_MAP_BLOCK
    Private Const gSwitchZoomFactor = 0.4     ' 이 배률 이상일 때 검색탭으로 전환.

    Private Const m_fontLastNum = &H1810
    Private Const m_fontFirstNum = &H16A0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Keeps each panel's scroll bars in step with the space the tab page leaves. Maximum is
    ''' LargeChange plus the overflow, because a WinForms bar only reaches Maximum - LargeChange +
    ''' 1. For example, a 600 px Panel1 in a 400 px page with a 17 px horizontal bar gives 50 + 600
    ''' - 400 + 17 = 267, and the value can then reach 218, which uncovers the 217 hidden pixels.
    ''' </summary>
    Private Sub frmMainChild_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        Map = MapControl.axMap
        ' Re-applies the current scroll offset first, so a panel that was already scrolled stays
        ' in place after a resize.
        Panel1.Top = -VScrollBar1.Value
        Panel1.Left = -HScrollBar1.Value
        If Panel1.Height > tabPageInfo.Height - HScrollBar1.Height Then
            VScrollBar1.Visible = True
            VScrollBar1.Maximum = VScrollBar1.LargeChange + Panel1.Height - tabPageInfo.Height + HScrollBar1.Height
        Else
            VScrollBar1.Visible = False
            VScrollBar1.Maximum = 0
        End If
        If Panel1.Width > tabPageInfo.Width - VScrollBar1.Width Then
            HScrollBar1.Visible = True
            HScrollBar1.Maximum = HScrollBar1.LargeChange + Panel1.Width - tabPageInfo.Width + VScrollBar1.Width
        Else
            HScrollBar1.Visible = False
            HScrollBar1.Maximum = 0
        End If

        Panel2.Top = -VScrollBar2.Value
        Panel2.Left = -HScrollBar2.Value
        If Panel2.Height > tabPageSearch.Height Then
            VScrollBar2.Visible = True
            VScrollBar2.Maximum = VScrollBar2.LargeChange + Panel2.Height - tabPageSearch.Height + HScrollBar2.Height
        Else
            VScrollBar2.Visible = False
            VScrollBar2.Maximum = 0
        End If
        If Panel2.Width > tabInfo.Width Then
            HScrollBar2.Visible = True
            HScrollBar2.Maximum = HScrollBar2.LargeChange + Panel2.Width - tabPageSearch.Width + VScrollBar2.Width
        Else
            HScrollBar2.Visible = False
            HScrollBar2.Maximum = 0
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the height layer to match the frame's menu check, and redraws only when the
    ''' visibility actually changes.
    ''' </summary>
    Public Sub ViewMount()
        Dim p As MapLayer = Me.Map.Layers.Item("height")
        ' Mono activates a maximized MDI child before its Load has added the layers.
        If p Is Nothing Then Return
        ' The form sits in the frame's MDI client area, so Parent.Parent is the frame; every other
        ' frame lookup in this class works the same way.
        Dim mainFrame As frmMainFrame = Me.Parent.Parent
        If p.Visible <> mainFrame.mnuViewMount.Checked Then
            p.Visible = mainFrame.mnuViewMount.Checked
            Me.Map.CtlRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Turns district-name captions on or off to match the frame's mnuSymColor check, and redraws
    ''' only on a change.
    ''' </summary>
    Public Sub ViewCaption()
        Dim mainFrame As frmMainFrame = Me.Parent.Parent
        If Me.MapControl.ViewDistrictName <> mainFrame.mnuSymColor.Checked Then
            Me.MapControl.ViewDistrictName = mainFrame.mnuSymColor.Checked
            Me.Map.CtlRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Adds the height, A_District, province and grid layers, in that order, from the mapdata
    ''' folder beside the executable. It then applies the initial zoom of 0.35 around the centre of
    ''' the full extent. If the folder cannot be connected, no layers are added.
    ''' </summary>
    Public Sub ShapeDataOpen()
        Dim i As Integer
        Dim ds As New DataConnection
        ds.Database = Application.StartupPath & "\mapdata"
        If Not ds.Connect() Then
            MsgBox("지도 데이터베이스의 기본폴더를 정확히 선택하십시오.")
            Return
        End If

        Dim pLayer As New MapLayer()
        pLayer.GeoDataset = ds.FindGeoDataset("height")
        pLayer.Symbol.Size = 1
        Me.Map.Layers.Add(pLayer)
        ' One string per record, so a height shared by several features is collected again for
        ' each of them.
        Dim pString As New MapObjects2.Strings
        Dim rec As Recordset = pLayer.Records
        While Not rec.EOF()
            pString.Add(CStr(rec.Fields.Item("height").Value))
            rec.MoveNext()
        End While

        ' Create a value map renderer for the height layer
        pLayer.Renderer = New ValueMapRenderer
        pLayer.Renderer.Field = "height"

        ' Set ValueCount equal to number of values found
        pLayer.Renderer.ValueCount = pString.Count


        ' Iterate through values and assign the appropriate color
        For i = 0 To pString.Count - 1
            pLayer.Renderer.Value(i) = pString.Item(i)

            ' Assign color and assign no outline
            pLayer.Renderer.Symbol(i).Outline = False
            ' Colours are matched by the exact text of the value, so "100.0" would match nothing.
            ' An unlisted value keeps the renderer's default symbol colour. 100 and 150 share a
            ' colour.
            Dim str As String = pString.Item(i)
            If str = "-2000" Then
                pLayer.Renderer.Symbol(i).Color = RGB(143, 168, 207)
            ElseIf str = "-1000" Then
                pLayer.Renderer.Symbol(i).Color = RGB(159, 183, 223)
            ElseIf str = "-500" Then
                pLayer.Renderer.Symbol(i).Color = RGB(160, 191, 208)
            ElseIf str = "-100" Then
                pLayer.Renderer.Symbol(i).Color = RGB(191, 208, 224)
            ElseIf str = "-50" Then
                pLayer.Renderer.Symbol(i).Color = RGB(208, 224, 239)
            ElseIf str = "0" Then
                pLayer.Renderer.Symbol(i).Color = RGB(110, 140, 80)
            ElseIf str = "50" Then
                pLayer.Renderer.Symbol(i).Color = RGB(111, 144, 96)
            ElseIf str = "100" Then
                pLayer.Renderer.Symbol(i).Color = RGB(128, 160, 112)
            ElseIf str = "150" Then
                pLayer.Renderer.Symbol(i).Color = RGB(128, 160, 112)
            ElseIf str = "200" Then
                pLayer.Renderer.Symbol(i).Color = RGB(159, 175, 128)
            ElseIf str = "250" Then
                pLayer.Renderer.Symbol(i).Color = RGB(164, 180, 132)
            ElseIf str = "300" Then
                pLayer.Renderer.Symbol(i).Color = RGB(179, 185, 138)
            ElseIf str = "350" Then
                pLayer.Renderer.Symbol(i).Color = RGB(191, 191, 144)
            ElseIf str = "400" Then
                pLayer.Renderer.Symbol(i).Color = RGB(196, 196, 149)
            ElseIf str = "450" Then
                pLayer.Renderer.Symbol(i).Color = RGB(201, 201, 151)
            ElseIf str = "500" Then
                pLayer.Renderer.Symbol(i).Color = RGB(208, 207, 160)
            ElseIf str = "550" Then
                pLayer.Renderer.Symbol(i).Color = RGB(218, 213, 165)
            ElseIf str = "600" Then
                pLayer.Renderer.Symbol(i).Color = RGB(228, 219, 170)
            ElseIf str = "650" Then
                pLayer.Renderer.Symbol(i).Color = RGB(239, 224, 176)
            ElseIf str = "700" Then
                pLayer.Renderer.Symbol(i).Color = RGB(234, 221, 171)
            ElseIf str = "800" Then
                pLayer.Renderer.Symbol(i).Color = RGB(229, 218, 166)
            ElseIf str = "1000" Then
                pLayer.Renderer.Symbol(i).Color = RGB(224, 215, 160)
            ElseIf str = "1200" Then
                pLayer.Renderer.Symbol(i).Color = RGB(224, 207, 152)
            ElseIf str = "1500" Then
                pLayer.Renderer.Symbol(i).Color = RGB(224, 199, 143)
            ElseIf str = "2000" Then
                pLayer.Renderer.Symbol(i).Color = RGB(223, 191, 135)
            ElseIf str = "2500" Then
                pLayer.Renderer.Symbol(i).Color = RGB(223, 184, 127)
            End If
        Next

        ' find the a_district layer
        pLayer = New MapLayer()
        pLayer.GeoDataset = ds.FindGeoDataset("A_District")
        pLayer.Symbol.Size = 1
        pLayer.Symbol.Color = RGB(252, 254, 230)
        pLayer.Symbol.Style = 0
        pLayer.Symbol.OutlineColor = RGB(150, 170, 190)
        Me.Map.Layers.Add(pLayer)

        ' find the province
        pLayer = New MapLayer()
        pLayer.GeoDataset = ds.FindGeoDataset("province")
        pLayer.Symbol.Size = 1
        pLayer.Symbol.Style = 1
        pLayer.Symbol.OutlineColor = RGB(128, 0, 0)
        Me.Map.Layers.Add(pLayer)

        'find the grid
        pLayer = New MapLayer()
        pLayer.GeoDataset = ds.FindGeoDataset("grid")
        pLayer.Symbol.Size = 1
        pLayer.Symbol.Color = RGB(70, 200, 130)
        pLayer.Symbol.Style = 0
        Me.Map.Layers.Add(pLayer)

        ' Applies the menu's height-layer setting and fills the info list before the first zoom.
        ViewMount()
        ShowInfo()

        Me.MapControl.ZoomFactor = 0.35

        Me.MapControl.ZoomMap(MapControl.ZoomFactor, Map.FullExtent.Center)

    End Sub

    Private Sub InitDialectData(ByVal rc As Recordset, ByVal UseRandSym As Boolean)
        Dim dw As DIALECT_INFO
        For Each o As Object In MapControl.DialectData.DialectWords
            dw = CType(o, DIALECT_INFO)
            dw.SnapSymbol = CInt(Rnd(m_fontLastNum - m_fontFirstNum)) + m_fontFirstNum
        Next
    End Sub

    ''' <summary>
    ''' Writes the database first and stops without touching the file if that fails. The file layout
    ''' is the standard word, then a [SYMBOL] block with a symbol line and a colour line for each
    ''' dialect word in list order, then [RECTANGLE] with left, top, right and bottom, then [ZOOM]
    ''' with the zoom factor. With two words the symbol block is s1, c1, s2, c2. Any exception
    ''' closes the writer and returns False.
    ''' </summary>
    Public Function SaveFile(ByVal fn As String) As Boolean
        Dim dialect As DIALECT_MAP_BLOCK = MapControl.DialectData
        Dim extent As MapObjects2.Rectangle = Me.Map.Extent
        Dim f As IO.StreamWriter = Nothing
        Try
            If Not MapControl.dbEngine.UpdateDatabaseByDialectMapBlock(MapControl.DialectData) Then
                MessageBox.Show("데이터베이스 쓰기에서 오류가 있습니다.")
                Return False
            End If
            f = IO.File.CreateText(fn)

            f.WriteLine(dialect.StandardWord)
            ' TAG symbol
            f.WriteLine("[SYMBOL]")
            For Each ds As DIALECT_INFO In dialect.DialectWords
                f.WriteLine(ds.SnapSymbol)
                f.WriteLine(ds.SymbolColor)
            Next
            f.WriteLine("[/SYMBOL]")
            ' Extent rectangle
            f.WriteLine("[RECTANGLE]")
            ' Numbers are written with the current culture, the same culture that ReadFile parses
            ' them with.
            f.WriteLine(extent.Left)
            f.WriteLine(extent.Top)
            f.WriteLine(extent.Right)
            f.WriteLine(extent.Bottom)
            f.WriteLine("[/RECTANGLE]")
            f.WriteLine("[ZOOM]")
            f.WriteLine(MapControl.ZoomFactor)
            f.WriteLine("[/ZOOM]")
            f.Close()
            Return True
        Catch
            If Not f Is Nothing Then f.Close()
            MessageBox.Show("지도파일의 쓰기에서 오류가 있습니다.")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the layout SaveFile writes. The first line rebuilds the dialect data from the
    ''' database, and the symbol pairs are then applied by position to DialectWords. On any
    ''' exception the reader is closed and a message is shown, and whatever was applied before the
    ''' failure stays in effect.
    ''' </summary>
    Public Sub ReadFile(ByVal fn As String)
        Dim line As String
        Dim i As Integer
        Dim dialect As DIALECT_MAP_BLOCK = MapControl.DialectData
        Dim ds As DIALECT_INFO
        Dim extent As MapObjects2.Rectangle = New MapObjects2.Rectangle()
        Dim fs As IO.StreamReader = Nothing
        Try
            fs = IO.File.OpenText(fn)
            line = fs.ReadLine()
            MapControl.dbEngine.BuildDialectMapFromDatabase(line, MapControl.DialectData)
            line = fs.ReadLine()   ' [symbol]
            line = fs.ReadLine()
            i = 0
            ' A file that ends before [/SYMBOL] ends the loop, and the extent read below fails.
            While Not line Is Nothing AndAlso line <> "[/SYMBOL]"
                ' Symbol lines beyond the number of dialect words are not applied.
                If (i < dialect.DialectWords.Count) Then
                    ds = CType(dialect.DialectWords.Item(i), DIALECT_INFO)
                    ds.SnapSymbol = CInt(line)
                    ds.SymbolColor = CInt(fs.ReadLine())
                End If
                i = i + 1
                line = fs.ReadLine()
            End While
            ' Skips the [RECTANGLE] tag.
            line = fs.ReadLine()
            extent.Left = Double.Parse(fs.ReadLine())
            extent.Top = Double.Parse(fs.ReadLine())
            extent.Right = Double.Parse(fs.ReadLine())
            extent.Bottom = Double.Parse(fs.ReadLine())
            ' The extent is applied before the zoom, so a file without a zoom section still
            ' restores the extent.
            Map.Extent = extent

            ' Skips [/RECTANGLE] and [ZOOM].
            fs.ReadLine()
            fs.ReadLine()
            line = fs.ReadLine()
            ' End of file here leaves the current zoom unchanged.
            If (Not (line Is Nothing)) Then
                MapControl.ZoomFactor = Double.Parse(line)
                MapControl.ZoomMap(MapControl.ZoomFactor, extent.Center)
            End If
            fs.ReadLine()
            fs.Close()

        Catch ex As Exception
            If Not fs Is Nothing Then fs.Close()
            MessageBox.Show("지도파일의 읽기에서 오류가 있습니다.")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' The connection to the database named in the frame's configuration is opened here and closed
    ''' only in the Closing handler. ShapeDataOpen then reads the shape files through its own
    ''' DataConnection.
    ''' </summary>
    Private Sub frmMainChild_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        ' Init VScrollBar
        Me.VScrollBar1.Minimum = 0
        Me.VScrollBar1.LargeChange = 50
        Me.VScrollBar1.SmallChange = 10

        Dim mf As frmMainFrame = CType(Me.Parent.Parent, frmMainFrame)
        MapControl.dbEngine.DBPath = mf.mConfig.DBPath
        MapControl.dbEngine.OpenConnection()
        If DocName = "" Then DocName = "새지도"
        Me.Text = DocName

        gZoomFactor = 0.2
        ShapeDataOpen()
        Cursor.Current = Cursors.Default
    End Sub

    Private symbolFont As Font
    ''' <summary>
    ''' Rebuilds the dialect list view and the add-dialect popup menu from the current dialect
    ''' words, skipping words that are empty. Each row keeps its DIALECT_INFO in Tag for the
    ''' selection handler. The columns show the usage frequency, the snap symbol drawn as a
    ''' character in the 20 pt font, and "*" for a word without supplementary media.
    ''' </summary>
    Public Sub ShowInfo()
        Dim ds As DIALECT_INFO
        Dim dfont As Font = New Font("Test", 20, FontStyle.Regular)
        Dim itemi As ListViewItem
        Dim itemsi As ListViewItem.ListViewSubItem
        Dim pmenuitem As MenuItem

        txtSWord.Text = MapControl.DialectData.StandardWord
        lvDialectInfo.Items.Clear()
        mnuDList.MenuItems.Clear()
        For Each obj As Object In MapControl.DialectData.DialectWords
            ds = CType(obj, DIALECT_INFO)
            If ds.DialectWord <> "" Then
                pmenuitem = mnuDList.MenuItems.Add(ds.DialectWord)
                ' Each rebuild creates new menu items, and each one is bound to PopupMenuSelected.
                AddHandler pmenuitem.Click, AddressOf PopupMenuSelected

                lvDialectInfo.Items.Add(ds.DialectWord)
                itemi = lvDialectInfo.Items(lvDialectInfo.Items.Count - 1)
                itemi.Tag = ds
                itemi.SubItems.Add(CStr(ds.UsedFreq))

                itemsi = itemi.SubItems.Add(CStr(Convert.ToChar(ds.SnapSymbol)))
                itemsi.Font = dfont

                If ds.SupInfoPaths.Count = 0 Then
                    itemi.SubItems.Add("*")
                Else
                    itemi.SubItems.Add("미디어")
                End If
            End If
        Next
        ' The new rows draw with dfont, so it is the font of the rows cleared above that is released.
        If Not symbolFont Is Nothing Then symbolFont.Dispose()
        symbolFont = dfont
    End Sub

    ''' <summary>
    ''' A dialect can be added or removed only after a district has been selected, so the list stays
    ''' disabled while no district name is shown.
    ''' </summary>
    Private Sub txtDistrict_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDistrict.TextChanged
        If txtDistrict.Text = "" Then
            lstDialectList.Enabled = False
        Else
            lstDialectList.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Cancel keeps the window and its connection open. Yes saves through the frame, and both Yes
    ''' and No then close the connection and detach the form from the frame.
    ''' </summary>
    Private Sub frmMainChild_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' make sure to save changes.
        Dim rs As DialogResult = MessageBox.Show( _
            (DocName & " 지도를 저장하시겠습니까?"), _
            "알림", MessageBoxButtons.YesNoCancel, _
            MessageBoxIcon.Question)
        If rs = DialogResult.Cancel Then
            e.Cancel = True
            Return
        End If
        Dim p As frmMainFrame = CType(Me.Parent.Parent, frmMainFrame)
        If rs = DialogResult.Yes Then
            ' Saving runs before CloseConnection, because SaveFile updates the database through
            ' the same engine. mnuSave saves ActiveMdiChild, which on exit need not be this window.
            Me.Activate()
            p.mnuSave.PerformClick()
        End If
        MapControl.dbEngine.CloseConnection()

        Me.Hide()
        ' Unselected first: Mono re-creates the list on leaving the frame and raises its selection
        ' again, whose handler needs the frame.
        lvDialectInfo.SelectedItems.Clear()
        ' Taken off the frame's MDI area: Mono shows a child whose MdiParent is set to Nothing as a
        ' top-level window again, whose map then raises events without the frame.
        Me.Parent.Controls.Remove(Me)
        ' Called last, once this form has left the frame's controls.
        p.EnableTools()
    End Sub

    ''' <summary>
    ''' Re-syncs the height layer with the menu whenever this map becomes the active window, since
    ''' the menu setting may have changed while another map was active.
    ''' </summary>
    Private Sub frmMainChild_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        ViewMount()
    End Sub

    ''' <summary>
    ''' Finds districts whose name contains the typed text, sorted by name. Single quotes are
    ''' doubled for the search expression, so typing a'b searches for name like '%a''b%'.
    ''' </summary>
    Private Sub btnFindByDistrict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindByDistrict.Click
        lstFindResultDistrict.Items.Clear()
        Dim ly As MapLayer = Me.Map.Layers.Item("A_District")
        Dim rc As Recordset = ly.SearchExpression("name like '%" & Replace(txtFindDistrict.Text, "'", "''") & "%' order by name")
        If rc.EOF Then
            MessageBox.Show("지역을 찾지 못하였습니다.")
            Return
        End If
        Dim str As String
        While Not rc.EOF
            str = rc.Fields.Item("name").ValueAsString
            lstFindResultDistrict.Items.Add(str)
            rc.MoveNext()
        End While
    End Sub

    Private Sub txtFindDistrict_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindDistrict.KeyPress
        ' Enter is character 13, which equals Keys.Enter, so pressing Enter runs the search.
        If Asc(e.KeyChar) = Keys.Enter Then
            btnFindByDistrict_Click(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen name exactly. When several districts share that name, the first record
    ''' is used.
    ''' </summary>
    Private Sub lstFindResultDistrict_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstFindResultDistrict.DoubleClick
        Dim i As Integer = lstFindResultDistrict.SelectedIndex
        If i = -1 Then Return
        Dim selectedDistrict As String = lstFindResultDistrict.Items(i).ToString()
        Dim ly As MapLayer = Me.Map.Layers.Item("A_District")
        Dim rc As Recordset = ly.SearchExpression("name = '" & Replace(selectedDistrict, "'", "''") & "'")
        If Not rc.EOF Then
            Dim poly As Polygon = rc.Fields.Item("shape").Value
            Dim p As MapObjects2.Point = poly.Centroid

            Dim ext As MapObjects2.Rectangle = Me.Map.Extent
            ' The map is recentred only when the district lies fully outside the view. A district
            ' already partly visible leaves the extent unchanged.
            If Not ext.Intersects(poly.Extent) Then
                ' Feature lies outside the current extent: offset the extent
                ' so the feature is in its center.
                ext.Offset(p.X - ext.Center.X, p.Y - ext.Center.Y)
                Me.Map.Extent = ext
                Me.Map.Refresh()
            End If

            ' Flash the selected feature
            Me.Map.FlashShape(poly, 3)

            ' Selected as a click on the map selects it: the name, the code in Tag (which
            ' PopupMenuSelected and lstDialectList_KeyUp use) and the dialects used there.
            Dim code As String = rc.Fields.Item("objectcode").ValueAsString
            MapControl_SelectedDistrict(MapControl.DialectData.GetUsedDialect(code), Me.MapControl.GetDistrictName(code, ly), code)
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter with a different standard word rebuilds the dialect data from the database
    ''' and assigns random symbols when the configuration asks for them. The list and the map are
    ''' redrawn even when the rebuild fails and its error message is shown.
    ''' </summary>
    Private Sub txtSWord_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSWord.KeyPress
        Dim mainFrame As frmMainFrame = Me.Parent.Parent
        If Asc(e.KeyChar) = Keys.Enter Then
            If (MapControl.DialectData.StandardWord <> txtSWord.Text) Then
                If MapControl.dbEngine.BuildDialectMapFromDatabase(txtSWord.Text, MapControl.DialectData) Then
                    If mainFrame.mConfig.UseRandSymbol Then
                        MapControl.DialectData.InitRndSymbol()
                    End If
                Else
                    MessageBox.Show(MapControl.dbEngine.LastErrorMessage, "알림")
                End If

                ShowInfo()
                Map.CtlRefresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog works on the current dialect data and hands its result back only on OK. Cancel
    ''' leaves MapControl.DialectData, the list and the map as they were.
    ''' </summary>
    Private Sub btnEditInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditInfo.Click
        Dim dlg As DialectInfo = New DialectInfo
        Dim mf As frmMainFrame = CType(Me.Parent.Parent, frmMainFrame)
        dlg.dialect_data = MapControl.DialectData
        ' In full (the setting may mix \ and /), as the file dialog gives its file, for the prefix test.
        dlg.DbPath = IO.Path.GetFullPath(mf.mConfig.DBPath)
        If dlg.ShowDialog() = DialogResult.OK Then
            MapControl.DialectData = dlg.dialect_data
            ShowInfo()
            MapControl.axMap.CtlRefresh()
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the media combo with the word's supplementary paths. Setting SelectedIndex to 0 raises
    ''' the combo's own handler, which loads the first file. With no paths that event does not fire,
    ''' so the handler is called directly to clear the player.
    ''' </summary>
    Private Sub lvDialectInfo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDialectInfo.SelectedIndexChanged
        If lvDialectInfo.SelectedIndices.Count = 0 Then Return
        Dim di As DIALECT_INFO
        di = CType(lvDialectInfo.SelectedItems(0).Tag, DIALECT_INFO)
        comboAdditionalInfo.Items.Clear()

        If di.SupInfoPaths.Count = 0 Then
            comboAdditionalInfo.Text = ""
            comboAdditionalInfo_SelectedIndexChanged(sender, e)
        Else
            Dim o As Object
            For Each o In di.SupInfoPaths
                comboAdditionalInfo.Items.Add(o.ToString)
            Next
            comboAdditionalInfo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialect popup at the button's top-left corner, and only when a district is
    ''' selected.
    ''' </summary>
    Private Sub btnAddDialect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDialect.Click
        Dim pt As System.Drawing.Point
        If txtDistrict.Text <> "" Then
            pt.X = 0
            pt.Y = 0
            btnAddDialect.ContextMenu.Show(btnAddDialect, pt)
        End If
    End Sub

    ''' <summary>
    ''' Attaches the chosen dialect word to the selected district by adding the code held in
    ''' txtDistrict.Tag. A word already listed for the district is ignored, which keeps a code from
    ''' being added twice by this path. Every dialect entry with a matching word receives the code.
    ''' </summary>
    Private Sub PopupMenuSelected(ByVal sender As Object, ByVal e As EventArgs)
        Dim mnu As MenuItem = CType(sender, MenuItem)
        If lstDialectList.Items.IndexOf(mnu.Text) <> -1 Then Return
        lstDialectList.Items.Add(mnu.Text)

        MapData = MapControl.DialectData
        Dim ds As DIALECT_INFO
        For Each ds In MapData.DialectWords
            If ds.DialectWord = mnu.Text Then
                ds.DistrictCodes.Add(Me.txtDistrict.Tag)
                Map.CtlRefresh()
            End If
        Next
    End Sub

    ''' <summary>
    ''' On Delete, removes the selected word's district code from the first dialect entry with that
    ''' word, removes the word from the list and redraws. Nothing happens when no item is selected.
    ''' </summary>
    Private Sub lstDialectList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstDialectList.KeyUp
        If e.KeyCode = Keys.Delete Then
            If lstDialectList.SelectedIndex = -1 Then Return
            MapData = MapControl.DialectData
            Dim districtCode As String = txtDistrict.Tag
            Dim ds As DIALECT_INFO
            For Each ds In MapData.DialectWords
                If ds.DialectWord = lstDialectList.SelectedItem.ToString Then
                    ds.DistrictCodes.Remove(districtCode)
                    Me.lstDialectList.Items.Remove(lstDialectList.SelectedItem)
                    Map.CtlRefresh()
                    Return
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Raised by a click on the map and also called from the search results. The name is shown in
    ''' the text box, the code is kept in Tag for the add and delete handlers, and empty dialect
    ''' entries are left out of the list.
    ''' </summary>
    Private Sub MapControl_SelectedDistrict(ByVal Dialects() As String, ByVal DistrictName As String, ByVal DistrictCode As String) Handles MapControl.SelectedDistrict
        Dim s As String
        txtDistrict.Text = DistrictName
        txtDistrict.Tag = DistrictCode
        lstDialectList.Items.Clear()

        For Each s In Dialects
            If s <> "" Then
                lstDialectList.Items.Add(s)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The media path is the configured database path joined to the combo text with no separator
    ''' added. The player is stopped right after the playlist is set, so a selection loads the file
    ''' without starting it, and an empty selection clears the playlist.
    ''' </summary>
    Private Sub comboAdditionalInfo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboAdditionalInfo.SelectedIndexChanged
        Dim mf As frmMainFrame = CType(Me.Parent.Parent, frmMainFrame)
        If comboAdditionalInfo.Text <> "" Then
            Dim playlist As IWMPPlaylist = Player.newPlaylist("info", "")
            Dim media As IWMPMedia = Player.newMedia(mf.mConfig.DBPath & comboAdditionalInfo.Text)
            playlist.appendItem(media)
            Player.currentPlaylist = playlist
            Player.Ctlcontrols.stop()
        Else
            Player.currentPlaylist.clear()
            Player.Ctlcontrols.stop()
        End If
    End Sub

    ''' <summary>
    ''' Turns the typed dialect word into district codes through the database and lists the name of
    ''' each district found on the map. Codes with no matching feature are skipped, and a Nothing
    ''' result leaves the list empty.
    ''' </summary>
    Private Sub btnFindByDialect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindByDialect.Click
        Dim i As Integer
        Dim districtCodes() As String = MapControl.dbEngine.DialectWord2DistricCodes(txtFindDialect.Text)

        lstFindResultDistrict.Items.Clear()
        If IsNothing(districtCodes) Then Return

        Dim ly As MapLayer = Me.Map.Layers.Item("A_District")
        For i = 0 To districtCodes.GetLength(0) - 1
            Dim rc As Recordset = ly.SearchExpression("objectcode = '" & Replace(districtCodes(i), "'", "''") & "'")
            If Not rc.EOF Then
                Dim districtName As String = rc.Fields.Item("name").ValueAsString
                lstFindResultDistrict.Items.Add(districtName)
            End If
        Next
    End Sub

    Private Sub txtFindDialect_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindDialect.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnFindByDialect_Click(sender, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Treats the map coordinates as whole arc-seconds and shows them in the status bar as degrees,
    ''' minutes and seconds, labelled east longitude and north latitude. For example, x = 459045
    ''' gives 459045 \ 3600 = 127 degrees and remainder 1845, which is 30 minutes and 45 seconds.
    ''' CInt rounds to the nearest second before the split.
    ''' </summary>
    Private Sub MapControl_MouseMove(ByVal sender As Object, ByVal e As AxMapObjects2._DMapEvents_MouseMoveEvent) Handles MapControl.MouseMove

        Dim mainframe As frmMainFrame = CType(Me.Parent.Parent, frmMainFrame)
        Dim Pt As MapObjects2.Point = MapControl.axMap.ToMapPoint(e.x, e.y)

        Dim x As Integer = CInt(Pt.X)
        Dim y As Integer = CInt(Pt.Y)
        Dim degree As Integer = x \ 3600
        Dim minute As Integer = (x Mod 3600) \ 60
        Dim second As Integer = (x Mod 3600) Mod 60
        Dim s1 As String = String.Format("동경 {0,3:000}도{1,2:00}분{2,2:00}초", degree, minute, second)
        degree = y \ 3600
        minute = (y Mod 3600) \ 60
        second = (y Mod 3600) Mod 60
        Dim s2 As String = String.Format(" : 북위 {0,2:00}도{1,2:00}분{2,2:00}초", degree, minute, second)
        mainframe.sbMain.Panels(0).Text = s1 & s2
    End Sub

    ''' <summary>
    ''' Each of the four scroll handlers moves its panel by the negative of the new value, the same
    ''' offset the Resize handler applies.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        Me.Panel1.Top = 0 - e.NewValue
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Me.Panel1.Left = 0 - e.NewValue
    End Sub

    Private Sub VScrollBar2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar2.Scroll
        Me.Panel2.Top = 0 - e.NewValue
    End Sub

    Private Sub HScrollBar2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar2.Scroll
        Me.Panel2.Left = 0 - e.NewValue
    End Sub

    ''' <summary>
    ''' Recomputes the horizontal bars from Panel1's overflow, and the search panel's horizontal bar
    ''' takes the same visibility and maximum.
    ''' </summary>
    Private Sub Splitter1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter1.SplitterMoved
        If Me.Panel1.Width > Me.tabPageInfo.Width - VScrollBar1.Width Then
            HScrollBar1.Visible = True
            HScrollBar1.Maximum = HScrollBar1.LargeChange + Panel1.Width - tabPageInfo.Width + VScrollBar1.Width
            HScrollBar2.Visible = True
            HScrollBar2.Maximum = HScrollBar1.Maximum
        Else
            HScrollBar1.Visible = False
            HScrollBar1.Maximum = 0
            HScrollBar2.Visible = False
            HScrollBar2.Maximum = 0
        End If
    End Sub

    ''' <summary>
    ''' Resizing the tab control reuses the form's scroll-bar layout.
    ''' </summary>
    Private Sub tabInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabInfo.Resize
        Me.frmMainChild_Resize(Me, New EventArgs)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
