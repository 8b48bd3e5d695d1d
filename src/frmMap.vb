''' <summary>
''' Shows a world map with two position markers and lets the user pick one of 56 latitude-longitude
''' regions with radio buttons, writing the choice back to shared variables and to controls on
''' frmMain. On load it checks the button whose number matches the position of frmMain.cbRegion's
''' current text, then places lblOtherQTH and lblUserQTH from the locators in txtFL and txtEL.
''' Placement is a linear mapping of longitude onto 972 pixels and latitude onto 489 pixels. Each
''' region button's CheckedChanged handler returns early while any shared busy flag is set;
''' otherwise it stores the region number, label text and degree bounds, then calls BuchstabenLB (or
''' RegionZuordnen), QRALoc_Loeschen and Berechnen in that order. Berechnen turns frmMain.txtQTHLoc
''' into degrees, a rebuilt locator, a marker position and finally distance and bearing through
''' DistanceDirection.
''' </summary>
Public Class frmMap

    ''' <summary>
    ''' Runs when the map form opens: checks the radio button of the region currently named in
    ''' frmMain.cbRegion, then places the partner marker from txtFL and the own marker from txtEL,
    ''' colours both and repaints.
    ''' </summary>
    Private Sub frmMap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim LaengeOther, BreiteOther As Integer
        Dim LaengeUser, BreiteUser As Integer
        Dim yyB As Integer
        Dim xxL As Integer
        ' While bolMap is True, each rbN_CheckedChanged handler returns at its second guard, so
        ' checking a button below only marks it and does not rewrite cbRegion, the bounds or the
        ' results; the flag is cleared at the end of this handler.
        bolMap = True
        ' IndexOf returns the zero-based position of the current cbRegion text, so item 0 gives "1"
        ' and item 55 gives "56". If the text is not one of the items, IndexOf returns −1 and sReg
        ' becomes "0". No Case matches "0", so no button is checked.
        sReg = CStr(frmMain.cbRegion.Items.IndexOf(frmMain.cbRegion.Text) + 1)

        ' Compares sReg as text against "1" to "56" and checks the one matching button; the string
        ' from IndexOf + 1 can match at most one Case.
        Select Case sReg
            Case "1"
                rb1.Checked = True
            Case "2"
                rb2.Checked = True
            Case "3"
                rb3.Checked = True
            Case "4"
                rb4.Checked = True
            Case "5"
                rb5.Checked = True
            Case "6"
                rb6.Checked = True
            Case "7"
                rb7.Checked = True
            Case "8"
                rb8.Checked = True
            Case "9"
                rb9.Checked = True
            Case "10"
                rb10.Checked = True
            Case "11"
                rb11.Checked = True
            Case "12"
                rb12.Checked = True
            Case "13"
                rb13.Checked = True
            Case "14"
                rb14.Checked = True
            Case "15"
                rb15.Checked = True
            Case "16"
                rb16.Checked = True
            Case "17"
                rb17.Checked = True
            Case "18"
                rb18.Checked = True
            Case "19"
                rb19.Checked = True
            Case "20"
                rb20.Checked = True
            Case "21"
                rb21.Checked = True
            Case "22"
                rb22.Checked = True
            Case "23"
                rb23.Checked = True
            Case "24"
                rb24.Checked = True
            Case "25"
                rb25.Checked = True
            Case "26"
                rb26.Checked = True
            Case "27"
                rb27.Checked = True
            Case "28"
                rb28.Checked = True
            Case "29"
                rb29.Checked = True
            Case "30"
                rb30.Checked = True
            Case "31"
                rb31.Checked = True
            Case "32"
                rb32.Checked = True
            Case "33"
                rb33.Checked = True
            Case "34"
                rb34.Checked = True
            Case "35"
                rb35.Checked = True
            Case "36"
                rb36.Checked = True
            Case "37"
                rb37.Checked = True
            Case "38"
                rb38.Checked = True
            Case "39"
                rb39.Checked = True
            Case "40"
                rb40.Checked = True
            Case "41"
                rb41.Checked = True
            Case "42"
                rb42.Checked = True
            Case "43"
                rb43.Checked = True
            Case "44"
                rb44.Checked = True
            Case "45"
                rb45.Checked = True
            Case "46"
                rb46.Checked = True
            Case "47"
                rb47.Checked = True
            Case "48"
                rb48.Checked = True
            Case "49"
                rb49.Checked = True
            Case "50"
                rb50.Checked = True
            Case "51"
                rb51.Checked = True
            Case "52"
                rb52.Checked = True
            Case "53"
                rb53.Checked = True
            Case "54"
                rb54.Checked = True
            Case "55"
                rb55.Checked = True
            Case "56"
                rb56.Checked = True
        End Select

        ' Longitude and latitude of the partner locator in frmMain.txtFL; they are held in Integer
        ' variables, so the marker lands on whole degrees.
        LaengeOther = Loc2Laenge(frmMain.txtFL.Text)
        BreiteOther = Loc2Breite(frmMain.txtFL.Text)

        ' Latitude 90 maps to the top and −90 to the bottom of a 489-pixel height, minus 5: for
        ' 50° N, 40 × 489 / 180 − 5 ≈ 103.7, which CInt rounds to 104.
        yyB = CInt((90 - BreiteOther) * 489 / 180 - 5)
        ' Longitude −180 maps to the left and 180 to the right of a 972-pixel width, minus 5: for
        ' 10° E, 190 × 972 / 360 − 5 = 508.
        xxL = CInt((LaengeOther + 180) * 972 / 360 - 5)

        ' Location, Top and Left all receive the same point, so the label's top-left corner ends
        ' at (xxL, yyB) in its parent's coordinates.
        lblOtherQTH.Location = New Point(xxL, yyB)
        lblOtherQTH.Top = yyB
        lblOtherQTH.Left = xxL
        ' The partner marker takes the shared colour colB; the own marker below takes colA.
        lblOtherQTH.BackColor = colB

        ' Same conversion for the own locator in frmMain.txtEL; yyB and xxL are reused for it.
        LaengeUser = Loc2Laenge(frmMain.txtEL.Text)
        BreiteUser = Loc2Breite(frmMain.txtEL.Text)

        ' At the extremes 90° N gives y = −5 and 180° W gives x = −5, so a marker at the map's
        ' corner starts 5 pixels outside it.
        yyB = CInt((90 - BreiteUser) * 489 / 180 - 5)
        xxL = CInt((LaengeUser + 180) * 972 / 360 - 5)

        lblUserQTH.Location = New Point(xxL, yyB)
        lblUserQTH.Top = yyB
        lblUserQTH.Left = xxL
        lblUserQTH.BackColor = colA

        ' Refresh invalidates the form and repaints it at once, so both markers show in their new
        ' places before bolMap is cleared.
        Refresh()
        ' From here on, clicks on region buttons run their handlers fully.
        bolMap = False
    End Sub

    'Eigenen Loc anzeigen
    Private Sub ELPositionieren(EigenLoc As String)
        ' Places only the own marker lblUserQTH, taking the locator from frmMain.txtEL and using
        ' the same degree-to-pixel formula as Load; its colour and visibility stay unchanged.
        Dim LaengeEig, BreiteEig As Integer
        Dim yyB As Integer
        Dim xxL As Integer

        LaengeEig = Loc2Laenge(frmMain.txtEL.Text)
        BreiteEig = Loc2Breite(frmMain.txtEL.Text)

        ' For 0°, 0° this gives y = 90 × 489 / 180 − 5 = 239.5, which CInt rounds to even, 240,
        ' and x = 180 × 2.7 − 5 = 481.
        yyB = CInt((90 - BreiteEig) * 489 / 180 - 5)
        xxL = CInt((LaengeEig + 180) * 972 / 360 - 5)

        lblUserQTH.Location = New Point(xxL, yyB)
        lblUserQTH.Top = yyB
        lblUserQTH.Left = xxL
    End Sub

    ''' <summary>
    ''' Clears the partner locator and every value derived from it, and hides its marker, when the
    ''' locator's first character is not in frmMain.lbl1Digit's text or its second is not in
    ''' lbl2Digit's text.
    ''' </summary>
    Private Overloads Sub QRALoc_Loeschen()
        ' InStr returns 0 when the character is not found, and under loose typing False compares
        ' as 0, so each half is True exactly on a miss; Or evaluates both halves. Example: with
        ' lbl1Digit showing "JK" and the locator "AB12", "A" is not found and the fields are
        ' cleared.
        If InStr(frmMain.lbl1Digit.Text, Mid(frmMain.txtQTHLoc.Text, 1, 1)) = False Or InStr(frmMain.lbl2Digit.Text, Mid(frmMain.txtQTHLoc.Text, 2, 1)) = False Then
            ' Emptying txtQTHLoc makes Berechnen skip its work when the region handlers call it
            ' right after this.
            frmMain.txtQTHLoc.Text = ""
            frmMain.txtFL.Text = ""
            frmMain.txtFGL.Text = ""
            frmMain.txtFGB.Text = ""
            frmMain.txtFGLgms.Text = ""
            frmMain.txtFGBgms.Text = ""
            frmMain.txtDistanceKM.Text = ""
            frmMain.txtDistanceMI.Text = ""
            frmMain.txtDirection.Text = ""
            ' Only the partner marker is hidden; the own marker is untouched. FLPositionieren
            ' makes it visible again once a locator passes the same letter test.
            lblOtherQTH.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Region 1 is the top-left cell of an 8-column by 7-row grid numbered row × 8 + column + 1,
    ''' row 0 in the north and column 0 in the west: row 0 (66° N to 90° N), column 0 (180° W to
    ''' 156° W) gives 0 × 8 + 0 + 1 = 1.
    ''' </summary>
    Private Sub rb1_CheckedChanged(sender As Object, e As EventArgs) Handles rb1.CheckedChanged
        ' Returns at once while any of these shared flags is True; Load holds bolMap True while it
        ' checks the starting button, so that check does not rewrite the region or recompute.
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        ' bolReg stays True for the rest of the handler and is set back to False only after all
        ' three calls below have returned.
        bolReg = True

        sReg = "1"
        ' Load finds this text with Items.IndexOf, so it must equal cbRegion's item 0 exactly for
        ' rb1 to be checked when the map opens again; any other text yields index −1 and no
        ' button.
        frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  66° N <= Latitude < 90° N"
        ' Bounds in degrees, west and south negative: this column is 24° wide (−180 to −156) and
        ' the row 24° high (66 to 90); the label text shows lower bounds inclusive and upper
        ' bounds exclusive.
        dLmin = -180
        dLmax = -156
        dBmin = 66
        dBmax = 90

        ' Runs before QRALoc_Loeschen, which tests the locator's first two characters against the
        ' frmMain.lbl1Digit and lbl2Digit text as it stands after this call.
        BuchstabenLB(sReg)
        ' If the locator fails the letter test, txtQTHLoc is emptied here, and Berechnen then
        ' finds it empty and leaves the result fields blank.
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 2: row 0 (66° N to 90° N), column 1 (156° W to 104° W), so 0 × 8 + 1 + 1 = 2; inner
    ''' columns are 52° wide, against 24° for the two edge columns.
    ''' </summary>
    Private Sub rb2_CheckedChanged(sender As Object, e As EventArgs) Handles rb2.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "2"
        frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  66° N <= Latitude < 90° N"
        dLmin = -156
        dLmax = -104
        dBmin = 66
        dBmax = 90

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 3: row 0, column 2 (104° W to 52° W), giving 0 × 8 + 2 + 1 = 3; on the map this cell
    ''' spans x 205.2 to 345.6 before the 5-pixel shift.
    ''' </summary>
    Private Sub rb3_CheckedChanged(sender As Object, e As EventArgs) Handles rb3.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "3"
        frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  66° N <= Latitude < 90° N"
        dLmin = -104
        dLmax = -52
        dBmin = 66
        dBmax = 90

        RegionZuordnen(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 4: row 0, column 3 (52° W to 0°), so 0 × 8 + 3 + 1 = 4; a marker in it lands between
    ''' x 345.6 and 486 before the shift, since (−52 + 180) × 972 / 360 = 345.6.
    ''' </summary>
    Private Sub rb4_CheckedChanged(sender As Object, e As EventArgs) Handles rb4.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "4"
        frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  66° N <= Latitude < 90° N"
        dLmin = -52
        dLmax = 0
        dBmin = 66
        dBmax = 90

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 5: row 0, column 4 (0° to 52° E), so 0 × 8 + 4 + 1 = 5; longitude 0 maps to x = 180 ×
    ''' 972 / 360 − 5 = 481, this cell's left edge on the map.
    ''' </summary>
    Private Sub rb5_CheckedChanged(sender As Object, e As EventArgs) Handles rb5.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "5"
        frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  66° N <= Latitude < 90° N"
        dLmin = 0
        dLmax = 52
        dBmin = 66
        dBmax = 90

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 6: row 0, column 5 (52° E to 104° E), so 0 × 8 + 5 + 1 = 6; in pixels the cell spans
    ''' x 626.4 to 766.8 before the shift.
    ''' </summary>
    Private Sub rb6_CheckedChanged(sender As Object, e As EventArgs) Handles rb6.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        If bolCBREG = True Then Exit Sub
        sReg = "6"
        frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  66° N <= Latitude < 90° N"
        dLmin = 52
        dLmax = 104
        dBmin = 66
        dBmax = 90

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 7: row 0, column 6 (104° E to 156° E), so 0 × 8 + 6 + 1 = 7; x runs from 766.8 to
    ''' 907.2 before the 5-pixel shift.
    ''' </summary>
    Private Sub rb7_CheckedChanged(sender As Object, e As EventArgs) Handles rb7.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "7"
        frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  66° N <= Latitude < 90° N"
        dLmin = 104
        dLmax = 156
        dBmin = 66
        dBmax = 90

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 8 closes the northern row: column 7 (156° E to 180° E) gives 0 × 8 + 7 + 1 = 8, and
    ''' 180° E maps to x = 360 × 972 / 360 − 5 = 967, the right edge.
    ''' </summary>
    Private Sub rb8_CheckedChanged(sender As Object, e As EventArgs) Handles rb8.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "8"
        frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  66° N <= Latitude < 90° N"
        dLmin = 156
        dLmax = 180
        dBmin = 66
        dBmax = 90

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 9 starts the second row: row 1 (40° N to 66° N), column 0, so 1 × 8 + 0 + 1 = 9; from
    ''' this row on every band is 26° high, only the northern row being 24°.
    ''' </summary>
    Private Sub rb9_CheckedChanged(sender As Object, e As EventArgs) Handles rb9.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "9"
        frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  40° N <= Latitude < 66° N"
        dLmin = -180
        dLmax = -156
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 10: row 1, column 1 (156° W to 104° W), so 1 × 8 + 1 + 1 = 10; its latitudes map to y
    ''' between 65.2 and 135.8 before the shift, since (90 − 66) × 489 / 180 = 65.2.
    ''' </summary>
    Private Sub rb10_CheckedChanged(sender As Object, e As EventArgs) Handles rb10.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "10"
        frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  40° N <= Latitude < 66° N"
        dLmin = -156
        dLmax = -104
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 11: row 1, column 2 (104° W to 52° W), so 1 × 8 + 2 + 1 = 11; dBmin 40 maps to y = 50
    ''' × 489 / 180 − 5 ≈ 130.8, the cell's lower edge on screen.
    ''' </summary>
    Private Sub rb11_CheckedChanged(sender As Object, e As EventArgs) Handles rb11.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "11"
        frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  40° N <= Latitude < 66° N"
        dLmin = -104
        dLmax = -52
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 12: row 1, column 3 (52° W to 0°), so 1 × 8 + 3 + 1 = 12; its dLmax 0 is also region
    ''' 13's dLmin, and the label's strict upper bound puts 0° itself in region 13.
    ''' </summary>
    Private Sub rb12_CheckedChanged(sender As Object, e As EventArgs) Handles rb12.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "12"
        frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  40° N <= Latitude < 66° N"
        dLmin = -52
        dLmax = 0
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 13: row 1, column 4 (0° to 52° E), so 1 × 8 + 4 + 1 = 13; a point at 10° E, 50° N
    ''' falls here and maps to x = 190 × 2.7 − 5 = 508 and y = 40 × 489 / 180 − 5 ≈ 103.7, rounded
    ''' to 104.
    ''' </summary>
    Private Sub rb13_CheckedChanged(sender As Object, e As EventArgs) Handles rb13.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "13"
        frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  40° N <= Latitude < 66° N"
        dLmin = 0
        dLmax = 52
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 14: row 1, column 5 (52° E to 104° E), so 1 × 8 + 5 + 1 = 14; it spans 52° by 26°,
    ''' like every cell outside the two edge columns and the top row.
    ''' </summary>
    Private Sub rb14_CheckedChanged(sender As Object, e As EventArgs) Handles rb14.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolSwapWW = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "14"
        frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  40° N <= Latitude < 66° N"
        dLmin = 52
        dLmax = 104
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 15: row 1, column 6 (104° E to 156° E), so 1 × 8 + 6 + 1 = 15; y runs from 65.2 to
    ''' 135.8 and x from 766.8 to 907.2 before the shift.
    ''' </summary>
    Private Sub rb15_CheckedChanged(sender As Object, e As EventArgs) Handles rb15.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "15"
        frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  40° N <= Latitude < 66° N"
        dLmin = 104
        dLmax = 156
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 16: row 1, column 7 (156° E to 180° E), so 1 × 8 + 7 + 1 = 16; with 24° edge columns
    ''' the eight columns cover 24 + 6 × 52 + 24 = 360°.
    ''' </summary>
    Private Sub rb16_CheckedChanged(sender As Object, e As EventArgs) Handles rb16.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "16"
        frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  40° N <= Latitude < 66° N"
        dLmin = 156
        dLmax = 180
        dBmin = 40
        dBmax = 66

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 17 begins row 2 (14° N to 40° N) at column 0, so 2 × 8 + 0 + 1 = 17; y for this row
    ''' lies between 135.8 and 206.5 before the shift.
    ''' </summary>
    Private Sub rb17_CheckedChanged(sender As Object, e As EventArgs) Handles rb17.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "17"
        frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  14° N <= Latitude < 40° N"
        dLmin = -180
        dLmax = -156
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 18: row 2, column 1 (156° W to 104° W), so 2 × 8 + 1 + 1 = 18; x runs from 64.8 to
    ''' 205.2 before the shift.
    ''' </summary>
    Private Sub rb18_CheckedChanged(sender As Object, e As EventArgs) Handles rb18.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "18"
        frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  14° N <= Latitude < 40° N"
        dLmin = -156
        dLmax = -104
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 19: row 2, column 2 (104° W to 52° W), so 2 × 8 + 2 + 1 = 19; its left edge is (−104
    ''' + 180) × 2.7 = 205.2 pixels before the shift.
    ''' </summary>
    Private Sub rb19_CheckedChanged(sender As Object, e As EventArgs) Handles rb19.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "19"
        frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  14° N <= Latitude < 40° N"
        dLmin = -104
        dLmax = -52
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 20: row 2, column 3 (52° W to 0°), so 2 × 8 + 3 + 1 = 20; the cell is 52° wide and
    ''' 26° high.
    ''' </summary>
    Private Sub rb20_CheckedChanged(sender As Object, e As EventArgs) Handles rb20.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "20"
        frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  14° N <= Latitude < 40° N"
        dLmin = -52
        dLmax = 0
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 21: row 2, column 4 (0° to 52° E), so 2 × 8 + 4 + 1 = 21; x runs from 486 to 626.4
    ''' and y from 135.8 to 206.5 before the shift.
    ''' </summary>
    Private Sub rb21_CheckedChanged(sender As Object, e As EventArgs) Handles rb21.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "21"
        frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  14° N <= Latitude < 40° N"
        dLmin = 0
        dLmax = 52
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 22: row 2, column 5 (52° E to 104° E), so 2 × 8 + 5 + 1 = 22.
    ''' </summary>
    Private Sub rb22_CheckedChanged(sender As Object, e As EventArgs) Handles rb22.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "22"
        frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  14° N <= Latitude < 40° N"
        dLmin = 52
        dLmax = 104
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 23: row 2, column 6 (104° E to 156° E), so 2 × 8 + 6 + 1 = 23; the cell spans x 766.8
    ''' to 907.2 and y 135.8 to 206.5 before the shift.
    ''' </summary>
    Private Sub rb23_CheckedChanged(sender As Object, e As EventArgs) Handles rb23.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "23"
        frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  14° N <= Latitude < 40° N"
        dLmin = 104
        dLmax = 156
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 24: row 2, column 7 (156° E to 180° E), so 2 × 8 + 7 + 1 = 24; this edge column
    ''' covers 24° of longitude, only 64.8 pixels of width.
    ''' </summary>
    Private Sub rb24_CheckedChanged(sender As Object, e As EventArgs) Handles rb24.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "24"
        frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  14° N <= Latitude < 40° N"
        dLmin = 156
        dLmax = 180
        dBmin = 14
        dBmax = 40

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 25 begins row 3, the only band that crosses the equator (12° S to 14° N), so dBmin is
    ''' −12 and 3 × 8 + 0 + 1 = 25; latitude 0 maps to y = 90 × 489 / 180 − 5 = 239.5, which CInt
    ''' rounds to even, 240.
    ''' </summary>
    Private Sub rb25_CheckedChanged(sender As Object, e As EventArgs) Handles rb25.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "25"
        frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  12° S <= Latitude < 14° N"
        dLmin = -180
        dLmax = -156
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 26: row 3 (12° S to 14° N), column 1, so 3 × 8 + 1 + 1 = 26; south latitudes are
    ''' negative, so 12° S is stored as dBmin = −12.
    ''' </summary>
    Private Sub rb26_CheckedChanged(sender As Object, e As EventArgs) Handles rb26.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "26"
        frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  12° S <= Latitude < 14° N"
        dLmin = -156
        dLmax = -104
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 27: row 3, column 2 (104° W to 52° W), so 3 × 8 + 2 + 1 = 27; y runs from 206.5 to
    ''' 277.1 before the shift.
    ''' </summary>
    Private Sub rb27_CheckedChanged(sender As Object, e As EventArgs) Handles rb27.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "27"
        frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  12° S <= Latitude < 14° N"
        dLmin = -104
        dLmax = -52
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 28: row 3, column 3 (52° W to 0°), so 3 × 8 + 3 + 1 = 28; the point 0°, 0° belongs to
    ''' region 29 instead, because this cell's upper longitude bound is exclusive.
    ''' </summary>
    Private Sub rb28_CheckedChanged(sender As Object, e As EventArgs) Handles rb28.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "28"
        frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  12° S <= Latitude < 14° N"
        dLmin = -52
        dLmax = 0
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 29: row 3, column 4 (0° to 52° E), so 3 × 8 + 4 + 1 = 29; it contains 0°, 0°, which
    ''' maps to x 481 and y 240.
    ''' </summary>
    Private Sub rb29_CheckedChanged(sender As Object, e As EventArgs) Handles rb29.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "29"
        frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  12° S <= Latitude < 14° N"
        dLmin = 0
        dLmax = 52
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 30: row 3, column 5 (52° E to 104° E), so 3 × 8 + 5 + 1 = 30; the band is 14 − (−12)
    ''' = 26° high like the rows around it.
    ''' </summary>
    Private Sub rb30_CheckedChanged(sender As Object, e As EventArgs) Handles rb30.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "30"
        frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  12° S <= Latitude < 14° N"
        dLmin = 52
        dLmax = 104
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 31: row 3, column 6 (104° E to 156° E), so 3 × 8 + 6 + 1 = 31; x runs from 766.8 to
    ''' 907.2 before the shift.
    ''' </summary>
    Private Sub rb31_CheckedChanged(sender As Object, e As EventArgs) Handles rb31.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "31"
        frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  12° S <= Latitude < 14° N"
        dLmin = 104
        dLmax = 156
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 32: row 3, column 7 (156° E to 180° E), so 3 × 8 + 7 + 1 = 32; it is the last cell
    ''' whose band reaches north of the equator.
    ''' </summary>
    Private Sub rb32_CheckedChanged(sender As Object, e As EventArgs) Handles rb32.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "32"
        frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  12° S <= Latitude < 14° N"
        dLmin = 156
        dLmax = 180
        dBmin = -12
        dBmax = 14

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 33 begins row 4 (38° S to 12° S), the first band wholly south, so both latitude
    ''' bounds are negative: 4 × 8 + 0 + 1 = 33. Being Public, this handler can also be called from
    ''' outside the form, and it then runs the same guards.
    ''' </summary>
    Public Sub rb33_CheckedChanged(sender As Object, e As EventArgs) Handles rb33.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "33"
        frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  38° S <= Latitude < 12° S"
        dLmin = -180
        dLmax = -156
        dBmin = -38
        dBmax = -12
        ' Same order as in the other handlers: letter lists, locator check, then recalculation.
        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 34: row 4 (38° S to 12° S), column 1, so 4 × 8 + 1 + 1 = 34; y runs from 277.1 to
    ''' 347.7 before the shift.
    ''' </summary>
    Private Sub rb34_CheckedChanged(sender As Object, e As EventArgs) Handles rb34.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "34"
        frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  38° S <= Latitude < 12° S"
        dLmin = -156
        dLmax = -104
        dBmin = -38
        dBmax = -12

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 35: row 4, column 2 (104° W to 52° W), so 4 × 8 + 2 + 1 = 35; x runs from 205.2 to
    ''' 345.6 before the shift.
    ''' </summary>
    Private Sub rb35_CheckedChanged(sender As Object, e As EventArgs) Handles rb35.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "35"
        frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  38° S <= Latitude < 12° S"
        dLmin = -104
        dLmax = -52
        dBmin = -38
        dBmax = -12

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 36: row 4, column 3 (52° W to 0°), so 4 × 8 + 3 + 1 = 36; dBmax −12 lies above dBmin
    ''' −38, giving the usual 26° band.
    ''' </summary>
    Private Sub rb36_CheckedChanged(sender As Object, e As EventArgs) Handles rb36.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "36"
        frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  38° S <= Latitude < 12° S"
        dLmin = -52
        dLmax = 0
        dBmin = -38
        dBmax = -12

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 37: row 4, column 4 (0° to 52° E), so 4 × 8 + 4 + 1 = 37; x runs from 486 to 626.4
    ''' before the shift.
    ''' </summary>
    Private Sub rb37_CheckedChanged(sender As Object, e As EventArgs) Handles rb37.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "37"
        frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  38° S <= Latitude < 12° S"
        dLmin = 0
        dLmax = 52
        dBmin = -38
        dBmax = -12

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 38: row 4, column 5 (52° E to 104° E), so 4 × 8 + 5 + 1 = 38.
    ''' </summary>
    Private Sub rb38_CheckedChanged(sender As Object, e As EventArgs) Handles rb38.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "38"
        frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  38° S <= Latitude < 12° S"
        dLmin = 52
        dLmax = 104
        dBmin = -38
        dBmax = -12

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 39: row 4, column 6 (104° E to 156° E), so 4 × 8 + 6 + 1 = 39.
    ''' </summary>
    Private Sub rb39_CheckedChanged(sender As Object, e As EventArgs) Handles rb39.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "39"
        frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  38° S <= Latitude < 12° S"
        dLmin = 104
        dLmax = 156
        dBmin = -38
        dBmax = -12

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 40: row 4, column 7 (156° E to 180° E), so 4 × 8 + 7 + 1 = 40; x runs from 907.2 to
    ''' 972 before the shift.
    ''' </summary>
    Private Sub rb40_CheckedChanged(sender As Object, e As EventArgs) Handles rb40.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "40"
        frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  38° S <= Latitude < 12° S"
        dLmin = 156
        dLmax = 180
        dBmin = -38
        dBmax = -12

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 41 begins row 5 (64° S to 38° S) at column 0, so 5 × 8 + 0 + 1 = 41; y runs from
    ''' 347.7 to 418.4 before the shift.
    ''' </summary>
    Private Sub rb41_CheckedChanged(sender As Object, e As EventArgs) Handles rb41.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "41"
        frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  64° S <= Latitude < 38° S"
        dLmin = -180
        dLmax = -156
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 42: row 5, column 1 (156° W to 104° W), so 5 × 8 + 1 + 1 = 42; x runs from 64.8 to
    ''' 205.2 before the shift.
    ''' </summary>
    Private Sub rb42_CheckedChanged(sender As Object, e As EventArgs) Handles rb42.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "42"
        frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  64° S <= Latitude < 38° S"
        dLmin = -156
        dLmax = -104
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 43: row 5, column 2 (104° W to 52° W), so 5 × 8 + 2 + 1 = 43.
    ''' </summary>
    Private Sub rb43_CheckedChanged(sender As Object, e As EventArgs) Handles rb43.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "43"
        frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  64° S <= Latitude < 38° S"
        dLmin = -104
        dLmax = -52
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 44: row 5, column 3 (52° W to 0°), so 5 × 8 + 3 + 1 = 44.
    ''' </summary>
    Private Sub rb44_CheckedChanged(sender As Object, e As EventArgs) Handles rb44.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "44"
        frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  64° S <= Latitude < 38° S"
        dLmin = -52
        dLmax = 0
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 45: row 5, column 4 (0° to 52° E), so 5 × 8 + 4 + 1 = 45; a point at 20° E, 50° S
    ''' maps to x = 200 × 2.7 − 5 = 535 and y = 140 × 489 / 180 − 5 ≈ 375.3, rounded to 375.
    ''' </summary>
    Private Sub rb45_CheckedChanged(sender As Object, e As EventArgs) Handles rb45.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "45"
        frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  64° S <= Latitude < 38° S"
        dLmin = 0
        dLmax = 52
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 46: row 5, column 5 (52° E to 104° E), so 5 × 8 + 5 + 1 = 46.
    ''' </summary>
    Private Sub rb46_CheckedChanged(sender As Object, e As EventArgs) Handles rb46.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "46"
        frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  64° S <= Latitude < 38° S"
        dLmin = 52
        dLmax = 104
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 47: row 5, column 6 (104° E to 156° E), so 5 × 8 + 6 + 1 = 47.
    ''' </summary>
    Private Sub rb47_CheckedChanged(sender As Object, e As EventArgs) Handles rb47.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "47"
        frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  64° S <= Latitude < 38° S"
        dLmin = 104
        dLmax = 156
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 48: row 5, column 7 (156° E to 180° E), so 5 × 8 + 7 + 1 = 48.
    ''' </summary>
    Private Sub rb48_CheckedChanged(sender As Object, e As EventArgs) Handles rb48.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "48"
        frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  64° S <= Latitude < 38° S"
        dLmin = 156
        dLmax = 180
        dBmin = -64
        dBmax = -38

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 49 begins the southern row 6 (90° S to 64° S), so 6 × 8 + 0 + 1 = 49; latitude −90
    ''' maps to y = 180 × 489 / 180 − 5 = 484, the bottom edge.
    ''' </summary>
    Private Sub rb49_CheckedChanged(sender As Object, e As EventArgs) Handles rb49.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "49"
        frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  90° S <= Latitude < 64° S"
        dLmin = -180
        dLmax = -156
        ' −90 is the south pole; with −64 above it this row is 26° high, like every row except the
        ' northern one.
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 50: row 6, column 1 (156° W to 104° W), so 6 × 8 + 1 + 1 = 50; y runs from 418.4 to
    ''' 489 before the shift.
    ''' </summary>
    Private Sub rb50_CheckedChanged(sender As Object, e As EventArgs) Handles rb50.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "50"
        frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  90° S <= Latitude < 64° S"
        dLmin = -156
        dLmax = -104
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 51: row 6, column 2 (104° W to 52° W), so 6 × 8 + 2 + 1 = 51.
    ''' </summary>
    Private Sub rb51_CheckedChanged(sender As Object, e As EventArgs) Handles rb51.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "51"
        frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  90° S <= Latitude < 64° S"
        dLmin = -104
        dLmax = -52
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 52: row 6, column 3 (52° W to 0°), so 6 × 8 + 3 + 1 = 52.
    ''' </summary>
    Private Sub rb52_CheckedChanged(sender As Object, e As EventArgs) Handles rb52.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "52"
        frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  90° S <= Latitude < 64° S"
        dLmin = -52
        dLmax = 0
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 53: row 6, column 4 (0° to 52° E), so 6 × 8 + 4 + 1 = 53.
    ''' </summary>
    Private Sub rb53_CheckedChanged(sender As Object, e As EventArgs) Handles rb53.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "53"
        frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  90° S <= Latitude < 64° S"
        dLmin = 0
        dLmax = 52
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 54: row 6, column 5 (52° E to 104° E), so 6 × 8 + 5 + 1 = 54.
    ''' </summary>
    Private Sub rb54_CheckedChanged(sender As Object, e As EventArgs) Handles rb54.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "54"
        frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  90° S <= Latitude < 64° S"
        dLmin = 52
        dLmax = 104
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 55: row 6, column 6 (104° E to 156° E), so 6 × 8 + 6 + 1 = 55.
    ''' </summary>
    Private Sub rb55_CheckedChanged(sender As Object, e As EventArgs) Handles rb55.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "55"
        frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  90° S <= Latitude < 64° S"
        dLmin = 104
        dLmax = 156
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Region 56 is the bottom-right cell: row 6, column 7 gives 6 × 8 + 7 + 1 = 56, the highest
    ''' number Load's Select Case handles.
    ''' </summary>
    Private Sub rb56_CheckedChanged(sender As Object, e As EventArgs) Handles rb56.CheckedChanged
        If bolSwapWW = True Then Exit Sub
        If bolMap = True Then Exit Sub
        If bolLaengeGMS = True Then Exit Sub
        If bolBreiteGMS = True Then Exit Sub
        If bolLaengeGrad = True Then Exit Sub
        If bolBreiteGrad = True Then Exit Sub
        If bolFLOC = True Then Exit Sub
        If bolELOC = True Then Exit Sub
        If bolQTHLoc = True Then Exit Sub
        If bolCBREG = True Then Exit Sub
        bolReg = True

        sReg = "56"
        ' Must equal cbRegion's item at index 55 for Load to check rb56 again.
        frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  90° S <= Latitude < 64° S"
        dLmin = 156
        dLmax = 180
        dBmin = -90
        dBmax = -64

        BuchstabenLB(sReg)
        QRALoc_Loeschen()
        Berechnen()
        bolReg = False
    End Sub

    ''' <summary>
    ''' Recomputes everything derived from the partner locator in frmMain.txtQTHLoc: decimal
    ''' degrees, degree-minute-second text, the locator in txtFL, the marker position, and the
    ''' distance and bearing. An empty txtQTHLoc leaves all fields as they are.
    ''' </summary>
    Private Sub Berechnen()
        If (frmMain.txtQTHLoc.Text = "") = False Then
            'Berechnen
            frmMain.txtFGL.Text = ""
            ' The derived fields are blanked before QRALoc2DegDec runs, so the previous locator's
            ' results are gone before the new ones are written.
            frmMain.txtFGB.Text = ""
            frmMain.txtFGLgms.Text = ""
            frmMain.txtFGBgms.Text = ""
            frmMain.txtDistanceKM.Text = ""
            frmMain.txtDistanceMI.Text = ""
            frmMain.txtDirection.Text = ""

            ' The CDbl reads below need txtFGL and txtFGB to hold numbers after this call: they
            ' were blanked just above, and CDbl of an empty string raises InvalidCastException.
            QRALoc2DegDec(frmMain.txtQTHLoc.Text)

            ' Converts the decimal degrees into degree-minute-second text, longitude first, then
            ' latitude.
            frmMain.txtFGLgms.Text = Dezimalgrad2GradMinuteSekunde(CDbl(frmMain.txtFGL.Text))
            frmMain.txtFGBgms.Text = Dezimalgrad2GradMinuteSekunde(CDbl(frmMain.txtFGB.Text))
            ' Rebuilds the partner locator from the decimal degrees into txtFL, which
            ' DistanceDirection reads next.
            frmMain.txtFL.Text = LaengeBreite2Loc(CDbl(frmMain.txtFGL.Text), CDbl(frmMain.txtFGB.Text))

            ' Places lblOtherQTH for these degrees, or hides it when txtQTHLoc fails the letter
            ' test.
            FLPositionieren(CDbl(frmMain.txtFGL.Text), CDbl(frmMain.txtFGB.Text))
            ' Repaints the form with the moved marker before the distance and bearing are
            ' computed.
            Refresh()

            'Entfernungsanzeige
            DistanceDirection()
        End If
    End Sub

    ''' <summary>
    ''' Shows the partner marker at the given decimal degrees, applying the same letter test as
    ''' QRALoc_Loeschen to txtQTHLoc: a miss hides the marker and skips placement.
    ''' </summary>
    Private Sub FLPositionieren(dLaenge As Double, dBreite As Double)
        Dim xxL As Integer
        Dim yyB As Integer

        If InStr(frmMain.lbl1Digit.Text, Mid(frmMain.txtQTHLoc.Text, 1, 1)) = False Or InStr(frmMain.lbl2Digit.Text, Mid(frmMain.txtQTHLoc.Text, 2, 1)) = False Then
            lblOtherQTH.Visible = False
        Else
            ' Keeps fractional degrees until CInt, unlike Load, where Integer variables round them
            ' first: 10.5° E gives x = 190.5 × 2.7 − 5 = 509.35, rounded to 509.
            yyB = CInt((90 - dBreite) * 489 / 180 - 5)
            xxL = CInt((dLaenge + 180) * 972 / 360 - 5)

            lblOtherQTH.Location = New Point(xxL, yyB)
            lblOtherQTH.Top = yyB
            lblOtherQTH.Left = xxL
            ' Undoes the hiding done by QRALoc_Loeschen or by the branch above.
            lblOtherQTH.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Computes distance and bearing between the own locator in txtEL and the partner locator in
    ''' txtFL, both converted with Loc2Laenge and Loc2Breite, and writes kilometres, miles and the
    ''' outgoing direction to frmMain.
    ''' </summary>
    Private Sub DistanceDirection()
        Dim EigenLoc, FremdLoc As String
        Dim LaengeEig, LaengeFremd As Double
        Dim BreiteEig, BreiteFremd As Double
        Dim Winkel_Richtung_Hin As Double
        Dim Winkel_Richtung_Her As Double
        Dim Distance As Double

        ' Held as Double here, so any fractional degrees from Loc2Laenge and Loc2Breite reach the
        ' calculation.
        EigenLoc = frmMain.txtEL.Text
        LaengeEig = Loc2Laenge(EigenLoc)
        BreiteEig = Loc2Breite(EigenLoc)

        ' When called from Berechnen, txtFL has just been rebuilt from txtQTHLoc, so it matches
        ' the current partner locator.
        FremdLoc = frmMain.txtFL.Text
        LaengeFremd = Loc2Laenge(FremdLoc)
        BreiteFremd = Loc2Breite(FremdLoc)

        'Entfernungsberechnung
        Distance = EntfernungB(LaengeEig, BreiteEig, LaengeFremd, BreiteFremd)
        ' EntfernungB's result is multiplied by the shared RE to give the kilometre figure;
        ' Math.Round with 3 digits rounds halves to even, and the Double becomes text with the
        ' current culture's decimal separator.
        frmMain.txtDistanceKM.Text = Math.Round(RE * Distance, 3)
        ' Miles divide the same kilometre value by 1.609: 1000 km becomes 1000 / 1.609 ≈ 621.504.
        frmMain.txtDistanceMI.Text = Math.Round((RE * Distance) / 1.609, 3)

        ' RichtungHin takes the same four values, own position first, and gives the angle shown
        ' below.
        Winkel_Richtung_Hin = RichtungHin(LaengeEig, BreiteEig, LaengeFremd, BreiteFremd)
        Winkel_Richtung_Her = RichtungHer(LaengeEig, BreiteEig, LaengeFremd, BreiteFremd)

        ' Shown to two decimals, so 47.256 becomes 47.26.
        frmMain.txtDirection.Text = Math.Round(Winkel_Richtung_Hin, 2)
    End Sub
End Class
