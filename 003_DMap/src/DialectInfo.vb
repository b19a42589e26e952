''' <summary>
''' Lets the user edit, for up to ten dialect words held in dialect_data, a map symbol, a symbol
''' colour and a list of supplementary file paths, with each of the first ten lstView rows hosting
''' its own set of controls. On load the form builds the per-row controls, attaches them to
''' sub-items of the list rows, and then calls ViewInfo to fill them from dialect_data and disable
''' rows that have no word. Each button's Tag holds its row index, so one click handler serves all
''' ten rows of a kind. Pressing OK runs SaveInfo, which copies the enabled rows back into the
''' DialectWords entries, and the play button loads the selected path, prefixed with DbPath, into
''' Player.
''' </summary>
Public Class DialectInfo

    ''' <summary>
    ''' The symbol combos list one character for each code from m_fontFirstNum through
    ''' m_fontLastNum, after a blank first item, and ViewInfo and SaveInfo convert between a code
    ''' and a combo index with the same offset.
    ''' </summary>
    Private Const m_fontLastNum As Integer = &H1810
    Private Const m_fontFirstNum As Integer = &H1660

    ''' <summary>
    ''' The per-row control arrays use indices 0 to 9 to match the first ten lstView items, and Load
    ''' recreates each of them.
    ''' </summary>
    Private txtDialects(10) As TextBox
    Private comboSymbols(10) As ComboBox
    Private btnSymColors(10) As Button
    Private comboAdditionalInfos(10) As ComboBox
    Private btnAddFiles(10) As Button
    Private btnRemoveFiles(10) As Button
    Private btnPlays(10) As Button

    ''' <summary>
    ''' DialectWords entries fill the rows in order, and ViewInfo reads this field during Load, so
    ''' it must be filled before the form is shown.
    ''' </summary>
    Public dialect_data As New DialectDBEngine.DIALECT_MAP_BLOCK
    ''' <summary>
    ''' Supplementary paths are kept relative to DbPath: btnAddInfoFile_Click strips this prefix
    ''' when adding a file, and PlayMedia prepends it again.
    ''' </summary>
    Public DbPath As String

    Private Sub DialectInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim fontSymbol As New System.Drawing.Font("Test", 16)

        ReDim comboSymbols(10)
        For i = 0 To 9
            comboSymbols(i) = New System.Windows.Forms.ComboBox
            comboSymbols(i).Font = fontSymbol
            comboSymbols(i).DropDownStyle = ComboBoxStyle.DropDownList
            ' Index 0 means no symbol, so the character for code c sits at index c -
            ' m_fontFirstNum + 1.
            comboSymbols(i).Items.Add("")
            For j As Integer = m_fontFirstNum To m_fontLastNum
                comboSymbols(i).Items.Add(Convert.ToChar(j))
            Next j
            Me.Controls.Add(comboSymbols(i))
        Next i

        ReDim btnSymColors(10)
        For i = 0 To 9
            btnSymColors(i) = New System.Windows.Forms.Button
            btnSymColors(i).BackColor = Color.LightGray
            btnSymColors(i).FlatStyle = FlatStyle.Flat
            btnSymColors(i).Text = ""
            ' The row index in Tag is how each shared handler knows which row was clicked.
            btnSymColors(i).Tag = i
            AddHandler btnSymColors(i).Click, AddressOf btnSetColor_Click
            Me.Controls.Add(btnSymColors(i))
        Next i

        ReDim comboAdditionalInfos(10)
        For i = 0 To 9
            comboAdditionalInfos(i) = New System.Windows.Forms.ComboBox
            comboAdditionalInfos(i).DropDownStyle = ComboBoxStyle.DropDownList
            Me.Controls.Add(comboAdditionalInfos(i))
        Next i

        ReDim btnAddFiles(10)
        For i = 0 To 9
            btnAddFiles(i) = New System.Windows.Forms.Button
            btnAddFiles(i).FlatStyle = FlatStyle.System
            btnAddFiles(i).Text = "+"
            btnAddFiles(i).Tag = i
            AddHandler btnAddFiles(i).Click, AddressOf btnAddInfoFile_Click
            Me.Controls.Add(btnAddFiles(i))
        Next i

        ReDim btnRemoveFiles(10)
        For i = 0 To 9
            btnRemoveFiles(i) = New System.Windows.Forms.Button
            btnRemoveFiles(i).FlatStyle = FlatStyle.System
            btnRemoveFiles(i).Text = "-"
            btnRemoveFiles(i).Tag = i
            AddHandler btnRemoveFiles(i).Click, AddressOf btnRemoveInfoFile_Click
            Me.Controls.Add(btnRemoveFiles(i))
        Next i

        ReDim btnPlays(10)
        For i = 0 To 9
            btnPlays(i) = New System.Windows.Forms.Button
            btnPlays(i).FlatStyle = FlatStyle.System
            btnPlays(i).Text = "P"
            btnPlays(i).Tag = i
            AddHandler btnPlays(i).Click, AddressOf btnPlay_Click
            Me.Controls.Add(btnPlays(i))
        Next i

        For i = 0 To 9
            ' Sub-items 1 to 6 of each row host that row's controls, so lstView must already hold
            ' ten items, each with at least seven sub-items.
            lstView.Items(i).SubItems(1).Control = comboSymbols(i)
            lstView.Items(i).SubItems(2).Control = btnSymColors(i)
            lstView.Items(i).SubItems(3).Control = comboAdditionalInfos(i)
            lstView.Items(i).SubItems(4).Control = btnAddFiles(i)
            lstView.Items(i).SubItems(5).Control = btnRemoveFiles(i)
            lstView.Items(i).SubItems(6).Control = btnPlays(i)
        Next i

        ' ViewInfo runs last because it indexes the control arrays built above.
        ViewInfo()
    End Sub

    Public Sub ViewInfo()
        Dim i As Integer
        Dim dialectinfo As DialectDBEngine.DIALECT_INFO

        For i = 0 To 9
            ' Rows with no word are disabled, and SaveInfo then skips them by checking the Enabled
            ' flag of their symbol combo.
            If dialect_data.DialectWords.Count > i Then
                dialectinfo = dialect_data.DialectWords(i)
                lstView.Items(i).Text = dialectinfo.DialectWord
                If dialectinfo.SnapSymbol = 0 Then
                    comboSymbols(i).SelectedIndex = 0
                Else
                    ' For example, a SnapSymbol of m_fontFirstNum + 4 selects index 5, while 0
                    ' selects the blank item.
                    comboSymbols(i).SelectedIndex = dialectinfo.SnapSymbol - m_fontFirstNum + 1
                End If
                ' SymbolColor is an ARGB integer, which is the same form SaveInfo stores with
                ' ToArgb.
                btnSymColors(i).BackColor = Color.FromArgb(dialectinfo.SymbolColor)
                comboAdditionalInfos(i).Items.Clear()
                For j As Integer = 0 To dialectinfo.SupInfoPaths.Count - 1
                    comboAdditionalInfos(i).Items.Add(dialectinfo.SupInfoPaths(j))
                    ' When any paths exist, the first one ends up selected. An empty list leaves
                    ' the combo text empty, so pressing play stops playback.
                    comboAdditionalInfos(i).SelectedIndex = 0
                Next j
            Else
                comboSymbols(i).Enabled = False
                btnSymColors(i).Enabled = False
                comboAdditionalInfos(i).Enabled = False
                btnAddFiles(i).Enabled = False
                btnRemoveFiles(i).Enabled = False
                btnPlays(i).Enabled = False
            End If
        Next i
    End Sub

    Private Sub SaveInfo()
        Dim i As Integer
        Dim dialectinfo As DialectDBEngine.DIALECT_INFO

        For i = 0 To 9
            ' Only the rows ViewInfo enabled are saved, which are the rows whose index is below
            ' DialectWords.Count.
            If comboSymbols(i).Enabled = True Then
                dialectinfo = dialect_data.DialectWords(i)
                If comboSymbols(i).SelectedIndex = 0 Then
                    dialectinfo.SnapSymbol = 0
                Else
                    ' This is the inverse of ViewInfo, so index 5 gives m_fontFirstNum + 4.
                    dialectinfo.SnapSymbol = comboSymbols(i).SelectedIndex + m_fontFirstNum - 1
                End If
                dialectinfo.SymbolColor = btnSymColors(i).BackColor.ToArgb
                ' The path list is rebuilt from the combo items in display order, so both
                ' additions and removals made in the dialog take effect.
                dialectinfo.SupInfoPaths.Clear()

                For j As Integer = 0 To comboAdditionalInfos(i).Items.Count - 1
                    dialectinfo.SupInfoPaths.Add(comboAdditionalInfos(i).Items(j).ToString)
                Next j
            End If
        Next i
    End Sub


    Private Sub PlayMedia(ByVal idx As Integer)
        Dim infoMedia As WMPLib.IWMPMedia
        Dim infoPlaylist As WMPLib.IWMPPlaylist

        ' Empty text means the row has no selected path, and in that case the current playlist is
        ' cleared and playback stops.
        If Not comboAdditionalInfos(idx).Text = "" Then
            ' A new one-item playlist replaces whatever Player was playing.
            infoPlaylist = Player.newPlaylist("info", "")
            infoMedia = Player.newMedia(DbPath & comboAdditionalInfos(idx).Text)
            infoPlaylist.appendItem(infoMedia)
            Player.currentPlaylist = infoPlaylist
        Else
            Player.currentPlaylist.clear()
            Player.Ctlcontrols.stop()
        End If
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only OK copies the row controls into dialect_data, so closing the form any other way
        ' keeps the earlier values.
        SaveInfo()
    End Sub

    Private Sub btnAddInfoFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)
        Dim idx As Integer = btn.Tag
        Dim browser As OpenFileDialog

        ' Rows without a word are ignored here, and their buttons are also disabled by ViewInfo.
        If lstView.Items(idx).Text = "" Then
            Exit Sub
        End If

        browser = New OpenFileDialog
        browser.Filter = "all files (*.*)|*.*"
        browser.InitialDirectory = DbPath
        If browser.ShowDialog = DialogResult.OK Then
            ' Files outside DbPath are ignored without a message. For example, a chosen file
            ' DbPath & "a\b.wav" is stored as "a\b.wav".
            If browser.FileName.StartsWith(DbPath) Then
                comboAdditionalInfos(idx).Items.Add(browser.FileName.Replace(DbPath, ""))
            End If
        End If
        browser.Dispose()
    End Sub

    Private Sub btnRemoveInfoFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)
        Dim idx As Integer = btn.Tag

        If lstView.Items(idx).Text = "" Then
            Exit Sub
        End If

        ' This removes the item whose text matches the combo's current text, which is the selected
        ' path.
        comboAdditionalInfos(idx).Items.Remove(comboAdditionalInfos(idx).Text)
    End Sub

    Private Sub btnPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)

        PlayMedia(btn.Tag)
    End Sub

    Private Sub btnSetColor_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)

        ' The dialog opens on the button's current colour, and a cancel leaves it unchanged. The
        ' chosen colour lives only on the button until SaveInfo reads it.
        ColorDialog1.FullOpen = True
        ColorDialog1.Color = btn.BackColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            btn.BackColor = ColorDialog1.Color
        End If
        ColorDialog1.Dispose()
    End Sub
End Class
