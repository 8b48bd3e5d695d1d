' Filters keystrokes in the four coordinate boxes and reacts to text changes in the two locator
' boxes of the main form. The key handlers accept only digits, signs and the current decimal
' separator, plus the °, ' and double-quote marks in the degree-minute-second boxes. Each
' non-digit mark is allowed only once, and each handler raises a flag for its own box. The
' text-changed handlers convert a locator into decimal degrees, fill the coordinate, locator and
' OLC fields, place the position on frmMap and recompute distance and direction. Shared Boolean
' flags keep these handlers from running while another input is being processed, and each locator
' handler raises its own flag on entry and clears it on every exit path.
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Events"


    'BEREICH EVENTS EINGABEFELDER

#Region "INPUT EVENTS"

    'Тeaching 2 verschiedene Methoden zur Eingabe 
    'von Dezimalbrüchen (., bzw. ,).

    'Was bei der Eingabe von , bzw. . gemeint ist
    'wird weiter unten Geklärt.
    'Die Zahlen kommen in der Richtung Länge Breite (lb)
    'Die Zahlen kommen in der Richtung Breite Länge (bl)
    'Die Reihenfolge der Controls wegen den Tabindexes ...und Tabulator
    Private Sub TxtFGL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFGL.KeyPress
        ' Only this handler reloads sDT from lblDT; the other three key handlers use whatever
        ' value sDT still holds from an earlier assignment.
        BolC()
        sDT = lblDT.Text
        ' Both separator keys are mapped to the active one, so with sDT = "," typing "." yields
        ' ","; the second line cannot undo the first, because after the swap the key already
        ' equals sDT.
        If e.KeyChar = "." And sDT = "," Then e.KeyChar = ","
        If e.KeyChar = "," And sDT = "." Then e.KeyChar = "."
        ' A second separator, minus or plus is rejected: with "12,5" in the box, another "," gives
        ' InStr = 3, so the key is replaced by an empty character.
        If e.KeyChar = sDT And InStr(txtFGL.Text, sDT) > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "-" And InStr(txtFGL.Text, "-") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "+" And InStr(txtFGL.Text, "+") > 0 Then
            e.KeyChar = ""
        Else
            Select Case e.KeyChar
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                ' Backspace passes here so deleting still works, and it also counts as an edit of
                ' the box.
                Case "+", "-", sDT, ControlChars.Back
                ' Letters, spaces and all other keys are blanked, and the handler leaves before
                ' the edit flag is set.
                Case Else
                    e.KeyChar = ""
                    Exit Sub
            End Select
            ' bolLaengeGrad marks this box as being edited; TxtQTHLoc_TextChanged and
            ' TxtEL_TextChanged return at once while it is set, and nothing in this file clears
            ' it.
            bolLaengeGrad = True
        End If

    End Sub

    Private Sub TxtFGLgms_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFGLgms.KeyPress
        ' Unlike TxtFGL_KeyPress, this handler does not reread sDT from lblDT, so the separator
        ' check uses the shared value as it was last set.
        BolC()
        If e.KeyChar = "." And sDT = "," Then e.KeyChar = ","
        If e.KeyChar = "," And sDT = "." Then e.KeyChar = "."
        If e.KeyChar = sDT And InStr(txtFGLgms.Text, sDT) > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "°" And InStr(txtFGLgms.Text, "°") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "'" And InStr(txtFGLgms.Text, "'") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = Chr(34) And InStr(txtFGLgms.Text, Chr(34)) > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "-" And InStr(txtFGLgms.Text, "-") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "+" And InStr(txtFGLgms.Text, "+") > 0 Then
            e.KeyChar = ""
        Else
            Select Case e.KeyChar
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Case "+", "-", sDT, "°", "'", Chr(34), ControlChars.Back
                Case Else
                    e.KeyChar = ""
                    Exit Sub
            End Select
            ' This flag for the longitude DMS box blocks the locator handlers in the same way as
            ' bolLaengeGrad.
            bolLaengeGMS = True
        End If
    End Sub

    Private Sub TxtFGB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFGB.KeyPress
        ' This handler applies the same filter as TxtFGL_KeyPress to the latitude box, again
        ' relying on the sDT already held.
        BolC()
        If e.KeyChar = "." And sDT = "," Then e.KeyChar = ","
        If e.KeyChar = "," And sDT = "." Then e.KeyChar = "."
        If e.KeyChar = sDT And InStr(txtFGB.Text, sDT) > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "-" And InStr(txtFGB.Text, "-") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "+" And InStr(txtFGB.Text, "+") > 0 Then
            e.KeyChar = ""
        Else
            Select Case e.KeyChar
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Case "+", "-", sDT, ControlChars.Back
                Case Else
                    e.KeyChar = ""
                    Exit Sub
            End Select
            bolBreiteGrad = True
        End If
    End Sub

    Private Sub TxtFGBgms_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFGBgms.KeyPress
        ' This is the latitude counterpart of TxtFGLgms_KeyPress and follows identical rules.
        BolC()
        If e.KeyChar = "." And sDT = "," Then e.KeyChar = ","
        If e.KeyChar = "," And sDT = "." Then e.KeyChar = "."
        If e.KeyChar = sDT And InStr(txtFGBgms.Text, sDT) > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "°" And InStr(txtFGBgms.Text, "°") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "'" And InStr(txtFGBgms.Text, "'") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = Chr(34) And InStr(txtFGBgms.Text, Chr(34)) > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "-" And InStr(txtFGBgms.Text, "-") > 0 Then
            e.KeyChar = ""
        ElseIf e.KeyChar = "+" And InStr(txtFGBgms.Text, "+") > 0 Then
            e.KeyChar = ""
        Else
            Select Case e.KeyChar
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Case "+", "-", sDT, "°", "'", Chr(34), ControlChars.Back
                Case Else
                    e.KeyChar = ""
                    Exit Sub
            End Select
            bolBreiteGMS = True
        End If
    End Sub

