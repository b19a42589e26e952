Imports System.Collections.Generic

''' <summary>
''' Answers the modal box that a call opens, the way a user would: a timer finds the new form
''' while the box's own loop runs and hands it to the answer.
''' </summary>
Public Module Modal

    Public Sub Answer(ByVal reply As Action(Of Form), ByVal opens As Action)
        Dim before As New List(Of Form)
        For Each f As Form In Application.OpenForms
            before.Add(f)
        Next
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If Not before.Contains(f) AndAlso f.Visible AndAlso f.Modal Then
                                       t.Stop()
                                       reply(f)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            opens()
        Finally
            t.Dispose()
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

    ''' <summary>Lets the windows handle what is waiting for them.</summary>
    Public Sub Settle()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub
End Module
