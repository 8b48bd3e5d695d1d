' Converts between latitude/longitude in decimal degrees and a plus-code style string built from a
' 20-symbol alphabet. BrLa2OLC shifts both coordinates to non-negative values, peels off digits
' with steps of 20, 1, 0.05, 0.0025 and 0.000125 degrees, interleaves latitude and longitude
' digits, puts a "+" after the eighth character and appends one character that picks a cell of a
' 5-row by 4-column grid. OLC2LatLon reads a code from frmMain, sums each digit's value times the
' same step sizes and writes the shifted-back coordinates into two other frmMain text boxes.
' OLCcode/StWert and OLCcode5x4Raster/StWertSubBr/StWertSubLa are the matching encode/decode table
' pairs.
Option Strict On
Option Explicit On
Option Infer Off

Partial Module modMain

    '*******************************************************************************************
    '* FUNCTION / SUBROUTINE WHICH CAN BE LATER MOVED INTO A DLL OR HAVE SIMILAR FUNCTIONALITIES    *
    '*******************************************************************************************

    Public Enum USER_PRIV
        ''' <summary>
        ''' Privilege levels numbered consecutively from 0 to 3.
        ''' </summary>
        USER_PRIV_GUEST = 0
        USER_PRIV_USER = 1
        USER_PRIV_POWERUSER = 2
        USER_PRIV_ADMIN = 3
    End Enum


    ''' <summary>
    ''' Encodes latitude sBreite and longitude sLaenge as a 12-character code: four interleaved
    ''' digit pairs, "+", one more pair and one grid character. Latitude in -90..90 and longitude in
    ''' -180..180 keep every digit within 0..19; larger values produce indexes with no symbol.
    ''' </summary>
    Public Function BrLa2OLC(sBreite As String, sLaenge As String) As String
        Dim dBreite As Double
        Dim dLaenge As Double
        Dim sOLC As String

        ' A string CDbl cannot parse (CDbl follows the current culture's decimal separator) jumps
        ' to errHandler and yields "ERROR".
        On Error GoTo errHandler
        ' Adding 90 and 180 makes both values non-negative, so Int truncation always rounds toward
        ' the cell's lower edge.
        dBreite = CDbl(sBreite) + 90
        dLaenge = CDbl(sLaenge) + 180

        'Breitegrad
        Dim br1 As Double
        Dim sBr1 As String

        Dim br2 As Double
        Dim sBr2 As String

        Dim br3 As Double
        Dim sBr3 As String

        Dim br4 As Double
        Dim sBr4 As String

        Dim br5 As Double
        Dim sBr5 As String

        Dim br6 As Double

        'Längengrad
        Dim la1 As Double
        Dim sLa1 As String

        Dim la2 As Double
        Dim sLa2 As String

        Dim la3 As Double
        Dim sLa3 As String

        Dim la4 As Double
        Dim sLa4 As String

        Dim la5 As Double
        Dim sLa5 As String

        Dim la6 As Double

        Dim RestLa As Double
        Dim RestBr As Double

        'Nun geht es daran für die Breiten- und Längengrade die Blöcke zu bestimmen und den OLC-Code zu bilden

        'Breite
        br1 = Int(dBreite / 20)
        ' Each step keeps the whole number of step units as a digit and passes the remainder to
        ' the next, smaller step. Example: latitude 47.5 gives dBreite 137.5, 137.5 / 20 = 6.875,
        ' so br1 = 6 ("8") and the remainder is 17.5, which gives br2 = 17 ("V").
        sBr1 = OLCcode(br1)
        RestBr = dBreite - (br1 * 20)

        br2 = Int(RestBr / 1)
        sBr2 = OLCcode(br2)
        RestBr = RestBr - (br2 * 1)

        ' Each step after the first is 1/20 of the one before (1, 0.05, 0.0025, 0.000125), so
        ' every remainder divided by the next step lies in 0..19.
        br3 = Int(RestBr / 0.05)
        sBr3 = OLCcode(br3)
        RestBr = RestBr - (br3 * 0.05)

        br4 = Int(RestBr / 0.0025)
        sBr4 = OLCcode(br4)
        RestBr = RestBr - (br4 * 0.0025)

        br5 = Int(RestBr / 0.000125)
        sBr5 = OLCcode(br5)
        RestBr = RestBr - (br5 * 0.000125)


        'Ermittlung des letzten Restes für eine 5 x 4 Rasterung (RestBR=125/0,000125= xx = , RestLa=125/0,000125=xx =) o 400 Felder
        br6 = Int(RestBr / 0.000025)
        ' The remainder here is below 0.000125, so dividing by 0.000025 splits it into 5 rows and
        ' br6 stays in 0..4.
        RestBr = RestBr - (br6 * 0.000025)

        ' Längengrad
        la1 = Int(dLaenge / 20)
        ' The longitude runs through the same 20, 1, 0.05, 0.0025, 0.000125 chain. Example:
        ' longitude 8.5 gives 188.5, so la1 = 9 ("F") with remainder 8.5, then la2 = 8 ("C"),
        ' making the code start "8FVC".
        sLa1 = OLCcode(la1)
        RestLa = dLaenge - (la1 * 20)

        la2 = Int(RestLa / 1)
        sLa2 = OLCcode(la2)
        RestLa = RestLa - (la2 * 1)

        la3 = Int(RestLa / 0.05)
        sLa3 = OLCcode(la3)
        RestLa = RestLa - (la3 * 0.05)

        la4 = Int(RestLa / 0.0025)
        sLa4 = OLCcode(la4)
        RestLa = RestLa - (la4 * 0.0025)

        la5 = Int(RestLa / 0.000125)
        sLa5 = OLCcode(la5)
        RestLa = RestLa - (la5 * 0.000125)

        'Ermittlung des letzten Restes für eine 5 x 4 Rasterung (RestBR=125/0,000125= xx = , RestLa=125/0,000125=xx =) o 400 Felder
        la6 = Int(RestLa / 0.00003125)
        RestLa = la5 - (la6 * 0.00003125) 'für spätere Entwicklung


        'Break with 5 x 4  tilling
        Dim s5x4Total As String

        'Initialisierung
        s5x4Total = OLCcode5x4Raster(br6, la6)

        ' Latitude comes before longitude in each pair. OLC2LatLon reads the characters back in
        ' this same order, so the two functions must stay in step.
        sOLC = sBr1 & sLa1 & sBr2 & sLa2 & sBr3 & sLa3 & sBr4 & sLa4 & "+" & sBr5 & sLa5 & s5x4Total
        Return sOLC
