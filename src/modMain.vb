' Provides geographic helpers and shared program state. Maidenhead locators convert to and from
' decimal longitude and latitude. Degree, minute and second text converts to and from decimal
' degrees. The rest gives the great-circle angle between two points and the bearing at each end.
' RichtungHin and RichtungHer both use DeltaLaenge to decide whether the other point lies east or
' west, and they leave their unsigned angles in RHin and RHer. LaengeBreite2Loc reads and clears
' text boxes on frmMain. LGMS2LDG and BGMS2BDG depend on sDT being set before they are called.
Imports System.Security.Principal

Partial Module modMain

    Public dLmin As Double
    Public dLmax As Double
    Public dBmax As Double
    Public dBmin As Double

    Public sUser As String
    Public sReg As String
    Public sEL As String
    Public bolQTHLoc As Boolean
    Public bolFLOC As Boolean
    Public bolELOC As Boolean
    Public bolReg As Boolean
    Public bolBreiteGrad As Boolean
    Public bolLaengeGrad As Boolean
    Public bolBreiteGMS As Boolean
    Public bolLaengeGMS As Boolean
    Public bolOLC As Boolean
    Public bolCBREG As Boolean
    Public bolMap As Boolean
    Public bolSplash As Boolean
    Public colA As Color
    Public colB As Color

    Public RHin As Double
    Public RHer As Double

    Public txtUser As String
    Public sWebPfad As String
    Public bolKM As Boolean = True
    Public bolKM84 As Boolean = True
    Public bolMI As Boolean = True
    Public bolMI84 As Boolean = True
    Public bolNM As Boolean = True
    Public bolNM84 As Boolean = True
    Public bolDir As Boolean = True
    Public bolRDir As Boolean = True
    Public bolSEM As Boolean
    Public bolSchonGeprueft As Boolean = False
    Public bolSwapWW As Boolean = False
    ''' <summary>
    ''' 6378.137 is the equatorial Earth radius of the WGS 84 ellipsoid, in kilometres.
    ''' </summary>
    Public RE As Double = 6378.137
    Public PI As Double = Math.PI

    Public BreiteGBgms As Byte = 0
    Public LaengeGLgms As Byte = 0
    Public BreiteGBG As Byte = 0
    Public LaengeGLG As Byte = 0
    Public dELd As Double = 0
    Public dEBd As Double = 0
    Public dFLd As Double = 0
    Public dFBd As Double = 0
    ''' <summary>
    ''' Separates the degrees from the packed minutes and seconds in LGMS2LDG and BGMS2BDG, so it
    ''' must be set before either is called.
    ''' </summary>
    Public sDT As String = ""

    Public Sub CbRegion_Fuellen()

    End Sub

    ''' <summary>
    ''' Builds latitude from characters 2, 4, 6, 8, 10 and 12, with cells of 10, 1, 1/24, 1/240,
    ''' 1/5760 and 1/57600 degrees. If the locator ends at a level, half that cell is added so the
    ''' result is the cell centre. For example, "JO62" gives (79-65)*10 = 140, plus 2 + 0.5, which
    ''' is 142.5, and minus 90 that is 52.5. Any runtime error returns 0.
    ''' </summary>
    Function Loc2Breite(sLoc As String) As Double
        'Breitengrad aus dem Locator heraus rechnen
        '---------------------------------------------------
        On Error GoTo Fehler

        ' Upper-casing lets lowercase letters use the same Asc - 65 offset; digits are unchanged.
        sLoc = sLoc.ToUpper
        Dim l As Integer
        l = Len(sLoc)
        Dim start As Double 'Startwert des kleinsten Feldes
        Dim auff1 As Double 'Auf-oder Abrunden am 1. Feld
        Dim auff2 As Double 'Auf-oder Abrunden am 2. Feld
        Dim auff3 As Double 'Auf-oder Abrunden am 3. Feld
        Dim auff4 As Double 'Auf-oder Abrunden am 4. Feld
        Dim auff5 As Double 'Auf-oder Abrunden am 5. Feld
        Dim auff6 As Double 'Auf-oder Abrunden am 6. Feld
        ' The half cell is added only at the last level present. Odd lengths such as 3 match no
        ' equality check, so they return the lower edge of the last complete level.
        If l = 2 Then auff1 = ((Asc(Mid(sLoc, 2, 1))) - 65) * 10 + 5
        If l > 2 Then auff1 = ((Asc(Mid(sLoc, 2, 1))) - 65) * 10
        If l = 4 Then auff2 = ((Asc(Mid(sLoc, 4, 1))) - 48) * 1 + 0.5
        If l > 4 Then auff2 = ((Asc(Mid(sLoc, 4, 1))) - 48) * 1
        If l = 6 Then auff3 = ((Asc(Mid(sLoc, 6, 1))) - 65) * 1 / 24 + (1 / 24) / 2
        If l > 6 Then auff3 = ((Asc(Mid(sLoc, 6, 1))) - 65) * 1 / 24
        If l = 8 Then auff4 = ((Asc(Mid(sLoc, 8, 1))) - 48) * 1 / 40 / 6 + (1 / 40 / 6) / 2
        If l > 8 Then auff4 = ((Asc(Mid(sLoc, 8, 1))) - 48) * 1 / 40 / 6
        If l = 10 Then auff5 = ((Asc(Mid(sLoc, 10, 1))) - 65) * 1 / 240 / 24 + (1 / 240 / 24) / 2
        If l > 10 Then auff5 = ((Asc(Mid(sLoc, 10, 1))) - 65) * 1 / 240 / 24
        If l = 12 Then auff6 = ((Asc(Mid(sLoc, 12, 1))) - 48) * 1 / 240 / 24 / 10 + (1 / 240 / 24 / 10) / 2
        Loc2Breite = start + auff1 + auff2 + auff3 + auff4 + auff5 + auff6
        ' The sum counts up from the south pole; subtracting 90 gives a signed latitude.
        Loc2Breite = Loc2Breite - 90
        Exit Function
Fehler:
        Loc2Breite = 0
    End Function

    ''' <summary>
    ''' Builds longitude from characters 1, 3, 5, 7, 9 and 11, with cells twice as wide as in
    ''' latitude: 20, 2, 1/12, 1/120, 1/2880 and 1/28800 degrees. As in Loc2Breite, half a cell is
    ''' added at the last level. For example, "JO62" gives (74-65)*20 = 180, plus 6*2 + 1, which is
    ''' 193, and minus 180 that is 13.
    ''' </summary>
    Function Loc2Laenge(sLoc As String) As Double
        'Längengrad aus dem Locator heraus rechnen
        '---------------------------------------------------
        On Error GoTo Fehler
        sLoc = sLoc.ToUpper
        Dim l As Integer
        l = Len(sLoc)
        Dim start As Double 'Startwert des kleinsten Feldes
        Dim auff1 As Double 'Auf-oder Abrunden am 1. Feld
        Dim auff2 As Double 'Auf-oder Abrunden am 2. Feld
        Dim auff3 As Double 'Auf-oder Abrunden am 3. Feld
        Dim auff4 As Double 'Auf-oder Abrunden am 4. Feld
        Dim auff5 As Double 'Auf-oder Abrunden am 5. Feld
        Dim auff6 As Double 'Auf-oder Abrunden am 6. Feld
        If l = 2 Then auff1 = ((Asc(Mid(sLoc, 1, 1))) - 65) * 20 + 20 / 2
        If l > 2 Then auff1 = ((Asc(Mid(sLoc, 1, 1))) - 65) * 20
        If l = 4 Then auff2 = ((Asc(Mid(sLoc, 3, 1))) - 48) * 2 + 2 / 2
        If l > 4 Then auff2 = ((Asc(Mid(sLoc, 3, 1))) - 48) * 2
        If l = 6 Then auff3 = ((Asc(Mid(sLoc, 5, 1))) - 65) * 1 / 12 + 1 / 12 / 2
        If l > 6 Then auff3 = ((Asc(Mid(sLoc, 5, 1))) - 65) * 1 / 12
        If l = 8 Then auff4 = ((Asc(Mid(sLoc, 7, 1))) - 48) * 1 / 120 + (1 / 120) / 2
        If l > 8 Then auff4 = ((Asc(Mid(sLoc, 7, 1))) - 48) * 1 / 120
        If l = 10 Then auff5 = ((Asc(Mid(sLoc, 9, 1))) - 65) * 1 / 120 / 24 + (1 / 120 / 24) / 2
        If l > 10 Then auff5 = ((Asc(Mid(sLoc, 9, 1))) - 65) * 1 / 120 / 24
        If l = 12 Then auff6 = ((Asc(Mid(sLoc, 11, 1))) - 48) * 1 / 120 / 24 / 10 + (1 / 120 / 24 / 10) / 2
        Loc2Laenge = start + auff1 + auff2 + auff3 + auff4 + auff5 + auff6
        Loc2Laenge = Loc2Laenge - 180
        Exit Function
Fehler:
        Loc2Laenge = 0
    End Function

    ''' <summary>
    ''' Applies the spherical law of cosines, with each point passed as longitude then latitude.
    ''' Math.Acos returns the central angle in radians, in the range 0 to PI.
    ''' </summary>
    Function EntfernungB(eLaenge As Double, eBreite As Double, fLaenge As Double, fBreite As Double) As Double
        'Entfernung in Grad
        '---------------------------------------------------
        Dim res As Double

        ' res is the cosine of the angle between the points. For (0,0) and (10,0) it is cos 10°,
        ' so the result is about 0.1745.
        res = Math.Sin(eBreite * PI / 180) * Math.Sin(fBreite * PI / 180) + Math.Cos(eBreite * PI / 180) * Math.Cos(fBreite * PI / 180) * Math.Cos((fLaenge - eLaenge) * PI / 180)

        EntfernungB = Math.Acos(res)
    End Function

    ''' <summary>
    ''' Returns the initial bearing from E to F, in degrees clockwise from north and rounded to 2
    ''' decimals. As a side effect it writes the unsigned angle to RHin. Errors return 0.
    ''' </summary>
    Function RichtungHin(eLaenge As Double, eBreite As Double, fLaenge As Double, fBreite As Double) As Double
        On Error GoTo Fehler
        Dim dLaengeE As Double
        Dim dLaengeF As Double
        Dim dBreiteF As Double
        Dim dBreiteE As Double
        dLaengeE = eLaenge * (PI / 180)
        dBreiteE = eBreite * (PI / 180)
        dLaengeF = fLaenge * (PI / 180)
        dBreiteF = fBreite * (PI / 180)
        ' Points on the same meridian are answered directly: due north is 0 and due south is 180.
        If dLaengeE = dLaengeF And dBreiteE < dBreiteF Then
            RichtungHin = 0
            Exit Function
        End If
        If dLaengeE = dLaengeF And dBreiteE > dBreiteF Then
            RichtungHin = 180
            Exit Function
        End If

        Dim a As Double
        Dim B As Double

        ' a is cos(bearing)*sin(distance) and B is cos(distance). So a/Sqrt(1-B*B) is the cosine
        ' of the bearing, and Acos gives 0 to 180 without telling east from west.
        a = Math.Cos(dBreiteE) * Math.Sin(dBreiteF) - Math.Cos(dLaengeE - dLaengeF) * Math.Cos(dBreiteF) * Math.Sin(dBreiteE)
        B = Math.Cos(dLaengeE - dLaengeF) * Math.Cos(dBreiteE) * Math.Cos(dBreiteF) + Math.Sin(dBreiteE) * Math.Sin(dBreiteF)
        RHin = Math.Acos(a / Math.Sqrt(1 - (B * B))) * (180 / PI)

        ' A positive DeltaLaenge means F lies east, so RHin is kept; zero or negative means west,
        ' so it is mirrored to 360 - RHin. For E (0,0) and F (10,0): a = 0, RHin = 90 and Regel =
        ' 10, giving 90. Swapping the points gives 270.
        Dim Regel As Single
        Regel = DeltaLaenge(eLaenge, fLaenge)
        If Regel > 0 And Regel <= 360 Then
            RichtungHin = Math.Round(RHin, 2)
        End If
        If Regel <= 0 Then
            RichtungHin = Math.Round(360 - RHin, 2)
        End If
        Exit Function
Fehler:
        RichtungHin = 0
    End Function

    ''' <summary>
    ''' Returns the bearing at F pointing back to E, using the same formula with the roles swapped,
    ''' and stores the unsigned angle in RHer. Longitudes stay in degrees and are converted inside
    ''' Cos.
    ''' </summary>
    Function RichtungHer(eLaenge As Double, eBreite As Double, fLaenge As Double, fBreite As Double) As Double
        On Error GoTo Fehler
        Dim dLaengeE As Double
        Dim dLaengeF As Double
        Dim dBreiteF As Double
        Dim dBreiteE As Double
        dLaengeE = eLaenge
        dBreiteE = eBreite * (PI / 180)
        dLaengeF = fLaenge
        dBreiteF = fBreite * (PI / 180)

        ' If F is north of E, then E lies due south of F, giving 180; the opposite case gives 0.
        If dLaengeE = dLaengeF And dBreiteE < dBreiteF Then
            RichtungHer = 180
            Exit Function
        End If
        If dLaengeE = dLaengeF And dBreiteE > dBreiteF Then
            RichtungHer = 0
            Exit Function
        End If

        Dim a As Double
        Dim B As Double

        a = Math.Cos(dBreiteF) * Math.Sin(dBreiteE) - Math.Cos((dLaengeE - dLaengeF) * (PI / 180)) * Math.Cos(dBreiteE) * Math.Sin(dBreiteF)
        B = Math.Cos((dLaengeE - dLaengeF) * (PI / 180)) * Math.Cos(dBreiteE) * Math.Cos(dBreiteF) + Math.Sin(dBreiteE) * Math.Sin(dBreiteF)

        RHer = Math.Acos(a / Math.Sqrt(1 - (B * B))) * (180 / PI)

        Dim Regel As Single
        ' The sign is still measured from E, so a positive value means E lies west of F and gives
        ' 360 - RHer. For E (0,0) and F (10,0) the result is 270.
        Regel = DeltaLaenge(dLaengeE, dLaengeF)
        If Regel > 0 And Regel <= 360 Then
            RichtungHer = Math.Round(360 - RHer, 2)
        End If
        If Regel <= 0 Then
            RichtungHer = Math.Round(RHer, 2)
        End If

        Exit Function
