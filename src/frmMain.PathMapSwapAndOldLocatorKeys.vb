' Three handlers on the main form work with the locator text boxes. One opens a web map for the
' far locator in txtFL, picking the site and trimming the text by its length. One swaps the own
' and far locators, recomputes both coordinate pairs from the swapped texts and then refreshes the
' coordinate fields, region letters, distance and both map markers. The last filters keystrokes in
' txtQTHLoc so that each position of an old QTH locator accepts only its allowed characters.
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub BtPathMap_Click(sender As Object, e As EventArgs) Handles BtPathMap.Click
        Dim sTemp2 As String
        On Error GoTo ErrorHandler
        If txtFL.Text = "" Then
            LblError.Text = "Oops, what should I show?" & vbCrLf &
                    "Please enter a valid WW-Locator (new)" & vbCrLf &
                    "or enter a valid QTH-Locator (old)" & vbCrLf &
                    "or enter a valid OLC !"
            Exit Sub
        End If
        ' Odd lengths and lengths of 13 or more do nothing. Lengths 6 and 8 are sent whole.
        ' Lengths 10 and 12 are cut to their first 8 characters, so a 10-character entry sends
        ' characters 1 to 8. Lengths 2 and 4 go to a different grid site.
        Select Case Len(txtFL.Text)
            Case 1, 3, 5, 7, 9, 11, Is >= 13
                Exit Sub
            Case 6, 8
                sTemp2 = txtFL.Text
            Case 10, 12
                sTemp2 = Mid(txtFL.Text, 1, 8)
            Case 2, 4
                sWebPfad = "https://k7fry.com/grid/?qth=" & txtFL.Text & "&t=t"
                Process.Start(sWebPfad)
                Exit Sub
        End Select

        sWebPfad = "https://www.fun-funk.net/aprs4web/locator/?qth=" & sTemp2
        Process.Start(sWebPfad)
        Exit Sub