errHandler:
        ' The errHandler label sits after Return sOLC, so it is reached only through On Error.
        Return "ERROR"
    End Function
    ''' <summary>
    ''' Maps a digit value 0..19 to its symbol. Any other value, including a fraction, matches no
    ''' branch and returns Nothing, which the &amp; concatenation in BrLa2OLC treats as an empty
    ''' string.
    ''' </summary>
    Public Function OLCcode(Stellenwert As Double) As String
        If Stellenwert = 0 Then
            OLCcode = "2"
        ElseIf Stellenwert = 1 Then
            OLCcode = "3"
        ElseIf Stellenwert = 2 Then
            OLCcode = "4"
        ElseIf Stellenwert = 3 Then
            OLCcode = "5"
        ElseIf Stellenwert = 4 Then
            OLCcode = "6"
        ElseIf Stellenwert = 5 Then
            OLCcode = "7"
        ElseIf Stellenwert = 6 Then
            OLCcode = "8"
        ElseIf Stellenwert = 7 Then
            OLCcode = "9"
        ElseIf Stellenwert = 8 Then
            OLCcode = "C"
        ElseIf Stellenwert = 9 Then
            OLCcode = "F"
        ElseIf Stellenwert = 10 Then
            OLCcode = "G"
        ElseIf Stellenwert = 11 Then
            OLCcode = "H"
        ElseIf Stellenwert = 12 Then
            OLCcode = "J"
        ElseIf Stellenwert = 13 Then
            OLCcode = "M"
        ElseIf Stellenwert = 14 Then
            OLCcode = "P"
        ElseIf Stellenwert = 15 Then
            OLCcode = "Q"
        ElseIf Stellenwert = 16 Then
            OLCcode = "R"
        ElseIf Stellenwert = 17 Then
            OLCcode = "V"
        ElseIf Stellenwert = 18 Then
            OLCcode = "W"
        ElseIf Stellenwert = 19 Then
            OLCcode = "X"
        End If
    End Function
    ''' <summary>
    ''' Picks the symbol of cell (row dBreiteX 0..4, column dLaengeX 0..3). This matches OLCcode(row
    ''' * 4 + column); for example row 2, column 1 gives index 9, "F". A pair outside the grid
    ''' returns Nothing.
    ''' </summary>
    Public Function OLCcode5x4Raster(dBreiteX As Double, dLaengeX As Double) As String
        If dLaengeX = 0 And dBreiteX = 0 Then OLCcode5x4Raster = "2"
        If dLaengeX = 1 And dBreiteX = 0 Then OLCcode5x4Raster = "3"
        If dLaengeX = 2 And dBreiteX = 0 Then OLCcode5x4Raster = "4"
        If dLaengeX = 3 And dBreiteX = 0 Then OLCcode5x4Raster = "5"

        If dLaengeX = 0 And dBreiteX = 1 Then OLCcode5x4Raster = "6"
        If dLaengeX = 1 And dBreiteX = 1 Then OLCcode5x4Raster = "7"
        If dLaengeX = 2 And dBreiteX = 1 Then OLCcode5x4Raster = "8"
        If dLaengeX = 3 And dBreiteX = 1 Then OLCcode5x4Raster = "9"

        If dLaengeX = 0 And dBreiteX = 2 Then OLCcode5x4Raster = "C"
        If dLaengeX = 1 And dBreiteX = 2 Then OLCcode5x4Raster = "F"
        If dLaengeX = 2 And dBreiteX = 2 Then OLCcode5x4Raster = "G"
        If dLaengeX = 3 And dBreiteX = 2 Then OLCcode5x4Raster = "H"

        If dLaengeX = 0 And dBreiteX = 3 Then OLCcode5x4Raster = "J"
        If dLaengeX = 1 And dBreiteX = 3 Then OLCcode5x4Raster = "M"
        If dLaengeX = 2 And dBreiteX = 3 Then OLCcode5x4Raster = "P"
        If dLaengeX = 3 And dBreiteX = 3 Then OLCcode5x4Raster = "Q"

        If dLaengeX = 0 And dBreiteX = 4 Then OLCcode5x4Raster = "R"
        If dLaengeX = 1 And dBreiteX = 4 Then OLCcode5x4Raster = "V"
        If dLaengeX = 2 And dBreiteX = 4 Then OLCcode5x4Raster = "W"
        If dLaengeX = 3 And dBreiteX = 4 Then OLCcode5x4Raster = "X"

    End Function
    ''' <summary>
    ''' Decodes the code in frmMain.txtOLC, adding each digit pair only if the text is long enough
    ''' to hold it, so a shorter code decodes to the corner of a larger cell.
    ''' </summary>
    Public Sub OLC2LatLon()
        Dim LatCalc As Double
        Dim LonCalc As Double

        Dim sStellenwert As String, sOLX As String

        LatCalc = 0 'Breitengrad
        LonCalc = 0 'Längengrad

        sOLX = frmMain.txtOLC.Text
        ' The first pair is worth 20 degrees per unit, mirroring br1 and la1 in BrLa2OLC.
        If Len(sOLX) >= 2 Then
            sStellenwert = Mid(sOLX, 1, 1)
            LatCalc = StWert(sStellenwert) * 20
            sStellenwert = Mid(sOLX, 2, 1)
            LonCalc = StWert(sStellenwert) * 20
        End If
        If Len(sOLX) >= 4 Then
            sStellenwert = Mid(sOLX, 3, 1)
            LatCalc = LatCalc + StWert(sStellenwert) * 1
            sStellenwert = Mid(sOLX, 4, 1)
            LonCalc = LonCalc + StWert(sStellenwert) * 1
        End If
        If Len(sOLX) >= 6 Then
            sStellenwert = Mid(sOLX, 5, 1)
            LatCalc = LatCalc + StWert(sStellenwert) * 0.05
            sStellenwert = Mid(sOLX, 6, 1)
            LonCalc = LonCalc + StWert(sStellenwert) * 0.05
        End If
        If Len(sOLX) >= 8 Then
            sStellenwert = Mid(sOLX, 7, 1)
            LatCalc = LatCalc + StWert(sStellenwert) * 0.0025
            sStellenwert = Mid(sOLX, 8, 1)
            LonCalc = LonCalc + StWert(sStellenwert) * 0.0025
        End If
        If Len(sOLX) >= 9 Then
            sStellenwert = CStr(Mid(sOLX, 9, 1) = "+")
        End If
        ' A code of exactly 11 characters makes Mid at position 12 return an empty string;
        ' StWertSubBr and StWertSubLa match no case for it and return 0, so no grid offset is
        ' added.
        If Len(sOLX) >= 11 Then
            sStellenwert = Mid(sOLX, 10, 1)
            LatCalc = LatCalc + StWert(sStellenwert) * 0.000125
            sStellenwert = Mid(sOLX, 11, 1)
            LonCalc = LonCalc + StWert(sStellenwert) * 0.000125
            sStellenwert = Mid(sOLX, 12, 1) ' Sub Stellen
            ' The grid character is split back into its row (0..4, steps of 0.000025) and column
            ' (0..3, steps of 0.00003125).
            LatCalc = LatCalc + StWertSubBr(sStellenwert) * 0.000025
            LonCalc = LonCalc + StWertSubLa(sStellenwert) * 0.00003125
        End If

        ' Subtracting 90 and 180 undoes the shift from BrLa2OLC. The sums give the cell's
        ' lower-left corner rather than its centre, rounded to 8 decimals.
        frmMain.txtFGB.Text = (Math.Round(LatCalc - 90, 8)).ToString 'Breitengrad
        frmMain.txtFGL.Text = (Math.Round(LonCalc - 180, 8)).ToString 'Längengrad
    End Sub
    ''' <summary>
    ''' Inverse of OLCcode. A character not listed matches no case, so the function returns 0, the
    ''' same value as "2" or the padding "0".
    ''' </summary>
    Public Function StWert(sStelle As String) As Double
        Select Case sStelle
            Case "2" : StWert = 0
            Case "3" : StWert = 1
            Case "4" : StWert = 2
            Case "5" : StWert = 3
            Case "6" : StWert = 4
            Case "7" : StWert = 5
            Case "8" : StWert = 6
            Case "9" : StWert = 7
            Case "C" : StWert = 8
            Case "F" : StWert = 9
            Case "G" : StWert = 10
            Case "H" : StWert = 11
            Case "J" : StWert = 12
            Case "M" : StWert = 13
            Case "P" : StWert = 14
            Case "Q" : StWert = 15
            Case "R" : StWert = 16
            Case "V" : StWert = 17
            Case "W" : StWert = 18
            Case "X" : StWert = 19
            Case "0" : StWert = 0 ' pad Situation
        End Select
    End Function
    ''' <summary>
    ''' Gives the grid row of a final symbol: its OLCcode index divided by 4 with the remainder
    ''' dropped, so each run of four symbols shares a row.
    ''' </summary>
    Public Function StWertSubBr(sStelle As String) As Double
        Select Case sStelle
            Case "2" : StWertSubBr = 0
            Case "3" : StWertSubBr = 0
            Case "4" : StWertSubBr = 0
            Case "5" : StWertSubBr = 0
            Case "6" : StWertSubBr = 1
            Case "7" : StWertSubBr = 1
            Case "8" : StWertSubBr = 1
            Case "9" : StWertSubBr = 1
            Case "C" : StWertSubBr = 2
            Case "F" : StWertSubBr = 2
            Case "G" : StWertSubBr = 2
            Case "H" : StWertSubBr = 2
            Case "J" : StWertSubBr = 3
            Case "M" : StWertSubBr = 3
            Case "P" : StWertSubBr = 3
            Case "Q" : StWertSubBr = 3
            Case "R" : StWertSubBr = 4
            Case "V" : StWertSubBr = 4
            Case "W" : StWertSubBr = 4
            Case "X" : StWertSubBr = 4
        End Select
    End Function
    ''' <summary>
    ''' Gives the grid column of a final symbol: its OLCcode index modulo 4, so symbols four places
    ''' apart share a column.
    ''' </summary>
    Public Function StWertSubLa(sStelle As String) As Double
        Select Case sStelle
            Case "2" : StWertSubLa = 0
            Case "6" : StWertSubLa = 0
            Case "C" : StWertSubLa = 0
            Case "J" : StWertSubLa = 0
            Case "R" : StWertSubLa = 0
            Case "3" : StWertSubLa = 1
            Case "7" : StWertSubLa = 1
            Case "F" : StWertSubLa = 1
            Case "M" : StWertSubLa = 1
            Case "V" : StWertSubLa = 1
            Case "4" : StWertSubLa = 2
            Case "8" : StWertSubLa = 2
            Case "G" : StWertSubLa = 2
            Case "P" : StWertSubLa = 2
            Case "W" : StWertSubLa = 2
            Case "5" : StWertSubLa = 3
            Case "9" : StWertSubLa = 3
            Case "H" : StWertSubLa = 3
            Case "Q" : StWertSubLa = 3
            Case "X" : StWertSubLa = 3
        End Select
    End Function

End Module
