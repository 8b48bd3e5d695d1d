' Keeps several text forms of a second position in step on the main form: the locator in txtFL,
' decimal and degree-minute-second longitude and latitude, txtQTHLoc, txtOLC, the region lists,
' distances and bearings from the locator in txtEL, and a marker on frmMap. Each TextChanged
' handler exits while any other converter's Boolean flag is set. It sets its own flag while it
' writes the other boxes, so those writes do not start another conversion. On every exit path and
' on error it clears the flag again. The longitude and latitude handlers share dFLd and dFBd, so a
' full conversion runs only when both boxes hold text.
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub CbRegion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbRegion.SelectedIndexChanged
        On Error GoTo Err_

        If bolSwapWW Then Exit Sub
        If bolSplash Then Exit Sub
        If bolQTHLoc Then Exit Sub
        If bolReg Then Exit Sub
        If bolFLOC Then Exit Sub
        If bolOLC Then Exit Sub
        If bolELOC Then Exit Sub
        If bolBreiteGrad Then Exit Sub
        If bolLaengeGrad Then Exit Sub
        If bolBreiteGMS Then Exit Sub
        If bolLaengeGMS Then Exit Sub

        bolCBREG = True

        ' SelectedIndex is zero based, so the first list entry gives region "1".
        sReg = CStr(1 + cbRegion.SelectedIndex)
        RegionZuordnen(sReg)
        BuchstabenLB(sReg)

        ' Keeps the existing txtQTHLoc only when its first and second characters appear in
        ' lbl1Digit and lbl2Digit. Otherwise it is cleared before BtC_Click runs.
        If InStr(lbl1Digit.Text, Mid(txtQTHLoc.Text, 1, 1)) = 0 Or InStr(lbl2Digit.Text, Mid(txtQTHLoc.Text, 2, 1)) = 0 Then
            txtQTHLoc.Text = ""
            Call BtC_Click(sender, e)
            bolCBREG = False
            bolQTHLoc = False
            frmMap.lblOtherQTH.Visible = False
        Else
            Call BtC_Click(sender, e)
            ' bolCBREG must be cleared before the explicit call below, because
            ' TxtQTHLoc_TextChanged would exit at once while it is still set.
            bolCBREG = False
            If txtQTHLoc.Text = "" Then
                Exit Sub
            Else
                Call TxtQTHLoc_TextChanged(sender, e)
            End If
            bolCBREG = False
        End If
        Exit Sub
