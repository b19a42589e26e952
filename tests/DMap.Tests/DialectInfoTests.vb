Imports System.Reflection
Imports DMap
Imports DialectDBEngine

''' <summary>
''' Jobs 8 and 9: editing the dialect info of the current standard word (방언정보편집) and picking
''' an attached media file in the info tab. Each map works on a copy of the dialect database.
''' </summary>
Public Class DialectInfoTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own main window, which
    ''' Dispose closes again.
    ''' </summary>
    Private ReadOnly frame As New frmMainFrame
    ''' <summary>
    ''' The map window opened by New document in the constructor, with 옥수수 already entered; every
    ''' test works on its word list.
    ''' </summary>
    Private ReadOnly child As frmMainChild
    ' Made afresh by each test and left in place: Mono's file dialog opens where it was last
    ' (here, the copy) and hangs when that folder is gone.
    Private ReadOnly copy As String = IO.Path.Combine(IO.Path.GetTempPath(), "dmap-info-tests")
    ''' <summary>
    ''' The two options the constructor overrides, kept so Dispose can put them back before the main
    ''' window closes and stores its options.
    ''' </summary>
    Private ReadOnly setting As String, randomSymbols As Boolean

    ''' <summary>
    ''' Order matters: the database is copied and DBPath pointed at the copy before New document, so
    ''' the map window made next reads the copy, not the installed database.
    ''' </summary>
    Public Sub New()
        frame.Show()
        Settle()
        ' Starts each test from a fresh copy; File.Copy without overwrite throws when the target
        ' already exists.
        If IO.Directory.Exists(copy) Then IO.Directory.Delete(copy, True)
        Dim source As String = IO.Path.Combine(Application.StartupPath, "DialectDatabase")
        For Each file As String In IO.Directory.GetFiles(source, "*", IO.SearchOption.AllDirectories)
            ' Substring keeps the path below source with its leading separator, so
            ' source/media/oksusu.wav becomes copy/DialectDatabase/media/oksusu.wav.
            Dim target As String = copy & "/DialectDatabase" & file.Substring(source.Length)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            IO.File.Copy(file, target)
        Next
        setting = frame.mConfig.DBPath
        randomSymbols = frame.mConfig.UseRandSymbol
        ' Joined as the default setting is: StartupPath & "\DialectDatabase".
        frame.mConfig.DBPath = copy & "\DialectDatabase"
        frame.mConfig.UseRandSymbol = True
        Choose(frame, "파일", "새 문서")
        Settle()
        child = CType(frame.ActiveMdiChild, frmMainChild)
        child.txtSWord.Text = "옥수수"
        ' OnKeyPress is protected, so it is reached by reflection; ChrW(Keys.Enter) is character
        ' 13, the Enter the word box answers by building the map for its text.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
            child.txtSWord, New Object() {New KeyPressEventArgs(ChrW(Keys.Enter))})
    End Sub

    ''' <summary>
    ''' The map window is closed first, answering No to its save question, then the options are
    ''' restored and the exit question answered Yes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Answer(Press(DialogResult.No), Sub() child.Close())
        frame.mConfig.DBPath = setting
        frame.mConfig.UseRandSymbol = randomSymbols
        Answer(Press(DialogResult.Yes), Sub() frame.Close())
    End Sub

    Private ReadOnly Property Words As ArrayList
        Get
            Return child.MapControl.DialectData.DialectWords
        End Get
    End Property

    ''' <summary>The control in column c of row r of the dialog's list.</summary>
    Private Shared Function Cell(ByVal dlg As DialectInfo, ByVal r As Integer, ByVal c As Integer) As Control
        ' Columns as the tests use them: 1 symbol list, 2 colour button, 3 file list, 4 add, 5
        ' remove and 6 play button.
        Return dlg.lstView.Items(r).SubItems(c).Control
    End Function

    Private Shared Function Files(ByVal dlg As DialectInfo, ByVal r As Integer) As Object()
        Return CType(Cell(dlg, r, 3), ComboBox).Items.Cast(Of Object).ToArray()
    End Function

    ''' <summary>Opens the dialog, lets edit act on it, then presses OK (or Cancel).</summary>
    Private Sub EditInfo(ByVal edit As Action(Of DialectInfo), ByVal ok As Boolean)
        ' Answer's first argument handles the dialog that clicking the EditInfo button opens, and
        ' closes it from inside, so edit works on the live dialog.
        Answer(Sub(f)
                   Dim dlg As DialectInfo = CType(f, DialectInfo)
                   edit(dlg)
                   If ok Then dlg.btnOK.PerformClick() Else dlg.btnCancel.PerformClick()
               End Sub, Sub() child.btnEditInfo.PerformClick())
        Settle()
    End Sub

    Private Shared Sub AddFile(ByVal dlg As DialectInfo, ByVal r As Integer, ByVal path As String)
        Answer(Pick(path), Sub() CType(Cell(dlg, r, 4), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' Flattens one entry to word|symbol|colour|files, so whole lists compare by value before and
    ''' after the dialog.
    ''' </summary>
    Private Shared Function Word(ByVal o As Object) As String
        Dim w As DIALECT_INFO = CType(o, DIALECT_INFO)
        Return String.Join("|", w.DialectWord, w.SnapSymbol, w.SymbolColor, String.Join(",", w.SupInfoPaths.ToArray()))
    End Function

    <Fact>
    Public Sub EditInfoShowsTheWordsAndOkWritesSymbolColourAndFilesBackAndRedraws()
        Dim first As DIALECT_INFO = CType(Words(0), DIALECT_INFO)
        Dim colour As Color = Color.FromArgb(255, 10, 20, 30)
        Dim draws As Integer
        ' Counts redraws; edit resets it to 0 as its last step, so only draws after OK count.
        AddHandler child.Map.AfterLayerDraw, Sub() draws += 1
        EditInfo(Sub(dlg)
                     ' Four dialects plus one empty row; the loop below checks the empty row
                     ' disabled and the last word's row enabled.
                     Assert.Equal({"강냉이", "옥시기", "옥수깽이", "강낭대죽", ""}, Enumerable.Range(0, 5).Select(Function(r) dlg.lstView.Items(r).Text).ToArray())
                     ' The symbol list's index is SnapSymbol - &H1660 + 1, so index 5, set below,
                     ' stores &H1664, as checked after OK.
                     Assert.Equal(first.SnapSymbol - &H1660 + 1, CType(Cell(dlg, 0, 1), ComboBox).SelectedIndex)
                     Assert.Equal(first.SymbolColor, Cell(dlg, 0, 2).BackColor.ToArgb())
                     Assert.Equal({"\media\oksusu.wav"}, Files(dlg, 0))
                     Assert.Empty(Files(dlg, 2))
                     For c As Integer = 1 To 6
                         Assert.True(Cell(dlg, 3, c).Enabled)
                         Assert.False(Cell(dlg, 4, c).Enabled)
                     Next

                     CType(Cell(dlg, 2, 1), ComboBox).SelectedIndex = 5
                     ' The colour dialog, opened by row 2's colour button, is answered by setting
                     ' its Color and clicking its own OK button.
                     Answer(Sub(box)
                                dlg.ColorDialog1.Color = colour
                                box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                            End Sub, Sub() CType(Cell(dlg, 2, 2), Button).PerformClick())
                     ' A file inside the database folder is stored relative to it, with forward
                     ' slashes, unlike the backslashed path already listed for row 0.
                     AddFile(dlg, 2, copy & "/DialectDatabase/media/oksusu.wav")
                     Assert.Equal({"/media/oksusu.wav"}, Files(dlg, 2))
                     CType(Cell(dlg, 2, 3), ComboBox).SelectedIndex = 0
                     CType(Cell(dlg, 2, 6), Button).PerformClick()
                     Assert.Equal("oksusu.wav" & vbLf & "Playing", dlg.Player.Text)
                     ' The remove button takes out row 0's only file, leaving its list empty.
                     CType(Cell(dlg, 0, 5), Button).PerformClick()
                     Assert.Empty(Files(dlg, 0))
                     draws = 0
                 End Sub, True)

        Dim third As DIALECT_INFO = CType(Words(2), DIALECT_INFO)
        Assert.Equal(&H1664, third.SnapSymbol)
        Assert.Equal(colour.ToArgb(), third.SymbolColor)
        Assert.Equal({"/media/oksusu.wav"}, third.SupInfoPaths.ToArray())
        Assert.Empty(first.SupInfoPaths)
        ' The info list shows the symbol as the character with that code, and in column 3 미디어 for
        ' a word with files and * for one without.
        Assert.Equal(ChrW(&H1664).ToString(), child.lvDialectInfo.Items(2).SubItems(2).Text)
        Assert.Equal("미디어", child.lvDialectInfo.Items(2).SubItems(3).Text)
        Assert.Equal("*", child.lvDialectInfo.Items(0).SubItems(3).Text)
        Assert.True(draws > 0)
    End Sub

    <Fact>
    Public Sub AFileOutsideTheDatabaseFolderIsRefusedAndCancelChangesNothing()
        Dim outside As String = copy & "/outside.wav"
        IO.File.Copy(copy & "/DialectDatabase/media/oksusu.wav", outside)
        Dim before As String() = Words.Cast(Of Object).Select(AddressOf Word).ToArray()
        EditInfo(Sub(dlg)
                     ' A file outside the database folder is refused: the row's list stays empty.
                     AddFile(dlg, 2, outside)
                     Assert.Empty(Files(dlg, 2))
                     ' These changes, a valid file, a new symbol and a removal, must all be thrown
                     ' away by Cancel.
                     AddFile(dlg, 2, copy & "/DialectDatabase/media/oksusu.wav")
                     CType(Cell(dlg, 0, 1), ComboBox).SelectedIndex = 0
                     CType(Cell(dlg, 1, 5), Button).PerformClick()
                 End Sub, False)

        ' Cancel leaves every entry as it was, including row 1's, whose file was removed in the
        ' dialog.
        Assert.Equal(before, Words.Cast(Of Object).Select(AddressOf Word).ToArray())
        Assert.Equal("*", child.lvDialectInfo.Items(2).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub SelectingAWordListsItsFilesAndChoosingOneLoadsItStoppedAWordWithoutFilesClearsThePlayer()
        ' A second file for 강냉이, as the dialog would attach it.
        CType(Words(0), DIALECT_INFO).SupInfoPaths.Add("\media\other.wav")
        ' Selecting a row fills comboAdditionalInfo with that word's files and loads the first,
        ' stopped.
        child.lvDialectInfo.Items(0).Selected = True
        Settle()
        Assert.Equal({"\media\oksusu.wav", "\media\other.wav"}, child.comboAdditionalInfo.Items.Cast(Of Object).ToArray())
        Assert.Equal("oksusu.wav" & vbLf & "Stopped", child.Player.Text)
        child.comboAdditionalInfo.SelectedIndex = 1
        Assert.Equal("other.wav" & vbLf & "Stopped", child.Player.Text)

        ' 옥수깽이 has no files, so the list empties and the player text is cleared.
        child.lvDialectInfo.Items(2).Selected = True
        Settle()
        Assert.Empty(child.comboAdditionalInfo.Items)
        Assert.Equal("", child.Player.Text)
        child.lvDialectInfo.Items(1).Selected = True
        Settle()
        Assert.Equal("oksusu.wav" & vbLf & "Stopped", child.Player.Text)

        ' A word without text gets no row, so each row still lists its own word's files, and the
        ' rows' symbol font stays usable.
        Words.Insert(0, New DIALECT_INFO With {.DialectWord = "", .SupInfoPaths = New ArrayList, .DistrictCodes = New ArrayList})
        ' ShowInfo rebuilds the rows from Words; the empty entry now at index 0 gets none, so row
        ' 0 is still 강냉이.
        child.ShowInfo()
        child.lvDialectInfo.Items(0).Selected = True
        Settle()
        Assert.Equal({"\media\oksusu.wav", "\media\other.wav"}, child.comboAdditionalInfo.Items.Cast(Of Object).ToArray())
        Assert.True(child.lvDialectInfo.Items(0).SubItems(2).Font.GetHeight() > 0)
        ' Dispose then closes the window with this word still selected.
    End Sub
End Class
