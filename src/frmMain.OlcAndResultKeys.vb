' Filters keystrokes for the Open Location Code entry box and four result boxes. The code box
' accepts a character only if it is allowed at the position given by the box's current text
' length. Accepted letters are upper-cased, Backspace is accepted at every length, and any other
' key is replaced with the null character, since Keys.None is zero. The distance and direction
' boxes pass only Ctrl+C, so their contents can be copied.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub TxtOLC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOLC.KeyPress

        ' At length 0 the first character must be 2 to 9 or C, and a typed "c" is stored as "C".
        If Len(txtOLC.Text) = 0 Then
        Select Case UCase(e.KeyChar)
                                         Case Chr(8),
                                             "2", "3", "4", "5", "6", "7", "8", "9",
                                             "C"
                                             e.KeyChar = UCase(e.KeyChar)
                                         Case Else
                                             e.KeyChar = Chr(Keys.None)
                                     End Select
        End If

        ' At length 1 the second character may also be one of the letters F to V listed here; for
        ' example, "8" then "f" gives "8F".
        If Len(txtOLC.Text) = 1 Then
        Select Case UCase(e.KeyChar)
                                         Case Chr(8),
                                             "2", "3", "4", "5", "6", "7", "8", "9",
                                             "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V"
                                             e.KeyChar = UCase(e.KeyChar)
                                         Case Else
                                             e.KeyChar = Chr(Keys.None)
                                     End Select
        End If

        ' Lengths 2 and 3 add W and X, so the third and fourth characters may come from the full
        ' twenty-character set.
        If Len(txtOLC.Text) >= 2 And Len(txtOLC.Text) <= 3 Then
        Select Case UCase(e.KeyChar)
                                                                    Case Chr(8),
                                             "2", "3", "4", "5", "6", "7", "8", "9",
                                             "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                                                                        e.KeyChar = UCase(e.KeyChar)
                                                                    Case Else
                                                                        e.KeyChar = Chr(Keys.None)
                                                                End Select
        End If

        ' Lengths 4 to 7 also accept 0, which every other position rejects. Each check uses only
        ' the text length, not the caret position, so an edit in the middle is judged by the
        ' length of the whole text.
        If Len(txtOLC.Text) >= 4 And Len(txtOLC.Text) <= 7 Then
        Select Case UCase(e.KeyChar)
                                                                    Case Chr(8),
                             "0", "2", "3", "4", "5", "6", "7", "8", "9",
                             "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                                                                        e.KeyChar = UCase(e.KeyChar)
                                                                    Case Else
                                                                        e.KeyChar = Chr(Keys.None)
                                                                End Select
        End If

        ' At length 8 only "+" is accepted, so a typed separator falls in ninth place, as in
        ' "8FVC9G8F" followed by "+".
        If Len(txtOLC.Text) = 8 Then
        Select Case UCase(e.KeyChar)
                                         Case Chr(8), "+"
                                             e.KeyChar = UCase(e.KeyChar)
                                         Case Else
                                             e.KeyChar = Chr(Keys.None)
                                     End Select
        End If

        ' Lengths 9 to 11 accept three more characters after the separator, this time without 0.
        ' That brings typed text to at most twelve characters.
        If Len(txtOLC.Text) >= 9 And Len(txtOLC.Text) <= 11 Then
        Select Case UCase(e.KeyChar)
                                                                     Case Chr(8),
                             "2", "3", "4", "5", "6", "7", "8", "9",
                             "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                                                                         e.KeyChar = UCase(e.KeyChar)
                                                                     Case Else
                                                                         e.KeyChar = Chr(Keys.None)
                                                                 End Select
        End If

        ' From length 12 on, only Backspace gets through.
        If Len(txtOLC.Text) > 11 Then
        Select Case UCase(e.KeyChar)
                                          Case Chr(8)
                                              e.KeyChar = UCase(e.KeyChar)
                                          Case Else
                                              e.KeyChar = Chr(Keys.None)
                                      End Select
        End If

    End Sub

    Private Sub TxtDistanceKM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDistanceKM.KeyPress

        ' Ctrl+C arrives as character 3, so it is left untouched and copying still works. Every
        ' other key, including Backspace, is nulled.
        If Asc(e.KeyChar) = 3 Then
            Exit Sub
        Else
            e.KeyChar = Chr(Keys.None)
        End If

    End Sub

    Private Sub TxtDistanceMI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDistanceMI.KeyPress

        ' Same copy-only filter as txtDistanceKM.
        If Asc(e.KeyChar) = 3 Then
            Exit Sub
        Else
            e.KeyChar = Chr(Keys.None)
        End If

    End Sub

    Private Sub TxtDirection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDirection.KeyPress

        ' Same copy-only filter as txtDistanceKM.
        If Asc(e.KeyChar) = 3 Then
            Exit Sub
        Else
            e.KeyChar = Chr(Keys.None)
        End If

    End Sub

    Private Sub TxtRDirection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRDirection.KeyPress

        ' Same copy-only filter as txtDistanceKM.
        If Asc(e.KeyChar) = 3 Then
            Exit Sub
        Else
            e.KeyChar = Chr(Keys.None)
        End If

    End Sub
End Class