' An error in the region code must not leave bolCBREG set, because every other handler would then
' stay blocked.
Err_:
        bolCBREG = False
    End Sub
    Private Sub TxtFL_TextChanged(sender As Object, e As EventArgs) Handles txtFL.TextChanged

        On Error GoTo Err_

        If bolSwapWW Then Exit Sub
        If bolSplash Then Exit Sub
        If bolCBREG Then Exit Sub
        If bolQTHLoc Then Exit Sub
        If bolReg Then Exit Sub
        If bolOLC Then Exit Sub
        If bolELOC Then Exit Sub
        If bolBreiteGrad Then Exit Sub
        If bolLaengeGrad Then Exit Sub
        If bolBreiteGMS Then Exit Sub
        If bolLaengeGMS Then Exit Sub

        ' txtFL is rewritten by the longitude and latitude handlers. Only this handler skips on
        ' bolFLOC, so those writes do not trigger a round trip back into it.
        bolFLOC = True

        If txtFL.Text = "" Then
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
        End If

        Dim sFL As String = ""
        sFL = txtFL.Text.ToUpper

        ' An invalid entry turns the box red and clears the derived coordinates. The flag is reset
        ' before returning.
        If WWLoc_BitweiseTesten(sFL) = False Then
            txtFL.BackColor = ColRed.BackColor
            txtFGL.Text = ""
            txtFGB.Text = ""
            txtFGLgms.Text = ""
            txtFGBgms.Text = ""
            txtQTHLoc.Text = ""
            frmMap.lblOtherQTH.Visible = False
            bolFLOC = False
            Exit Sub
        Else
            txtFL.BackColor = ColWin.BackColor
        End If

        ' An empty entry or any odd length from 1 to 11 is an incomplete locator. All derived
        ' results are cleared and the map marker is hidden.
        If sFL = "" Or Len(sFL) = 1 Or Len(sFL) = 3 Or Len(sFL) = 5 Or Len(sFL) = 7 Or Len(sFL) = 9 Or Len(sFL) = 11 Then
            txtFL.BackColor = ColWin.BackColor
            txtQTHLoc.Text = ""
            txtOLC.Text = ""
            txtFGL.Text = ""
            txtFGB.Text = ""
            txtFGLgms.Text = ""
            txtFGBgms.Text = ""
            txtDistanceKM.Text = ""
            txtDistanceMI.Text = ""
            txtDistanceNM.Text = ""
            txtDistanceKM84.Text = ""
            txtDistanceMI84.Text = ""
            txtDistanceNM84.Text = ""
            txtDirection.Text = ""
            TxtRDirection.Text = ""
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
        End If

        ' Only even lengths from 2 to 12 are converted. Longer text falls to the Else branch and
        ' is treated like invalid input.
        If Len(sFL) = 2 Or Len(sFL) = 4 Or Len(sFL) = 6 Or Len(sFL) = 8 Or Len(sFL) = 10 Or Len(sFL) = 12 Then
            dFLd = Loc2Laenge(sFL)
            dFBd = Loc2Breite(sFL)
            txtFGL.Text = Math.Round(dFLd, 12).ToString
            txtFGB.Text = Math.Round(dFBd, 12).ToString
            txtFGLgms.Text = Dezimalgrad2GradMinuteSekunde(dFLd)
            txtFGBgms.Text = Dezimalgrad2GradMinuteSekunde(dFBd)
            txtQTHLoc.Text = DegDec2QRALoc(dFLd, dFBd)
            ' txtQTHLoc is cut to match the precision entered. Length 4 gives 2 characters, length
            ' 6 gives 5, and lengths 2, 8, 10 and 12 reach Case Else and also give 5. The Case 1,
            ' 3, ... branch cannot be reached inside this even-length block.
            Select Case Len(txtFL.Text)
                Case 1, 3, 5, 7, 9, 11
                    txtQTHLoc.Text = ""
                Case 4
                    txtQTHLoc.Text = Mid(DegDec2QRALoc(dFLd, dFBd), 1, 2)
                Case 6
                    txtQTHLoc.Text = Mid(DegDec2QRALoc(dFLd, dFBd), 1, 5)
                Case Else
                    txtQTHLoc.Text = Mid(DegDec2QRALoc(dFLd, dFBd), 1, 5)
            End Select
            sReg = RegionErmitteln(dFLd, dFBd)
            BuchstabenLB(sReg)
            Call DistanceDirection()
            txtOLC.Text = BrLa2OLC(dFBd, dFLd)
            ' The location code is cut in the same way. Length 10 takes 11 characters and length
            ' 12 takes 12, so the cut is not always equal to the locator length.
            Select Case Len(txtFL.Text)
                Case 1, 3, 5, 7, 9, 11
                    txtOLC.Text = ""
                Case 2
                    txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 2)
                Case 4
                    txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 4)
                Case 6
                    txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 6)
                Case 8
                    txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 8)
                Case 10
                    txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 11)
                Case 12
                    txtOLC.Text = Mid(BrLa2OLC(dFBd, dFLd), 1, 12)
            End Select

            ' The marker is placed from the full-precision dFLd/dFBd, not from the shortened text.
            Call FLPositionieren(dFLd, dFBd)
            frmMap.lblOtherQTH.Visible = True
            frmMap.Refresh()
        Else
            txtFGL.Text = ""
            txtFGB.Text = ""
            txtFGLgms.Text = ""
            txtFGBgms.Text = ""
            txtQTHLoc.Text = ""
            frmMap.lblOtherQTH.Visible = False
        End If
        bolFLOC = False
        Exit Sub