Fehler:
        RichtungHer = 0
    End Function

    ''' <summary>
    ''' The empty check reads frmMain.txtFGL and txtFGB rather than the parameters, and it also
    ''' clears txtQTHLoc. Otherwise the result is always a 12-character locator.
    ''' </summary>
    Function LaengeBreite2Loc(Laenge As Double, Breite As Double) As String
        If frmMain.txtFGL.Text = "" Or frmMain.txtFGB.Text = "" Then
            LaengeBreite2Loc = ""
            frmMain.txtQTHLoc.Text = ""
            Exit Function
        End If

        Dim start As Double 'Startwert des kleinsten Feldes
        Dim LaengeV As Double
        Dim BreiteV As Double

        'Werte Verschieben
        LaengeV = Laenge + 180
        ' Shifting makes both values non-negative, so floor division counts cells from the
        ' south-west corner.
        BreiteV = Breite + 90

        Dim auff1, auff2, auff3, auff4, auff5, auff6 As Double 'Auf-oder Abrunden für jede Rechenoperation
        Dim auffLaenge1, auffLaenge2, auffLaenge3, auffLaenge4, auffLaenge5, auffLaenge6 As Double
        Dim auffBreite1, auffBreite2, auffBreite3, auffBreite4, auffBreite5, auffBreite6 As Double
        ' At each level the quotient is floored to give the cell index, and the remainder goes on
        ' to the next, finer width. For longitude 13 the shifted value is 193: 193/20 gives 9 with
        ' remainder 13, 13/2 gives 6 with remainder 1, and 1 divided by 1/12 gives 12.
        auff1 = LaengeV / 20
        auffLaenge1 = Dbl2Int(auff1)
        auff1 = LaengeV - (auffLaenge1 * 20)
        auff2 = auff1 / 2
        auffLaenge2 = Dbl2Int(auff2)
        auff2 = auff1 - (auffLaenge2 * 2)
        auff3 = auff2 / (1 / 12)
        auffLaenge3 = Dbl2Int(auff3)
        auff3 = auff2 - (auffLaenge3 * (1 / 12))
        auff4 = auff3 / (1 / 120)
        auffLaenge4 = Dbl2Int(auff4)
        auff4 = auff3 - (auffLaenge4 * (1 / 120))
        auff5 = auff4 / (1 / 120 / 24)
        auffLaenge5 = Dbl2Int(auff5)
        auff5 = auff4 - (auffLaenge5 * (1 / 120 / 24))
        auff6 = auff5 / (1 / 120 / 24 / 10)
        auffLaenge6 = Dbl2Int(auff6)

        ' For latitude 52.5 the shifted value is 142.5: dividing by 10 gives 14 with remainder
        ' 2.5, then 2 with remainder 0.5, and 0.5*24 gives 12.
        auff1 = BreiteV / 10
        auffBreite1 = Dbl2Int(auff1)
        auff1 = BreiteV - auffBreite1 * 10
        auff2 = auff1 / 1
        auffBreite2 = Dbl2Int(auff2)
        auff2 = auff1 - (auffBreite2 * 1)
        auff3 = auff2 / (1 / 24)
        auffBreite3 = Dbl2Int(auff3)
        auff3 = auff2 - (auffBreite3 * (1 / 24))
        auff4 = auff3 / (1 / 240)
        auffBreite4 = Dbl2Int(auff4)
        auff4 = auff3 - (auffBreite4 * (1 / 240))
        auff5 = auff4 / (1 / 240 / 24)
        auffBreite5 = Dbl2Int(auff5)
        auff5 = auff4 - (auffBreite5 * (1 / 240 / 24))
        auff6 = auff5 / (1 / 240 / 24 / 10)
        auffBreite6 = Dbl2Int(auff6)

        ' Each pair interleaves longitude and latitude. Adding 65 turns an index into a letter and
        ' adding 48 into a digit, so the example above starts "JO62MM". Loc2Laenge and Loc2Breite
        ' read a 12-character result back as the centre of its finest cell.
        LaengeBreite2Loc = Chr(auffLaenge1 + 65) & Chr(auffBreite1 + 65)
        LaengeBreite2Loc = LaengeBreite2Loc & Chr(auffLaenge2 + 48) & Chr(auffBreite2 + 48)
        LaengeBreite2Loc = LaengeBreite2Loc & Chr(auffLaenge3 + 65) & Chr(auffBreite3 + 65)
        LaengeBreite2Loc = LaengeBreite2Loc & Chr(auffLaenge4 + 48) & Chr(auffBreite4 + 48)
        LaengeBreite2Loc = LaengeBreite2Loc & Chr(auffLaenge5 + 65) & Chr(auffBreite5 + 65)
        LaengeBreite2Loc = LaengeBreite2Loc & Chr(auffLaenge6 + 48) & Chr(auffBreite6 + 48)
    End Function

    ''' <summary>
    ''' Parses text of the form degrees, sDT, then two minute digits and two second digits. The sign
    ''' comes from Math.Sign of the whole string, so the whole string must convert with CDbl. With
    ''' sDT set to ".", "-13.3015" gives -(13 + 30/60 + 15/3600) = -13.50416666667. Any conversion
    ''' error ends at Fehler and returns 0.
    ''' </summary>
    Function LGMS2LDG(Lgms As String) As Double
        '° ' " zu dezimal konvertieren
        '---------------------------------------------------
        On Error GoTo Fehler

        Dim LDG_grad As Double
        Dim LDG_min As Double
        Dim LDG_sek As Double

        Dim Regel As Single
        Regel = Math.Sign(CDbl(Lgms))

        ' Without sDT, the empty-string assignment to Double fails, so the function also ends at
        ' Fehler with 0.
        If InStr(1, Lgms, sDT) > 0 Then
            If Left(Lgms, 1) = "-" Then
                ' The leading "-" is skipped so the degrees parse unsigned; Regel applies the sign
                ' again.
                LDG_grad = Mid(Lgms, 2, InStr(1, Lgms, sDT) - 2)
            Else
                LDG_grad = Mid(Lgms, 1, InStr(1, Lgms, sDT) - 1)
            End If
            LDG_min = Mid(Lgms, InStr(Lgms, sDT) + 1, 2) / 60
            LDG_sek = Mid(Lgms, InStr(Lgms, sDT) + 3, 2) / 3600
            LGMS2LDG = Math.Round(Regel * (LDG_grad + LDG_min + LDG_sek), 11)
        Else
            LGMS2LDG = ""
        End If
        Exit Function
