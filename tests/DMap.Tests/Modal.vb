Imports System.Collections.Generic

''' <summary>
''' Answers the modal box that a call opens, the way a user would: a timer finds the new form
''' while the box's own loop runs and hands it to the answer. A message box that opens over it in
''' turn (a file dialog's "overwrite?" or "does not exist") is confirmed. An Answer inside an
''' answer handles the boxes of its own call.
''' </summary>
Public Module Modal

    Private depth As Integer

    Public Sub Answer(ByVal reply As Action(Of Form), ByVal opens As Action)
        Dim seen As New List(Of Form)
        For Each f As Form In Application.OpenForms
            seen.Add(f)
        Next
        Dim level As Integer = depth + 1
        Dim replied As Boolean = False
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If depth <> level Then Return
                               Dim top As Form = Nothing, count As Integer = 0
                               For Each f As Form In Application.OpenForms
                                   If Not seen.Contains(f) AndAlso f.Visible AndAlso f.Modal Then top = f : count += 1
                               Next
                               If top Is Nothing Then Return
                               seen.Add(top)
                               If Not replied AndAlso count = 1 Then
                                   replied = True
                                   reply(top)
                               ElseIf top.GetType().Name = "MessageBoxForm" Then
                                   top.DialogResult = DialogResult.Yes
                               End If
                           End Sub
        depth = level
        t.Start()
        Try
            opens()
        Finally
            t.Dispose()
            depth = level - 1
        End Try
    End Sub

    ''' <summary>Closes a message box with the given button.</summary>
    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>
    ''' Types a path into a file dialog, picks the file type (1-based; 0 keeps it) and presses
    ''' Open or Save; Nothing cancels.
    ''' </summary>
    Public Function Pick(ByVal path As String, Optional ByVal fileType As Integer = 0) As Action(Of Form)
        Return Sub(f)
                   If path Is Nothing Then
                       CType(f.CancelButton, Button).PerformClick()
                       Return
                   End If
                   If fileType > 0 Then Box(f, ComboBoxStyle.DropDownList).SelectedIndex = fileType - 1
                   Box(f, ComboBoxStyle.DropDown).Text = path
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Private Function Box(ByVal c As Control, ByVal style As ComboBoxStyle) As ComboBox
        For Each child As Control In c.Controls
            If child.GetType() Is GetType(ComboBox) AndAlso CType(child, ComboBox).DropDownStyle = style Then Return child
            Dim found As ComboBox = Box(child, style)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>The text of a message box (Mono's box paints it and keeps it in msgbox_text).</summary>
    Public Function MessageOf(ByVal box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>
    ''' Chooses an item from the menu the frame shows (under Mono a maximized child's copy of it),
    ''' as a user does: a greyed item cannot be chosen.
    ''' </summary>
    Public Sub Choose(ByVal frame As DMap.frmMainFrame, ByVal menu As String, ByVal item As String)
        Dim shown As MenuItem = frame.ShownMenu.MenuItems.Cast(Of MenuItem).First(Function(m) m.Text = menu) _
            .MenuItems.Cast(Of MenuItem).First(Function(m) m.Text.StartsWith(item))
        Assert.True(shown.Enabled, item & " is greyed")
        shown.PerformClick()
    End Sub

    ''' <summary>Lets the windows handle what is waiting for them.</summary>
    Public Sub Settle()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub
End Module