Err_:
        txtFGL.Text = ""
        txtFGB.Text = ""
        txtFGLgms.Text = ""
        txtFGBgms.Text = ""
        txtQTHLoc.Text = ""
        frmMap.lblOtherQTH.Visible = False
        bolFLOC = False
    End Sub
    Private Sub TxtFGL_TextChanged(sender As Object, e As EventArgs) Handles txtFGL.TextChanged

        On Error GoTo Err_

        If bolSwapWW Then Exit Sub
        If bolSplash Then Exit Sub
        If bolQTHLoc Then Exit Sub
        If bolFLOC Then Exit Sub
        If bolOLC Then Exit Sub
        If bolELOC Then Exit Sub
        If bolCBREG Then Exit Sub
        If bolReg Then Exit Sub
        If bolBreiteGrad Then Exit Sub
        If bolLaengeGMS Then Exit Sub
        If bolBreiteGMS Then Exit Sub

        bolLaengeGrad = True

        ' CResults runs first, so earlier results are reset before this entry is checked.
        Call CResults()

        txtFGLgms.Text = ""
        txtFGLgms.BackColor = ColWin.BackColor

        If txtFGL.Text = "" Then
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
        End If

        ' txtFGLgms is written while bolLaengeGrad is set, so its handler exits and does not write
        ' back into txtFGL.
        txtFGLgms.Text = ""

        If Not FGL_Test(txtFGL.Text) Then
            txtFGLgms.Text = ""
            txtFGL.BackColor = ColRed.BackColor
            bolLaengeGrad = False
            Exit Sub
        Else
            txtFGL.BackColor = ColWin.BackColor
        End If

        LblError.Text = ""

        If txtFGL.Text = "" Then
            ' An empty longitude counts as 0 for the degree-minute-second display. The conversion
            ' below still needs both boxes to hold text.
            dFLd = 0
        Else
            ' The text is converted implicitly to Double. If that fails, the error jumps to Err_.
            dFLd = txtFGL.Text
        End If

        txtFGLgms.Text = Dezimalgrad2GradMinuteSekunde(dFLd)

        If txtFGL.Text <> "" And txtFGB.Text <> "" Then
            ' Uses dFBd as it was last stored by a latitude handler together with the new dFLd.
            txtFL.Text = LaengeBreite2Loc(dFLd, dFBd)
            sReg = RegionErmitteln(dFLd, dFBd)
            BuchstabenLB(sReg)
            txtQTHLoc.Text = DegDec2QRALoc(dFLd, dFBd)
            Call FLPositionieren(dFLd, dFBd)
        Else
            txtFL.Text = ""
            txtQTHLoc.Text = ""
            bolLaengeGrad = False
            Exit Sub
        End If

        If txtFGL.Text <> "" And txtFGB.Text <> "" Then
            txtOLC.Text = BrLa2OLC(txtFGB.Text, txtFGL.Text)
        End If

        Call DistanceDirection()
        frmMap.lblOtherQTH.Visible = True
        frmMap.Refresh()
' Normal completion also runs through this label, so the flag is cleared on both the success path
' and the error path.
Err_:
        bolLaengeGrad = False
    End Sub
    Private Sub TxtFGLgms_TextChanged(sender As Object, e As EventArgs) Handles txtFGLgms.TextChanged
        On Error GoTo Err_

        If bolSwapWW Then Exit Sub
        If bolSplash Then Exit Sub
        If bolQTHLoc Then Exit Sub
        If bolFLOC Then Exit Sub
        If bolOLC Then Exit Sub
        If bolELOC Then Exit Sub
        If bolCBREG Then Exit Sub
        If bolReg Then Exit Sub
        If bolLaengeGrad Then Exit Sub
        If bolBreiteGrad Then Exit Sub
        If bolBreiteGMS Then Exit Sub

        bolLaengeGMS = True

        Call CResults()

        ' Clearing txtFGL here does not re-enter its handler, because bolLaengeGMS is already set.
        txtFGL.Text = ""
        txtFGL.BackColor = ColWin.BackColor

        If txtFGLgms.Text = "" Then
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
        End If

        If Not FGLgms_Test(txtFGLgms.Text) Then
            txtFGL.Text = ""
            txtFGLgms.BackColor = ColRed.BackColor
            bolLaengeGMS = False
            Exit Sub
        Else
            txtFGLgms.BackColor = ColWin.BackColor
        End If

        LblError.Text = ""

        If txtFGLgms.Text = "" Then
            txtFGL.Text = ""
            dFLd = 0
        Else
            dFLd = GrMiSe2Grdez(txtFGLgms.Text)
            ' The box shows the value rounded to 8 decimals, while dFLd keeps full precision for
            ' the locator and distance calculations.
            txtFGL.Text = Math.Round(dFLd, 8).ToString
        End If

        If txtFGB.Text <> "" And txtFGL.Text <> "" Then
            txtFL.Text = LaengeBreite2Loc(dFLd, dFBd)
            txtOLC.Text = BrLa2OLC(dFBd, dFLd)
            sReg = RegionErmitteln(dFLd, dFBd)
            BuchstabenLB(sReg)
            txtQTHLoc.Text = DegDec2QRALoc(dFLd, dFBd)
            Call FLPositionieren(dFLd, dFBd)
        Else
            txtFL.Text = ""
            txtQTHLoc.Text = ""
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
            ' The flag must be cleared before the early exit, because Err_ is only reached by
            ' falling through or by an error.
            bolLaengeGMS = False
            Exit Sub
        End If
        Call DistanceDirection()
        frmMap.lblOtherQTH.Visible = True
        frmMap.Refresh()
