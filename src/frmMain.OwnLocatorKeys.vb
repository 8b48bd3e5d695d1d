' Filters each keystroke in txtEL by the current text length, so the field is built as letter
' pairs and digit pairs in a fixed order, ten characters long or twelve when CbFL12 is checked.
' Each check below can only clear TastT, so a key survives only if every check matching the length
' allows it, and backspace (Chr(8)) passes them all.
Partial Public Class frmMain
    Inherits Form

    Private Sub TxtEL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEL.KeyPress
        Call BolC()

        Dim TastT As String

        TastT = e.KeyChar
        '
        '   TestBuchstabe
        '
        If Len(txtEL.Text) = 0 Or Len(txtEL.Text) = 1 Then
            Select Case TastT
                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", Chr(8)
                Case Else
                    TastT = Nothing
            End Select
        End If
        '
        '   TestZahl1Stelle
        '
        If Len(txtEL.Text) = 2 Or Len(txtEL.Text) = 3 Or Len(txtEL.Text) = 6 Or Len(txtEL.Text) = 7 Then
            Select Case TastT
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", Chr(8)
                Case Else
                    TastT = Nothing
            End Select
        End If
        '
        '   TestZahl2Stelle
        '
        If (Len(txtEL.Text) = 10 Or Len(txtEL.Text) = 11) And CbFL12.Checked Then
            Select Case TastT
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", Chr(8)
                Case Else
                    TastT = Nothing
            End Select
        ElseIf (Len(txtEL.Text) = 10 Or Len(txtEL.Text) = 11) And Not CbFL12.Checked Then
            Select Case TastT
                Case Chr(8)
                Case Else
                    TastT = Nothing
            End Select
        End If
        '
        '   TestBuchstabe 2.Stelle
        '
        If Len(txtEL.Text) = 4 Or Len(txtEL.Text) = 5 Or Len(txtEL.Text) = 8 Or Len(txtEL.Text) = 9 Then
            Select Case TastT
                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", Chr(8)
                Case Else
                    TastT = Nothing
            End Select
        End If
        ' These two caps block typing beyond the maximum length, ten or twelve characters.
        If Len(txtEL.Text) >= 10 And Not CbFL12.Checked Then
            Select Case TastT
                Case Chr(8)
                Case Else
                    TastT = Nothing
            End Select
        End If
        If Len(txtEL.Text) >= 12 And CbFL12.Checked Then
            Select Case TastT
                Case Chr(8)
                Case Else
                    TastT = Nothing
            End Select
        End If

        ' A rejected key becomes vbNullChar, so the TextBox inserts nothing.
        If TastT = Nothing Then
            e.KeyChar = vbNullChar
        Else
            ' Accepted letters are stored in upper case, and bolELOC records that the text was
            ' edited.
            e.KeyChar = CChar(TastT.ToUpper())
            bolELOC = True
        End If
    End Sub
End Class