' Every error in this handler ends here, including one from the 2/4 branch, so the message names
' fun-funk.net even when the other site was used.
ErrorHandler:
        MsgBox("The fun-funk.net website could not be reached.")
    End Sub
    Private Sub LblSwapLoc_Click(sender As Object, e As EventArgs) Handles lblSwapLoc.Click
        If txtEL.Text = "" Or txtFL.Text = "" Then Exit Sub
        ' The flag stays True from here until the final line of this handler.
        bolSwapWW = True

        dELd = Loc2Laenge(txtEL.Text)
        dEBd = Loc2Breite(txtEL.Text)
        dFLd = Loc2Laenge(txtFL.Text)
        dFBd = Loc2Breite(txtFL.Text)

        ' sEL holds the old own locator during the swap and is then set to the new own locator.
        sEL = txtEL.Text
        txtEL.Text = txtFL.Text
        txtFL.Text = sEL
        sEL = txtEL.Text

        ' The coordinates are taken again from the swapped texts, so the values shown below belong
        ' to the new far locator.
        dELd = Loc2Laenge(txtEL.Text)
        dEBd = Loc2Breite(txtEL.Text)
        dFLd = Loc2Laenge(txtFL.Text)
        dFBd = Loc2Breite(txtFL.Text)

        txtFGL.Text = Round(dFLd, 7).ToString
        txtFGB.Text = Round(dFBd, 7).ToString
        txtFGLgms.Text = Dezimalgrad2GradMinuteSekunde(dFLd)
        txtFGBgms.Text = Dezimalgrad2GradMinuteSekunde(dFBd)

        txtQTHLoc.Text = DegDec2QRALoc(dFLd, dFBd)

        sReg = RegionErmitteln(dFLd, dFBd)

        BuchstabenLB(sReg)

        ' Runs only after the far coordinates, QTH locator and region are updated, so it sees the
        ' swapped values.
        DistanceDirection()

        ELPositionieren(txtEL.Text)
        FLPositionieren(dFLd, dFBd)

        frmMap.lblOtherQTH.Visible = True
        frmMap.lblUserQTH.Visible = True

        frmMap.Refresh()
        bolSwapWW = False
    End Sub
    Private Sub TxtQTHLoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQTHLoc.KeyPress
        'Trap for error.
        On Error GoTo Err_TxtLoc_KeyPress
        Dim Zeichen = CStr(e.KeyChar)
        Dim ASCIIcode = Asc(Zeichen)
        Dim zStrg = UCase(Zeichen)


        Dim Ziffer1, Ziffer2, zz As Integer

        'Ziffer1: Heigher Chrakter
        'Ziffer2: Lower Chrakter (Untere Ziffer)
        Ziffer1 = Asc(Mid$(lbl1Digit.Text, 1, 1))
        ' The bounds are the codes of the first and last characters of the label text. They are
        ' exchanged if needed, so Ziffer1 is always the upper bound and Ziffer2 the lower.
        Ziffer2 = Asc(Mid$(lbl1Digit.Text, Len(lbl1Digit.Text), 1))
        If Ziffer1 < Ziffer2 Then
            zz = Ziffer1
            Ziffer1 = Ziffer2
            Ziffer2 = zz
        End If

        'Erste Ziffer (1-stellig) A-R
        If txtQTHLoc.Text = "" And
              ((Asc(zStrg) > Ziffer1) Or
              ((Asc(zStrg) <> 8) And (Asc(zStrg) < Ziffer2))) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        'Zweite Ziffer (2-stellig) A-R
        Ziffer1 = Asc(Mid$(lbl2Digit.Text, 1, 1))
        Ziffer2 = Asc(Mid$(lbl2Digit.Text, Len(lbl2Digit.Text), 1))
        If Ziffer1 < Ziffer2 Then
            zz = Ziffer1
            Ziffer1 = Ziffer2
            Ziffer2 = zz
        End If
        If Len(txtQTHLoc.Text) = 1 And
             ((Asc(zStrg) > Ziffer1) Or
             ((Asc(zStrg) <> 8) And (Asc(zStrg) < Ziffer2))) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        'Dritte Ziffer (3-stellig) 0-8
        Ziffer2 = 48
        Ziffer1 = 56
        If Len(txtQTHLoc.Text) = 2 And
           ((Asc(zStrg) > Ziffer1) Or
             ((Asc(zStrg) <> 8) And (Asc(zStrg) < Ziffer2))) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        Ziffer2 = 48
        Ziffer1 = 57
        If Len(txtQTHLoc.Text) = 3 And
           ((Asc(zStrg) > Ziffer1) Or
             ((Asc(zStrg) <> 8) And (Asc(zStrg) < Ziffer2))) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        'Fünfte Ziffer (5-stellig) a-h, j
        If Len(txtQTHLoc.Text) = 4 And
         (LCase(zStrg) = "a" Or LCase(zStrg) = "b" Or
         LCase(zStrg) = "c" Or LCase(zStrg) = "d" Or
         LCase(zStrg) = "e" Or LCase(zStrg) = "f" Or
         LCase(zStrg) = "g" Or LCase(zStrg) = "h" Or
         LCase(zStrg) = "j" Or
         (Asc(zStrg) = 8)) Then
            e.KeyChar = LCase(zStrg)
            Exit Sub
        End If
        If Len(txtQTHLoc.Text) = 4 And
        (LCase(zStrg) <> "a" And LCase(zStrg) <> "b" And
        LCase(zStrg) <> "c" And LCase(zStrg) <> "d" And
        LCase(zStrg) <> "e" And LCase(zStrg) <> "f" And
        LCase(zStrg) <> "g" And LCase(zStrg) <> "h" And
        LCase(zStrg) <> "j" And
        (Asc(zStrg) <> 8)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        'Wenn fünftes Zeichen dann keine Eingabe
        If Len(txtQTHLoc.Text) = 5 And (Asc(zStrg) <> 8) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        ' Any key not rejected above is stored in upper case.
        e.KeyChar = zStrg
        Exit Sub


' Any runtime error ends the handler silently. The key keeps whatever value it had when the error
' occurred.
Err_TxtLoc_KeyPress:
        Select Case Err.Number
            Case Else
                Exit Sub
        End Select
    End Sub
End Class