Err_:
        bolLaengeGMS = False
    End Sub
    Private Sub TxtFGB_TextChanged(sender As Object, e As EventArgs) Handles txtFGB.TextChanged

        On Error GoTo Err_

        If bolSwapWW Then Exit Sub
        If bolSplash Then Exit Sub
        If bolCBREG Then Exit Sub
        If bolQTHLoc Then Exit Sub
        If bolFLOC Then Exit Sub
        If bolOLC Then Exit Sub
        If bolELOC Then Exit Sub
        If bolReg Then Exit Sub
        If bolLaengeGrad Then Exit Sub
        If bolLaengeGMS Then Exit Sub
        If bolBreiteGMS Then Exit Sub

        bolBreiteGrad = True

        Call CResults()

        txtFGBgms.Text = ""
        txtFGBgms.BackColor = ColWin.BackColor

        If txtFGB.Text = "" Then
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
        End If

        txtFGBgms.Text = ""

        If Not FGB_Test(txtFGB.Text) Then
            txtFGBgms.Text = ""
            txtFGB.BackColor = ColRed.BackColor
            bolBreiteGrad = False
            Exit Sub
        Else
            txtFGB.BackColor = ColWin.BackColor
        End If

        LblError.Text = ""

        ' There is no empty check here. If empty text passes FGB_Test, the implicit conversion
        ' raises an error and control jumps to Err_. Only the flag is reset there, and the cleared
        ' boxes stay empty.
        dFBd = txtFGB.Text
        txtFGBgms.Text = Dezimalgrad2GradMinuteSekunde(dFBd)

        If txtFGL.Text <> "" And txtFGB.Text <> "" Then
            txtFL.Text = LaengeBreite2Loc(dFLd, dFBd)
            ' dFBd and dFLd are passed as strings, converted with the current culture.
            txtOLC.Text = BrLa2OLC(dFBd.ToString, dFLd.ToString)
            sReg = RegionErmitteln(dFLd, dFBd)
            BuchstabenLB(sReg)
            txtQTHLoc.Text = DegDec2QRALoc(dFLd, dFBd)
            FLPositionieren(dFLd, dFBd)
        Else
            txtFL.Text = ""
            txtQTHLoc.Text = ""
            bolBreiteGrad = False
            Exit Sub
        End If

        Call DistanceDirection()

        ' The marker is placed a second time after DistanceDirection has rewritten the result
        ' boxes.
        FLPositionieren(dFLd, dFBd)
        frmMap.lblOtherQTH.Visible = True
        frmMap.Refresh()
Err_:
        bolBreiteGrad = False
    End Sub
    Private Sub txtFGBgms_TextChanged(sender As Object, e As EventArgs) Handles txtFGBgms.TextChanged
        On Error GoTo Err_

        If bolSwapWW Then Exit Sub
        If bolSplash Then Exit Sub
        If bolQTHLoc Then Exit Sub
        If bolFLOC Then Exit Sub
        If bolOLC Then Exit Sub
        If bolELOC Then Exit Sub
        If bolCBREG Then Exit Sub
        If bolReg Then Exit Sub
        If bolLaengeGrad Then Exit Sub
        If bolBreiteGrad Then Exit Sub
        If bolLaengeGMS Then Exit Sub

        bolBreiteGMS = True

        Call CResults()

        txtFGB.Text = ""
        txtFGB.BackColor = ColWin.BackColor

        If txtFGBgms.Text = "" Then
            frmMap.lblOtherQTH.Visible = False
            frmMap.Refresh()
            ' Resetting dFBd keeps an empty latitude from leaving a stale value for the longitude
            ' handlers.
            dFBd = 0
        End If

        If Not FGBgms_Test(txtFGBgms.Text) Then
            txtFGB.Text = ""
            txtFGBgms.BackColor = ColRed.BackColor
            bolBreiteGMS = False
            ' A rejected entry also resets dFBd to 0.
            dFBd = 0
            Exit Sub
        Else
            txtFGBgms.BackColor = ColWin.BackColor
        End If

        LblError.Text = ""

        If txtFGBgms.Text = "" Then
            txtFGB.Text = ""
            dFBd = 0
        Else
            dFBd = GrMiSe2Grdez(txtFGBgms.Text)
            txtFGB.Text = CStr(Math.Round(dFBd, 8))
        End If

        If txtFGB.Text <> "" And txtFGL.Text <> "" Then
            txtFL.Text = LaengeBreite2Loc(dFLd, dFBd)
            txtOLC.Text = BrLa2OLC(dFBd.ToString, dFLd.ToString)
            sReg = RegionErmitteln(dFLd, dFBd)
            BuchstabenLB(sReg)
            txtQTHLoc.Text = DegDec2QRALoc(dFLd, dFBd)
            Call FLPositionieren(dFLd, dFBd)
        Else
            txtFL.Text = ""
            txtQTHLoc.Text = ""
            bolBreiteGMS = False
            Exit Sub
        End If

        Call DistanceDirection()

        Call FLPositionieren(dFLd, dFBd)
        frmMap.lblOtherQTH.Visible = True
        frmMap.Refresh()
