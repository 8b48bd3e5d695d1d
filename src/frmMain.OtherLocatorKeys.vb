' Restricts typing in the locator text box to a grid-square pattern: two letters A–R, two digits,
' two letters A–X, two digits, two letters A–X, then two more digits only when CbFL12 is checked.
' Each rule is picked by the current text length, so the allowed set for the next key depends only
' on how many characters are already present, not on the caret position. A key that fails one rule
' is cleared, and every later rule then also treats it as rejected. Accepted keys are upper-cased
' and set bolFLOC.
Imports System.Math
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'QTH LOCATOR INPUT VALIDATION
    Private Sub TxtFL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFL.KeyPress
        ' Runs on every key press before any filtering, so it also runs for keys that end up
        ' rejected.
        Call BolC()
        ' The key is held as a one-character string; clearing it to Nothing marks it as rejected
        ' for all the checks that follow.
        Dim k As String = e.KeyChar

        ' Lengths 0 and 1 form the first pair, limited to A–R in either case; for example, with
        ' text "J", typing "o" passes and becomes "O".
        If Len(txtFL.Text) = 0 Or Len(txtFL.Text) = 1 Then
            Select Case (k)
                Case ("A")
                Case ("B")
                Case ("C")
                Case ("D")
                Case ("E")
                Case ("F")
                Case ("G")
                Case ("H")
                Case ("I")
                Case ("J")
                Case ("K")
                Case ("L")
                Case ("M")
                Case ("N")
                Case ("O")
                Case ("P")
                Case ("Q")
                Case ("R")
                Case ("a")
                Case ("b")
                Case ("c")
                Case ("d")
                Case ("e")
                Case ("f")
                Case ("g")
                Case ("h")
                Case ("i")
                Case ("j")
                Case ("k")
                Case ("l")
                Case ("m")
                Case ("n")
                Case ("o")
                Case ("p")
                Case ("q")
                Case ("r")
                ' Backspace passes in every block, so deleting is never blocked at any length.
                Case (ControlChars.Back)
                    'OKAY
                Case Else
                    k = Nothing
            End Select
        End If

        ' The pairs starting at lengths 2 and 6 take digits only; for example, after "JO" the key
        ' "6" passes and "x" is rejected.
        If Len(txtFL.Text) = 2 Or Len(txtFL.Text) = 3 Or Len(txtFL.Text) = 6 Or Len(txtFL.Text) = 7 Then
            Select Case (k)
                Case ("0")
                Case ("1")
                Case ("2")
                Case ("3")
                Case ("4")
                Case ("5")
                Case ("6")
                Case ("7")
                Case ("8")
                Case ("9")
                Case (ControlChars.Back)
                    'OKAY
                Case Else
                    k = Nothing
            End Select
        End If

        ' The sixth pair, at lengths 10 and 11, takes digits only when CbFL12 is checked;
        ' otherwise only backspace is accepted.
        If (Len(txtFL.Text) = 10 Or Len(txtFL.Text) = 11) And CbFL12.Checked Then
            Select Case (k)
                Case ("0")
                Case ("1")
                Case ("2")
                Case ("3")
                Case ("4")
                Case ("5")
                Case ("6")
                Case ("7")
                Case ("8")
                Case ("9")
                Case (ControlChars.Back)
                    'OKAY
                Case Else
                    k = Nothing
            End Select
        ElseIf (Len(txtFL.Text) = 10 Or Len(txtFL.Text) = 11) And CbFL12.Checked = False Then
            Select Case (k)
                Case (ControlChars.Back)
                    'OKAY
                Case Else
                    k = Nothing
            End Select
        End If

        ' The pairs at lengths 4 and 8 allow the wider range A–X; for example, after "JO62" the
        ' key "q" passes and "Y" is rejected.
        If Len(txtFL.Text) = 4 Or Len(txtFL.Text) = 5 Or Len(txtFL.Text) = 8 Or Len(txtFL.Text) = 9 Then
            Select Case (k)
                Case ("A")
                Case ("B")
                Case ("C")
                Case ("D")
                Case ("E")
                Case ("F")
                Case ("G")
                Case ("H")
                Case ("I")
                Case ("J")
                Case ("K")
                Case ("L")
                Case ("M")
                Case ("N")
                Case ("O")
                Case ("P")
                Case ("Q")
                Case ("R")
                Case ("S")
                Case ("T")
                Case ("U")
                Case ("V")
                Case ("W")
                Case ("X")
                Case ("a")
                Case ("b")
                Case ("c")
                Case ("d")
                Case ("e")
                Case ("f")
                Case ("g")
                Case ("h")
                Case ("i")
                Case ("j")
                Case ("k")
                Case ("l")
                Case ("m")
                Case ("n")
                Case ("o")
                Case ("p")
                Case ("q")
                Case ("r")
                Case ("s")
                Case ("t")
                Case ("u")
                Case ("v")
                Case ("w")
                Case ("x")
                Case (ControlChars.Back)
                    'OKAY
                Case Else
                    k = Nothing
            End Select
        End If

        ' Without CbFL12 the text is capped at ten characters, since only backspace passes from
        ' length 10 on.
        If Len(txtFL.Text) >= 10 And CbFL12.Checked = False Then
            Select Case (k)
                Case (ControlChars.Back)
                    'OKAY
                Case Else
                    k = Nothing
            End Select
        End If

        ' With CbFL12 checked the cap is twelve characters.
        If Len(txtFL.Text) >= 12 And CbFL12.Checked = True Then
            Select Case (k)
                Case (ControlChars.Back)
                    'OKAY
                Case Else
                    k = Nothing
            End Select
        End If

        ' In VB an empty string also compares equal to Nothing here; a rejected key has its
        ' character replaced with the null character.
        If k = Nothing Then
            e.KeyChar = Nothing
        Else
            ' ToUpper returns a string that is converted back to a Char for KeyChar; bolFLOC is
            ' set only for accepted keys, backspace included.
            e.KeyChar = k.ToUpper
            bolFLOC = True
        End If

    End Sub

End Class