#End Region

#Region "TEXTCHANGED EVENTS(Eingabe)"

    ' Wenn TexT Geändert wurde
    ' Bereich Ausgabefelder

    ' GROUP "Nur QRA Locator IN"

    Private Sub TxtQTHLoc_TextChanged(sender As Object, e As EventArgs) Handles txtQTHLoc.TextChanged
        'Тeaching
        'Qra Loc Prüfung
        'Breite und Länge errechnen
        'Qra Loc darstellen
        'Error ausgeben wenn Qra Loc falsch

        On Error GoTo Fehler
        ' The handler does nothing while the flag of any other input is set, so a text change in
        ' this box during another input's processing does not start a second conversion.
        If bolSwapWW = True Then Exit Sub
        If bolSplash Then Exit Sub
        If bolCBREG = True Then Exit Sub
        If bolReg = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolOLC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub

        ' The flag stays raised for the rest of the run; TxtEL_TextChanged checks it and returns
        ' while it is set.
        bolQTHLoc = True

        txtDistanceKM.Text = ""
        txtDistanceMI.Text = ""
        txtDirection.Text = ""
        TxtRDirection.Text = ""
        txtDistanceKM84.Text = ""
        txtDistanceMI84.Text = ""
        txtFL.Text = ""
        txtFGL.Text = ""
        txtFGB.Text = ""
        txtFGLgms.Text = ""
        txtFGBgms.Text = ""

        'Teaching
        '*****Qra Locator Überprüfen
        If bolSchonGeprueft = False Then
            ' Validation runs unless bolSchonGeprueft reports that the text was already checked;
            ' in that case the flag is consumed for this one change and the normal background is
            ' restored.
            If QRALoc_BitweiseTesten(txtQTHLoc.Text) = False Then
                ' A failed check paints the box red, empties all derived fields and clears
                ' bolQTHLoc before leaving, so the other handlers are no longer blocked.
                txtQTHLoc.BackColor = ColRed.BackColor
                txtDistanceKM.Text = ""
                txtDistanceMI.Text = ""
                txtDirection.Text = ""
                TxtRDirection.Text = ""
                txtDistanceKM84.Text = ""
                txtDistanceMI84.Text = ""
                txtFL.Text = ""
                txtOLC.Text = ""
                txtFGL.Text = ""
                txtFGB.Text = ""
                txtFGLgms.Text = ""
                txtFGBgms.Text = ""
                txtFGLgms.Text = ""
                txtFGBgms.Text = ""
                bolQTHLoc = False
                Exit Sub
            End If
        Else
            bolSchonGeprueft = False
            txtQTHLoc.BackColor = ColWin.BackColor
        End If
        ' Text that is empty, one or three characters long, or longer than five characters clears
        ' the outputs and hides the other station on the map, but execution continues to the
        ' length checks below.
        If txtQTHLoc.Text = "" Or Len(txtQTHLoc.Text) = 1 Or Len(txtQTHLoc.Text) = 3 Or Len(txtQTHLoc.Text) > 5 Then
            txtDistanceKM.Text = ""
            txtDistanceMI.Text = ""
            txtDirection.Text = ""
            txtOLC.Text = ""
            txtDistanceKM84.Text = ""
            txtDistanceMI84.Text = ""
            txtFL.Text = ""
            txtOLC.Text = ""
            txtFGL.Text = ""
            txtFGB.Text = ""
            txtFGLgms.Text = ""
            txtFGBgms.Text = ""
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
        End If

        'Teaching
        '2-stelliger Locator
        If Len(txtQTHLoc.Text) = 2 Then
            txtDistanceKM.Text = ""
            txtDistanceMI.Text = ""
            txtDirection.Text = ""
            txtDistanceKM84.Text = ""
            txtDistanceMI84.Text = ""
            txtFL.Text = ""
            txtFGL.Text = ""
            txtFGB.Text = ""
            txtFGLgms.Text = ""
            txtFGBgms.Text = ""
            ' A two-character field is converted on its own. The results are read back from dFLd
            ' and dFBd, and the locator and OLC texts are cut to four characters before the map
            ' and the distance are updated.
            QRALoc2DegDec(txtQTHLoc.Text)
            'dFBd intern dezimal Breite decimal bf decimalbreite (kommazahl)
            'dFLd intern dezimal Länge decimal lf decimallänge (kommazahl)
            txtFGLgms.Text = Dezimalgrad2GradMinuteSekunde(dFLd)
            txtFGBgms.Text = Dezimalgrad2GradMinuteSekunde(dFBd)
            txtFL.Text = Mid(LaengeBreite2Loc(dFLd, dFBd), 1, 4)
            txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 4)
            FLPositionieren(dFLd, dFBd)
            frmMap.Refresh()
            DistanceDirection()
            bolQTHLoc = False
            Exit Sub
        End If

        'Teaching
        'hier werden 4-stellige LOC's in Koordinaten und INT's umgewandelt
        Dim sQTHLoc As String
        Dim sQTHLoc4 As String = txtQTHLoc.Text
        If Len(sQTHLoc4) >= 4 Then
            ' hier wird gleich erstmal gecheckt ob Länge 80 + wenn ja, wird es auf 80 geändert
            If CInt(Mid$(sQTHLoc4, 3, 2)) > 80 Then
                sQTHLoc = Mid$(sQTHLoc4, 1, 2)
                sQTHLoc4 = sQTHLoc & "80"
            End If
            txtFL.Text = ""
            txtFGL.Text = ""
            txtFGB.Text = ""
            txtFGLgms.Text = ""
            txtFGBgms.Text = ""
            'Wenn nur 4-Stellig dann Alle GROß z. B. BP01
            If Len(sQTHLoc4) = 4 Then
                sQTHLoc4 = sQTHLoc4.ToUpper
            End If
            'Wenn 5 Stellig dann 4-Stellig GROß und letztes klein z. B. BP01a
            If Len(sQTHLoc4) = 5 Then
                ' Case is normalised before conversion, so "bp01A" becomes "BP01a".
                sQTHLoc4 = Mid(sQTHLoc4, 1, 4).ToUpper & Mid(sQTHLoc4, 5, 1).ToLower
            End If
            QRALoc2DegDec(sQTHLoc4)
            'dFB doppel Float bf decimalbreite (kommazahl)
            'dFL doppel Float lf decimallänge (kommazahl)
            txtFGLgms.Text = Dezimalgrad2GradMinuteSekunde(dFLd)
            txtFGBgms.Text = Dezimalgrad2GradMinuteSekunde(dFBd)
            txtFL.Text = LaengeBreite2Loc(dFLd, dFBd)
            FLPositionieren(dFLd, dFBd)
            frmMap.Refresh()
            DistanceDirection()
        End If

        ' The length of the box text, not of the clamped copy, decides how many characters of the
        ' OLC and locator texts are shown: six characters for a four- or five-character input.
        Select Case Len(txtQTHLoc.Text)
            Case 2
                txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 4)
                txtFL.Text = Mid(LaengeBreite2Loc(dFLd, dFBd), 1, 4)
            Case 4
                txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 6)
                txtFL.Text = Mid(LaengeBreite2Loc(dFLd, dFBd), 1, 6)
            Case 5
                txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 6)
                txtFL.Text = Mid(LaengeBreite2Loc(dFLd, dFBd), 1, 6)
        End Select