Err_:
        bolBreiteGMS = False
    End Sub
    Private Sub FLPositionieren(dLaenge As Double, dBreite As Double)
        ' The marker is shown only when the first two txtQTHLoc characters are in the current
        ' region's letter lists. Otherwise it is hidden and not moved.
        If InStr(lbl1Digit.Text, Mid(txtQTHLoc.Text, 1, 1)) = 0 Or InStr(lbl2Digit.Text, Mid(txtQTHLoc.Text, 2, 1)) = 0 Then
            frmMap.lblOtherQTH.Visible = False
        Else
            Dim nX As Integer, nY As Integer

            ' Maps latitude +90..-90 linearly onto 0..489 and longitude -180..+180 onto 0..972,
            ' then shifts the point by 5 on each axis. For longitude 0 and latitude 0 this gives
            ' nY = 244.5 - 5 = 239.5, which Integer conversion rounds to 240, and nX = 486 - 5 =
            ' 481.
            nY = (90 - dBreite) * 489 / 180 - 5
            nX = (dLaenge + 180) * 972 / 360 - 5
            frmMap.lblOtherQTH.Location = New Point(nX, nY)
            frmMap.lblOtherQTH.Visible = True
        End If
    End Sub
    Private Sub ELPositionieren(EigenLoc As String)

        ' The position is read from txtEL.Text with the same linear mapping as FLPositionieren,
        ' and the result moves lblUserQTH.
        Dim dLaenge As Double = Loc2Laenge(txtEL.Text)
        Dim dBreite As Double = Loc2Breite(txtEL.Text)
        Dim nX As Integer, nY As Integer

        nY = (90 - dBreite) * 489 / 180 - 5
        nX = (dLaenge + 180) * 972 / 360 - 5
        frmMap.lblUserQTH.Location = New Point(nX, nY)
        frmMap.lblUserQTH.Visible = True
    End Sub

    ''' <summary>
    ''' Both endpoints are parsed again from the locator texts in txtEL and txtFL rather than taken
    ''' from dFLd/dFBd. The results therefore reflect locator precision.
    ''' </summary>
    Private Sub DistanceDirection()
        Dim sEL As String = txtEL.Text
        Dim sFL As String
        Dim dFL As Double, dFB As Double
        Dim dL As Double, dB As Double

        dL = Loc2Laenge(sEL)
        dB = Loc2Breite(sEL)
        sFL = txtFL.Text
        dFL = Loc2Laenge(sFL)
        dFB = Loc2Breite(sFL)

        '   Entfernung = arccos(sin(B2) * sin(B1) + cos(B2) * cos(B1) * cos(L2-L1)
        Dim dWinkelF As Double = EntfernungB(dL, dB, dFL, dFB)
        ' The angle from EntfernungB is multiplied by RE. Dividing by 1.609344 gives statute miles
        ' and dividing by 1.852 gives nautical miles.
        txtDistanceKM.Text = Math.Round(RE * dWinkelF, 4)
        txtDistanceMI.Text = Math.Round(RE * dWinkelF / 1.609344, 4)
        txtDistanceNM.Text = Math.Round(RE * dWinkelF / 1.852, 4)
        Entfernung84(dL, dB, dFL, dFB)

        '   Richtung berechnen
        If dL = dFL And dB > dFB Then
            txtDirection.Text = "180"
        ElseIf dL = dFL And dB < dFB Then
            txtDirection.Text = "0"
        ElseIf dL = dFL And dB = dFB Then
            txtDirection.Text = "n.def."
        Else
            Dim dRW As Double = RichtungHin(dL, dB, dFL, dFB)

            txtDirection.Text = CStr(Math.Round(dRW, 2))
        End If

        '   Retourrichtung
        If dL = dFL And dB < dFB Then
            TxtRDirection.Text = "180"
        ElseIf dL = dFL And dB > dFB Then
            TxtRDirection.Text = "0"
        ElseIf dL = dFL And dB = dFB Then
            TxtRDirection.Text = "n.def."
        Else
            Dim dRW As Double = RichtungHer(dL, dB, dFL, dFB)

            TxtRDirection.Text = CStr(Math.Round(dRW, 2))
        End If
    End Sub
    ''' <summary>
    ''' Clears txtQTHLoc when its first two characters do not fit the current letter lists. This is
    ''' the same test as in FLPositionieren.
    ''' </summary>
    Private Sub QRALoc_Loeschen()
        If InStr(lbl1Digit.Text, Mid(txtQTHLoc.Text, 1, 1)) = 0 Or InStr(lbl2Digit.Text, Mid(txtQTHLoc.Text, 2, 1)) = 0 Then
            txtQTHLoc.Text = ""
        End If
    End Sub

    Private Sub btRegion_Click(sender As Object, e As EventArgs) Handles btRegion.Click
        ' bolMap is set before frmMap is shown.
        bolMap = True
        frmMap.Show()
    End Sub
    Private Sub Entfernung84(dL841 As Double, dB841 As Double, dL842 As Double, dB842 As Double)  ' WGS84-Abplattung f
        Dim dAbplattung As Double = 0.0033528106647474805
        Dim dB As Double                                                                   ' B = mittlere Breite
        Dim dF As Double                                                                    ' F = geogr breitenunterschied
        Dim dl As Double                                                                    ' l = sphaer lönge

        ' Works with half sums and half differences in radians. dB is the mean latitude, dF is
        ' half the latitude difference, and dl is half the longitude difference.
        dB = (dB841 + dB842) / 2
        dB = (dB * PI) / 180                          ' In Bgm
        dF = (dB841 - dB842) / 2
        dF = (dF * PI) / 180                          ' In Bgm
        dl = (dL841 - dL842) / 2
        dl = (dl * PI) / 180                          ' In Bgm

        ' dW is the half central angle on the sphere. For example, with latitudes 10 and 0 on the
        ' same longitude, dF = dB = 5 degrees and dl = 0. Then dS = sin²(5°), dC = cos²(5°), and
        ' dW = atan(tan 5°) = 5 degrees, which is about 0.0873 rad.
        Dim dS As Double = Sin(dF) * Sin(dF) * Cos(dl) * Cos(dl) + Cos(dB) * Cos(dB) * Sin(dl) * Sin(dl)
        Dim dC As Double = Cos(dF) * Cos(dF) * Cos(dl) * Cos(dl) + Sin(dB) * Sin(dB) * Sin(dl) * Sin(dl)
        Dim dW As Double = Atan(Sqrt(dS / dC))

        ' Equal points give dS = 0 and dW = 0. Rs and D2 divide by these values, so the distance
        ' is set to 0 directly.
        If dW = 0 Then
            Dim NewD As Double = 0
            txtDistanceKM84.Text = Math.Round(NewD, 4)
            txtDistanceMI84.Text = Math.Round(NewD / 1.609344, 4)
            txtDistanceNM84.Text = Math.Round(NewD / 1.852, 4)
        Else
            ' Rä is the spherical distance 2·dW·RE. The flattening terms below use D1 and D2,
            ' weighted by latitude, to correct it to the ellipsoid. For the example above, Rä is
            ' RE times the 10 degree arc in radians.
            Dim Rä As Double = 2 * dW * RE
            Dim Rs As Double = Sqrt(dS * dC) / dW
            Dim D1 As Double = (3 * Rs - 1) / (2 * dC)
            Dim D2 As Double = (3 * Rs + 1) / (2 * dS)

            Dim NewD As Double = Rä * (1 + dAbplattung * D1 * Sin(dB) * Sin(dB) * Cos(dF) * Cos(dF) - dAbplattung * D2 * Cos(dB) * Cos(dB) * Sin(dF) * Sin(dF))
            ' The results are shown in km, statute miles and nautical miles, each rounded to 4
            ' decimals, as for the spherical distance.
            txtDistanceKM84.Text = Math.Round(NewD, 4)
            txtDistanceMI84.Text = Math.Round(NewD / 1.609344, 4)
            txtDistanceNM84.Text = Math.Round(NewD / 1.852, 4)
        End If
    End Sub
End Class