Fehler:
    End Function

    ''' <summary>
    ''' Uses the same layout as LGMS2LDG, but takes the sign from a leading "-" character instead of
    ''' converting the whole string.
    ''' </summary>
    Function BGMS2BDG(Bgms As String) As Double
        '° ' " zu dezimal konvertieren
        '---------------------------------------------------
        On Error GoTo Fehler

        Dim BDG_grad As Double
        Dim BDG_min As Double
        Dim BDG_sek As Double

        Dim Regel As Single
        If Mid(Bgms, 1, 1) = "-" Then
            Regel = -1
        Else
            Regel = 1
        End If


        If InStr(1, Bgms, sDT) > 0 Then
            If Left(Bgms, 1) = "-" Then
                BDG_grad = Mid(Bgms, 2, InStr(1, Bgms, sDT) - 2)
            Else
                BDG_grad = Mid(Bgms, 1, InStr(1, Bgms, sDT) - 1)
            End If
            BDG_min = Mid(Bgms, InStr(Bgms, sDT) + 1, 2) / 60
            BDG_sek = Mid(Bgms, InStr(Bgms, sDT) + 3, 2) / 3600
            BGMS2BDG = Math.Round(Regel * (BDG_grad + BDG_min + BDG_sek), 11)
        Else
            BGMS2BDG = ""
        End If
        Exit Function