' This label is reached both by falling through after a normal run and by any runtime error, so
' the background, the error label and bolQTHLoc are reset in either case.
Fehler:

        txtQTHLoc.BackColor = ColWin.BackColor
        LblError.Text = ""
        bolQTHLoc = False
    End Sub

    ' GROUP "Locator 2"

    Private Sub TxtEL_TextChanged(sender As Object, e As EventArgs) Handles txtEL.TextChanged

        'Teaching 2
        'Fehler ausgeben, wenn falscher Locator Eingegeben.
        'Wenn richtiger Locator eingegeben Position darstellen und Entfernung berechnen
        On Error GoTo F

        ' Besides the shared flags, this handler also returns while bolQTHLoc is set, so it does
        ' not react while the first locator is being processed.
        If bolSwapWW = True Then Exit Sub
        If bolSplash Then Exit Sub
        If bolCBREG = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolReg = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolOLC = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub

        ' bolELOC blocks TxtQTHLoc_TextChanged until one of the exits below clears it.
        bolELOC = True

        If txtEL.Text = "" Then
            frmMap.lblUserQTH.Visible = False
            frmMap.Refresh()
        End If
        Dim t2E As String = ""
        ' Validation and the length checks use an upper-cased copy, while the conversion further
        ' down reads txtEL.Text as typed.
        t2E = txtEL.Text.ToUpper
        'Teaching, Prüfroutine Locator
        If WWLoc_BitweiseTesten(t2E) = False Then
            txtDistanceKM.Text = ""
            txtDistanceMI.Text = ""
            txtDistanceNM.Text = ""
            txtDistanceKM84.Text = ""
            txtDistanceMI84.Text = ""
            txtDistanceNM84.Text = ""
            txtDirection.Text = ""
            TxtRDirection.Text = ""
            frmMap.lblUserQTH.Visible = False
            txtEL.BackColor = ColRed.BackColor
            bolELOC = False
            Exit Sub
        Else
            txtEL.BackColor = ColWin.BackColor
        End If
        'Teaching
        'Fehler ausgeben
        If t2E = "" Or Len(t2E) = 1 Or Len(t2E) = 3 Or Len(t2E) = 5 Or Len(t2E) = 7 Or Len(t2E) = 9 Or Len(t2E) = 11 Then
            txtEL.BackColor = ColWin.BackColor
            txtDistanceKM.Text = ""
            txtDistanceMI.Text = ""
            txtDistanceNM.Text = ""
            txtDistanceKM84.Text = ""
            txtDistanceMI84.Text = ""
            txtDistanceNM84.Text = ""
            txtDirection.Text = ""
            TxtRDirection.Text = ""
            frmMap.lblUserQTH.Visible = False
            frmMap.Refresh()
        End If

        'Teaching
        'Berechnung starten, wenn und nur wenn Längen und breitengrade vorhanden sind
        If Len(t2E) = 2 Or Len(t2E) = 4 Or Len(t2E) = 6 Or Len(t2E) = 8 Or Len(t2E) = 10 Or Len(t2E) = 12 Then
            ' The distance needs the first station's decimal fields, and without them nothing is
            ' computed; bolELOC is cleared so the other fields are not blocked.
            If txtFGL.Text = "" Or txtFGB.Text = "" Then
                bolELOC = False
                Exit Sub
            End If
            ' hier steht drin was von 2 nach 1 und errechnet werden soll.  t2E 2. Locator EL
            dELd = Loc2Laenge(txtEL.Text)
            dEBd = Loc2Breite(txtEL.Text)
            DistanceDirection()
            ELPositionieren(t2E)
            frmMap.lblUserQTH.Visible = True
            frmMap.Refresh()
        Else
            frmMap.lblUserQTH.Visible = False
        End If
        ' The normal path ends here, so label F is reached only on an error.
        bolELOC = False
        Exit Sub

' On any runtime error the user marker is hidden and bolELOC is cleared, so a failed conversion
' does not leave the other handlers blocked.
F:
        frmMap.lblUserQTH.Visible = False
        bolELOC = False
    End Sub

#End Region

#End Region

End Class