Fehler:
    End Function

    ''' <summary>
    ''' Strips a leading "-" and then locates °, ' and the double quote. Each marker present ends
    ''' its field, and missing fields count as zero. With no marker the result is 0, and a parse
    ''' error also gives 0. For example, "-12°30'36"" gives -(12 + 0.5 + 0.01) = -12.51.
    ''' </summary>
    Function GrMiSe2Grdez(GradMinuteSekunde As String) As Double
        'Konvertieren aus der Form 000°00'00.00000" ins dezimale Format    
        Dim Bgms As String
        Dim x As Integer
        Dim y As Integer
        Dim Sekunden As Double
        Dim Minuten As Double
        Dim Grad As Double
        Bgms = GradMinuteSekunde
        'Testen, ob die Eingabe im richtigen Format ist 
        '-------------------------------------------------
        On Error GoTo Fehler

        Dim Negativ As Single
        If Mid(Bgms, 1, 1) = "-" Then
            Negativ = -1
            Bgms = Mid(Bgms, 2, Len(Bgms) - 1)
        Else
            Negativ = 1
        End If
        'Grad auslesen
        '---------------------------------------------------------
        x = InStr(Bgms, "°")
        y = InStr(Bgms, "'")
        Dim Position As Integer
        Position = InStr(Bgms, Chr(34))
        If x = 0 And y = 0 And Position = 0 Then
            GrMiSe2Grdez = 0
            Exit Function
        End If
        If x > 0 And y > 0 And Position > 0 Then
            Grad = Mid(Bgms, 1, x - 1)
            Minuten = Mid(Bgms, x + 1, y - x - 1) / 60
            Sekunden = Mid(Bgms, y + 1, Position - y - 1) / 3600
        End If
        If x > 0 And y > 0 And Position = 0 Then
            Grad = Mid(Bgms, 1, x - 1)
            Minuten = Mid(Bgms, x + 1, y - x - 1) / 60
        End If
        ' With ° and a double quote but no ', the text between them is read as seconds.
        If x > 0 And y = 0 And Position > 0 Then
            Grad = Mid(Bgms, 1, x - 1)
            Sekunden = Mid(Bgms, x + 1, Position - x - 1) / 3600
        End If
        If x = 0 And y > 0 And Position > 0 Then
            Minuten = Mid(Bgms, 1, y - 1) / 60
            Sekunden = Mid(Bgms, y + 1, Position - y - 1) / 3600
        End If
        If x = 0 And y > 0 And Position = 0 Then
            Minuten = Mid(Bgms, 1, y - 1) / 60
        End If
        If x = 0 And y = 0 And Position > 0 Then
            Sekunden = Mid(Bgms, 1, Position - 1) / 3600
        End If
        If x > 0 And y = 0 And Position = 0 Then
            Grad = Mid(Bgms, 1, x - 1)
        End If
        GrMiSe2Grdez = Negativ * (Grad + Minuten + Sekunden)
        Exit Function
Fehler:
        GrMiSe2Grdez = 0
    End Function

    ''' <summary>
    ''' Seconds are rounded to 2 decimals by Format and converted back, so they can reach 60, which
    ''' carries into minutes and then degrees. For 12.51, floating remainders give 30 minutes and
    ''' 35.99999… seconds, which formats to 36, giving 12°30'36". For 1.99999999 the minutes are 59
    ''' and the seconds 59.99996, which round to 60 and carry to 2°00'00".
    ''' </summary>
    Function Dezimalgrad2GradMinuteSekunde(Dezimalgrad As Double) As String
        'Konvertieren aus dem dezimalen Format ins bekannte Format
        '000°00'00.00000" Bei negativer Zahl "-000°00'00.00000"
        Dim dezimalgradx As Double
        Dim Dezimalzahl As Double
        'Formatieren des angegebenen Wertes
        '---------------------------------------------------
        Dezimalzahl = Math.Abs(Dezimalgrad)
        Dim Negativ As Integer
        ' The sign is taken before Abs, so negative input gets "-" in front and 0 prints with no
        ' sign.
        Negativ = Math.Sign(Dezimalgrad)
        Dim x1 As Integer
        Dim x2 As Integer
        Dim Y1 As String
        Dim Y2 As String

        x1 = Dbl2Int(Dezimalzahl)
        x2 = Format(Dbl2Int((Dezimalzahl - x1) * 60), "00")
        dezimalgradx = Format(((Dezimalzahl - x1) * 60 - x2) * 60, "00.00")
        If x2 = 0 Then
            Y1 = "00"
        ElseIf x2 < 10 And x2 > 0 Then
            Y1 = "0" & x2.ToString
        ElseIf x2 = 60 Then
            x1 = x1 + 1
            x2 = 0
            Y1 = "00"
        Else
            Y1 = x2.ToString
        End If
        If dezimalgradx = 0 Then
            Y2 = "00"
        ElseIf dezimalgradx < 10 And dezimalgradx > 0 Then
            Y2 = "0" & dezimalgradx.ToString
        ElseIf dezimalgradx = 60 Then
            x2 = x2 + 1
            Y1 = Format(x2, "00")
            dezimalgradx = 0
            Y2 = "00"
            If x2 = 60 Then
                x1 = x1 + 1
                x2 = 0
                Y1 = "00"
            End If
        Else
            Y2 = dezimalgradx.ToString
        End If
        If Negativ = -1 Then
            Dezimalgrad2GradMinuteSekunde = "-" & x1.ToString & "°" & Y1 & "'" & Y2 & Chr(34)
        Else
            Dezimalgrad2GradMinuteSekunde = x1.ToString & "°" & Y1 & "'" & Y2 & Chr(34)

        End If


    End Function

    ''' <summary>
    ''' Math.Floor rounds toward negative infinity, so -0.5 becomes -1 and 2.7 becomes 2, before
    ''' implicit conversion to Integer.
    ''' </summary>
    Function Dbl2Int(ZahlDbl As Double) As Integer
        Dbl2Int = Math.Floor(ZahlDbl)
    End Function

    ''' <summary>
    ''' Returns fremdeLaenge - eigeneLaenge folded to the shorter way round; a positive result means
    ''' the foreign point lies east. For own 170 and foreign -170 the raw -340 becomes 20, east
    ''' across the 180° meridian. For own -170 and foreign 170 the raw 340 becomes -20.
    ''' </summary>
    Function DeltaLaenge(eigeneLaenge As Double, fremdeLaenge As Double) As Double
        Dim DLaenge As Double = fremdeLaenge - eigeneLaenge

        'Ueber den Nullmeridian gehen?
        If Math.Abs(DLaenge) > 180 Then
            ' For a raw difference between 180 and 360 this gives the short-way magnitude as a
            ' positive number. The checks below restore the sign from the raw difference.
            DLaenge = 360 - Math.Abs(DLaenge)
            If DLaenge > 180 Then
                DLaenge = DLaenge - 360
            End If
        End If
        If fremdeLaenge - eigeneLaenge < -180 Then DeltaLaenge = DLaenge
        If fremdeLaenge - eigeneLaenge > 180 Then DeltaLaenge = -DLaenge
        If fremdeLaenge - eigeneLaenge >= -180 And fremdeLaenge - eigeneLaenge <= 180 Then DeltaLaenge = DLaenge
    End Function

    ''' <summary>
    ''' Returns the current Windows account name after the first backslash, so "DOMAIN\name" gives
    ''' "name". If there is no backslash, IndexOf returns -1 and the whole name is kept.
    ''' </summary>
    Public Function BenutzerName() As String
        Dim Benutzer As New WindowsPrincipal(WindowsIdentity.GetCurrent())
        Dim s As String = Benutzer.Identity.Name
        BenutzerName = s.Substring(s.IndexOf("\") + 1)
    End Function
End Module
