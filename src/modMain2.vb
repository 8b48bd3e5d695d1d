''' <summary>
''' Converts between decimal longitude/latitude, a grid of 56 numbered regions, and a short locator.
''' The locator is two letters, two digits and an optional fifth letter. The functions also write
''' their results into frmMain and frmMap controls. The regions tile the globe in 8 longitude
''' columns and 7 latitude rows, numbered row by row from the north-west corner. The selected
''' region's bounds are kept in the shared variables dLmin, dLmax, dBmin and dBmax. RegionZuordnen
''' (by number) or RegionErmitteln (by coordinates) must set those bounds before QRALoc2DegDec
''' decodes a locator, because its letters count cells from the region's west and south edges;
''' DegDec2QRALoc finds the region edges itself, and BuchstabenLB lists the letters valid in a
''' region.
''' </summary>
Module modMain2

    ' Input : RegionInGrad (string)
    ' Output: Region_Name (string)
    Function RegionZuordnen(ByVal sReg As String) As String
        ' Looks up region number sReg (the text "1" to "56"). Unless bolReg is True, it ticks the
        ' matching frmMap radio button, stores the region's bounds in dLmin, dLmax, dBmin and
        ' dBmax, and returns the region's label. Unlike RegionErmitteln, it does not write the
        ' label into frmMain.cbRegion. Every bound pair is half-open: the lower value is included
        ' and the upper excluded. When bolReg is True, every branch, Case Else included, returns
        ' the empty string before anything is touched, so the bounds and the map keep their
        ' previous state.
        Dim Region_Name As String = ""
        ' Numbering rule behind all cases: region = row * 8 + column + 1, where row 0 is 66° N to
        ' 90° N and column 0 is 180° W to 156° W. Example: 40° N to 66° N is row 1 and 0° to 52° E
        ' is column 4, so region "13" = 1 * 8 + 4 + 1. The match is on the exact text, so "013" or
        ' " 13" falls through to Case Else.
        Select Case sReg
            Case "1"
                ' The check sits before any assignment, so with bolReg True, Region_Name is still
                ' its initial empty string when it is returned.
                If bolReg = True Then Return Region_Name
                frmMap.rb1.Checked = True
                Region_Name = "180° W <= Longitude < 156° W  |  66° N <= Latitude < 90° N"
                ' Bounds are signed decimal degrees, with west and south negative. This edge
                ' column is 24° wide (-180 to -156), while the six inner columns are 52° wide. The
                ' top row is 24° high (66 to 90), while the rows below are 26°. These sizes decide
                ' how many letters BuchstabenLB allows.
                dLmin = -180.0 : dLmax = -156.0 : dBmin = 66.0 : dBmax = 90.0
            Case "2"
                If bolReg = True Then Return Region_Name
                frmMap.rb2.Checked = True
                Region_Name = "156° W <= Longitude < 104° W  |  66° N <= Latitude < 90° N"
                dLmin = -156.0 : dLmax = -104.0 : dBmin = 66.0 : dBmax = 90.0
            Case "3"
                If bolReg = True Then Return Region_Name
                frmMap.rb3.Checked = True
                Region_Name = "104° W <= Longitude < 52° W  |  66° N <= Latitude < 90° N"
                dLmin = -104.0 : dLmax = -52.0 : dBmin = 66.0 : dBmax = 90.0
            Case "4"
                If bolReg = True Then Return Region_Name
                frmMap.rb4.Checked = True
                Region_Name = "52° W <= Longitude < 0°  |  66° N <= Latitude < 90° N"
                dLmin = -52.0 : dLmax = 0.0 : dBmin = 66.0 : dBmax = 90.0
            Case "5"
                If bolReg = True Then Return Region_Name
                frmMap.rb5.Checked = True
                Region_Name = "0° <= Longitude < 52° E  |  66° N <= Latitude < 90° N"
                dLmin = 0.0 : dLmax = 52.0 : dBmin = 66.0 : dBmax = 90.0
            Case "6"
                If bolReg = True Then Return Region_Name
                frmMap.rb6.Checked = True
                Region_Name = "52° E <= Longitude < 104° E  |  66° N <= Latitude < 90° N"
                dLmin = 52.0 : dLmax = 104.0 : dBmin = 66.0 : dBmax = 90.0
            Case "7"
                If bolReg = True Then Return Region_Name
                frmMap.rb7.Checked = True
                Region_Name = "104° E <= Longitude < 156° E  |  66° N <= Latitude < 90° N"
                dLmin = 104.0 : dLmax = 156.0 : dBmin = 66.0 : dBmax = 90.0
            Case "8"
                If bolReg = True Then Return Region_Name
                frmMap.rb8.Checked = True
                Region_Name = "156° E <= Longitude < 180° E  |  66° N <= Latitude < 90° N"
                ' The last column ends at 180 and excludes it, so a longitude of exactly 180
                ' belongs to no region in RegionErmitteln; DegDec2QRALoc moves such values just
                ' inside.
                dLmin = 156.0 : dLmax = 180.0 : dBmin = 66.0 : dBmax = 90.0
            Case "9"
                If bolReg = True Then Return Region_Name
                frmMap.rb9.Checked = True
                Region_Name = "180° W <= Longitude < 156° W  |  40° N <= Latitude < 66° N"
                dLmin = -180.0 : dLmax = -156.0 : dBmin = 40.0 : dBmax = 66.0
            Case "10"
                If bolReg = True Then Return Region_Name
                frmMap.rb10.Checked = True
                Region_Name = "156° W <= Longitude < 104° W  |  40° N <= Latitude < 66° N"
                dLmin = -156.0 : dLmax = -104.0 : dBmin = 40.0 : dBmax = 66.0
            Case "11"
                If bolReg = True Then Return Region_Name
                frmMap.rb11.Checked = True
                Region_Name = "104° W <= Longitude < 52° W  |  40° N <= Latitude < 66° N"
                dLmin = -104.0 : dLmax = -52.0 : dBmin = 40.0 : dBmax = 66.0
            Case "12"
                If bolReg = True Then Return Region_Name
                frmMap.rb12.Checked = True
                Region_Name = "52° W <= Longitude < 0°  |  40° N <= Latitude < 66° N"
                dLmin = -52.0 : dLmax = 0.0 : dBmin = 40.0 : dBmax = 66.0
            Case "13"
                If bolReg = True Then Return Region_Name
                frmMap.rb13.Checked = True
                Region_Name = "0° <= Longitude < 52° E  |  40° N <= Latitude < 66° N"
                dLmin = 0.0 : dLmax = 52.0 : dBmin = 40.0 : dBmax = 66.0
            Case "14"
                If bolReg = True Then Return Region_Name
                frmMap.rb14.Checked = True
                Region_Name = "52° E <= Longitude < 104° E  |  40° N <= Latitude < 66° N"
                dLmin = 52.0 : dLmax = 104.0 : dBmin = 40.0 : dBmax = 66.0
            Case "15"
                If bolReg = True Then Return Region_Name
                frmMap.rb15.Checked = True
                Region_Name = "104° E <= Longitude < 156° E  |  40° N <= Latitude < 66° N"
                dLmin = 104.0 : dLmax = 156.0 : dBmin = 40.0 : dBmax = 66.0
            Case "16"
                If bolReg = True Then Return Region_Name
                frmMap.rb16.Checked = True
                Region_Name = "156° E <= Longitude < 180° E  |  40° N <= Latitude < 66° N"
                dLmin = 156.0 : dLmax = 180.0 : dBmin = 40.0 : dBmax = 66.0
            Case "17"
                If bolReg = True Then Return Region_Name
                frmMap.rb17.Checked = True
                Region_Name = "180° W <= Longitude < 156° W  |  14° N <= Latitude < 40° N"
                dLmin = -180.0 : dLmax = -156.0 : dBmin = 14.0 : dBmax = 40.0
            Case "18"
                If bolReg = True Then Return Region_Name
                frmMap.rb18.Checked = True
                Region_Name = "156° W <= Longitude < 104° W  |  14° N <= Latitude < 40° N"
                dLmin = -156.0 : dLmax = -104.0 : dBmin = 14.0 : dBmax = 40.0
            Case "19"
                If bolReg = True Then Return Region_Name
                frmMap.rb19.Checked = True
                Region_Name = "104° W <= Longitude < 52° W  |  14° N <= Latitude < 40° N"
                dLmin = -104.0 : dLmax = -52.0 : dBmin = 14.0 : dBmax = 40.0
            Case "20"
                If bolReg = True Then Return Region_Name
                frmMap.rb20.Checked = True
                Region_Name = "52° W <= Longitude < 0°  |  14° N <= Latitude < 40° N"
                dLmin = -52.0 : dLmax = 0.0 : dBmin = 14.0 : dBmax = 40.0
            Case "21"
                If bolReg = True Then Return Region_Name
                frmMap.rb21.Checked = True
                Region_Name = "0° <= Longitude < 52° E  |  14° N <= Latitude < 40° N"
                dLmin = 0.0 : dLmax = 52.0 : dBmin = 14.0 : dBmax = 40.0
            Case "22"
                If bolReg = True Then Return Region_Name
                frmMap.rb22.Checked = True
                Region_Name = "52° E <= Longitude < 104° E  |  14° N <= Latitude < 40° N"
                dLmin = 52.0 : dLmax = 104.0 : dBmin = 14.0 : dBmax = 40.0
            Case "23"
                If bolReg = True Then Return Region_Name
                frmMap.rb23.Checked = True
                Region_Name = "104° E <= Longitude < 156° E  |  14° N <= Latitude < 40° N"
                dLmin = 104.0 : dLmax = 156.0 : dBmin = 14.0 : dBmax = 40.0
            Case "24"
                If bolReg = True Then Return Region_Name
                frmMap.rb24.Checked = True
                Region_Name = "156° E <= Longitude < 180° E  |  14° N <= Latitude < 40° N"
                dLmin = 156.0 : dLmax = 180.0 : dBmin = 14.0 : dBmax = 40.0
            Case "25"
                If bolReg = True Then Return Region_Name
                frmMap.rb25.Checked = True
                Region_Name = "180° W <= Longitude < 156° W  |  12° S <= Latitude < 14° N"
                ' From row 1 down, every latitude band is 26° high; this row straddles the
                ' equator, from -12 to 14.
                dLmin = -180.0 : dLmax = -156.0 : dBmin = -12.0 : dBmax = 14.0
            Case "26"
                If bolReg = True Then Return Region_Name
                frmMap.rb26.Checked = True
                Region_Name = "156° W <= Longitude < 104° W  |  12° S <= Latitude < 14° N"
                dLmin = -156.0 : dLmax = -104.0 : dBmin = -12.0 : dBmax = 14.0
            Case "27"
                If bolReg = True Then Return Region_Name
                frmMap.rb27.Checked = True
                Region_Name = "104° W <= Longitude < 52° W  |  12° S <= Latitude < 14° N"
                dLmin = -104.0 : dLmax = -52.0 : dBmin = -12.0 : dBmax = 14.0
            Case "28"
                If bolReg = True Then Return Region_Name
                frmMap.rb28.Checked = True
                Region_Name = "52° W <= Longitude < 0°  |  12° S <= Latitude < 14° N"
                dLmin = -52.0 : dLmax = 0.0 : dBmin = -12.0 : dBmax = 14.0
            Case "29"
                If bolReg = True Then Return Region_Name
                frmMap.rb29.Checked = True
                Region_Name = "0° <= Longitude < 52° E  |  12° S <= Latitude < 14° N"
                dLmin = 0.0 : dLmax = 52.0 : dBmin = -12.0 : dBmax = 14.0
            Case "30"
                If bolReg = True Then Return Region_Name
                frmMap.rb30.Checked = True
                Region_Name = "52° E <= Longitude < 104° E  |  12° S <= Latitude < 14° N"
                dLmin = 52.0 : dLmax = 104.0 : dBmin = -12.0 : dBmax = 14.0
            Case "31"
                If bolReg = True Then Return Region_Name
                frmMap.rb31.Checked = True
                Region_Name = "104° E <= Longitude < 156° E  |  12° S <= Latitude < 14° N"
                dLmin = 104.0 : dLmax = 156.0 : dBmin = -12.0 : dBmax = 14.0
            Case "32"
                If bolReg = True Then Return Region_Name
                frmMap.rb32.Checked = True
                Region_Name = "156° E <= Longitude < 180° E  |  12° S <= Latitude < 14° N"
                dLmin = 156.0 : dLmax = 180.0 : dBmin = -12.0 : dBmax = 14.0
            Case "33"
                If bolReg = True Then Return Region_Name
                frmMap.rb33.Checked = True
                Region_Name = "180° W <= Longitude < 156° W  |  38° S <= Latitude < 12° S"
                dLmin = -180.0 : dLmax = -156.0 : dBmin = -38.0 : dBmax = -12.0
            Case "34"
                If bolReg = True Then Return Region_Name
                frmMap.rb34.Checked = True
                Region_Name = "156° W <= Longitude < 104° W  |  38° S <= Latitude < 12° S"
                dLmin = -156.0 : dLmax = -104.0 : dBmin = -38.0 : dBmax = -12.0
            Case "35"
                If bolReg = True Then Return Region_Name
                frmMap.rb35.Checked = True
                Region_Name = "104° W <= Longitude < 52° W  |  38° S <= Latitude < 12° S"
                dLmin = -104.0 : dLmax = -52.0 : dBmin = -38.0 : dBmax = -12.0
            Case "36"
                If bolReg = True Then Return Region_Name
                frmMap.rb36.Checked = True
                Region_Name = "52° W <= Longitude < 0°  |  38° S <= Latitude < 12° S"
                dLmin = -52.0 : dLmax = 0.0 : dBmin = -38.0 : dBmax = -12.0
            Case "37"
                If bolReg = True Then Return Region_Name
                frmMap.rb37.Checked = True
                Region_Name = "0° <= Longitude < 52° E  |  38° S <= Latitude < 12° S"
                dLmin = 0.0 : dLmax = 52.0 : dBmin = -38.0 : dBmax = -12.0
            Case "38"
                If bolReg = True Then Return Region_Name
                frmMap.rb38.Checked = True
                Region_Name = "52° E <= Longitude < 104° E  |  38° S <= Latitude < 12° S"
                dLmin = 52.0 : dLmax = 104.0 : dBmin = -38.0 : dBmax = -12.0
            Case "39"
                If bolReg = True Then Return Region_Name
                frmMap.rb39.Checked = True
                Region_Name = "104° E <= Longitude < 156° E  |  38° S <= Latitude < 12° S"
                dLmin = 104.0 : dLmax = 156.0 : dBmin = -38.0 : dBmax = -12.0
            Case "40"
                If bolReg = True Then Return Region_Name
                frmMap.rb40.Checked = True
                Region_Name = "156° E <= Longitude < 180° E  |  38° S <= Latitude < 12° S"
                dLmin = 156.0 : dLmax = 180.0 : dBmin = -38.0 : dBmax = -12.0
            Case "41"
                If bolReg = True Then Return Region_Name
                frmMap.rb41.Checked = True
                Region_Name = "180° W <= Longitude < 156° W  |  64° S <= Latitude < 38° S"
                dLmin = -180.0 : dLmax = -156.0 : dBmin = -64.0 : dBmax = -38.0
            Case "42"
                If bolReg = True Then Return Region_Name
                frmMap.rb42.Checked = True
                Region_Name = "156° W <= Longitude < 104° W  |  64° S <= Latitude < 38° S"
                dLmin = -156.0 : dLmax = -104.0 : dBmin = -64.0 : dBmax = -38.0
            Case "43"
                If bolReg = True Then Return Region_Name
                frmMap.rb43.Checked = True
                Region_Name = "104° W <= Longitude < 52° W  |  64° S <= Latitude < 38° S"
                dLmin = -104.0 : dLmax = -52.0 : dBmin = -64.0 : dBmax = -38.0
            Case "44"
                If bolReg = True Then Return Region_Name
                frmMap.rb44.Checked = True
                Region_Name = "52° W <= Longitude < 0°  |  64° S <= Latitude < 38° S"
                dLmin = -52.0 : dLmax = 0.0 : dBmin = -64.0 : dBmax = -38.0
            Case "45"
                If bolReg = True Then Return Region_Name
                frmMap.rb45.Checked = True
                Region_Name = "0° <= Longitude < 52° E  |  64° S <= Latitude < 38° S"
                dLmin = 0.0 : dLmax = 52.0 : dBmin = -64.0 : dBmax = -38.0
            Case "46"
                If bolReg = True Then Return Region_Name
                frmMap.rb46.Checked = True
                Region_Name = "52° E <= Longitude < 104° E  |  64° S <= Latitude < 38° S"
                dLmin = 52.0 : dLmax = 104.0 : dBmin = -64.0 : dBmax = -38.0
            Case "47"
                If bolReg = True Then Return Region_Name
                frmMap.rb47.Checked = True
                Region_Name = "104° E <= Longitude < 156° E  |  64° S <= Latitude < 38° S"
                dLmin = 104.0 : dLmax = 156.0 : dBmin = -64.0 : dBmax = -38.0
            Case "48"
                If bolReg = True Then Return Region_Name
                frmMap.rb48.Checked = True
                Region_Name = "156° E <= Longitude < 180° E  |  64° S <= Latitude < 38° S"
                dLmin = 156.0 : dLmax = 180.0 : dBmin = -64.0 : dBmax = -38.0
            Case "49"
                If bolReg = True Then Return Region_Name
                frmMap.rb49.Checked = True
                Region_Name = "180° W <= Longitude < 156° W  |  90° S <= Latitude < 64° S"
                ' The bottom row starts at -90 itself, so the south pole lies inside regions 49 to
                ' 56.
                dLmin = -180.0 : dLmax = -156.0 : dBmin = -90.0 : dBmax = -64.0
            Case "50"
                If bolReg = True Then Return Region_Name
                frmMap.rb50.Checked = True
                Region_Name = "156° W <= Longitude < 104° W  |  90° S <= Latitude < 64° S"
                dLmin = -156.0 : dLmax = -104.0 : dBmin = -90.0 : dBmax = -64.0
            Case "51"
                If bolReg = True Then Return Region_Name
                frmMap.rb51.Checked = True
                Region_Name = "104° W <= Longitude < 52° W  |  90° S <= Latitude < 64° S"
                dLmin = -104.0 : dLmax = -52.0 : dBmin = -90.0 : dBmax = -64.0
            Case "52"
                If bolReg = True Then Return Region_Name
                frmMap.rb52.Checked = True
                Region_Name = "52° W <= Longitude < 0°  |  90° S <= Latitude < 64° S"
                dLmin = -52.0 : dLmax = 0.0 : dBmin = -90.0 : dBmax = -64.0
            Case "53"
                If bolReg = True Then Return Region_Name
                frmMap.rb53.Checked = True
                Region_Name = "0° <= Longitude < 52° E  |  90° S <= Latitude < 64° S"
                dLmin = 0.0 : dLmax = 52.0 : dBmin = -90.0 : dBmax = -64.0
            Case "54"
                If bolReg = True Then Return Region_Name
                frmMap.rb54.Checked = True
                Region_Name = "52° E <= Longitude < 104° E  |  90° S <= Latitude < 64° S"
                dLmin = 52.0 : dLmax = 104.0 : dBmin = -90.0 : dBmax = -64.0
            Case "55"
                If bolReg = True Then Return Region_Name
                frmMap.rb55.Checked = True
                Region_Name = "104° E <= Longitude < 156° E  |  90° S <= Latitude < 64° S"
                dLmin = 104.0 : dLmax = 156.0 : dBmin = -90.0 : dBmax = -64.0
            Case "56"
                If bolReg = True Then Return Region_Name
                frmMap.rb56.Checked = True
                Region_Name = "156° E <= Longitude < 180° E  |  90° S <= Latitude < 64° S"
                dLmin = 156.0 : dLmax = 180.0 : dBmin = -90.0 : dBmax = -64.0
            Case Else
                If bolReg = True Then Return Region_Name
                ' Any other text, the empty string included, zeroes all four bounds. A later
                ' QRALoc2DegDec then counts letters from 0° longitude and 0° latitude with the
                ' "A"-based rule.
                Region_Name = ""
                dLmin = 0.0 : dLmax = 0.0 : dBmin = 0.0 : dBmax = 0.0
        End Select
        ' Assigning to the function name sets the value End Function returns; the early Return
        ' statements above leave before this line and return the empty string.
        RegionZuordnen = Region_Name
    End Function

    ' Input : RegionInDegree (Double)
    ' Output: Region_Normal (string)
    Function RegionErmitteln(ByVal LaengeInGrad As Double, ByVal BreiteInGrad As Double) As String
        ' Finds which of the 56 regions contains the point (longitude, latitude in decimal
        ' degrees). For the match, it returns the region number as text, ticks the frmMap radio
        ' button, writes the label into frmMain.cbRegion, and stores the bounds. Unlike
        ' RegionZuordnen, it ignores bolReg. Each test includes its lower bounds and excludes its
        ' upper ones, and the rectangles do not overlap, so at most one of the 56 If blocks fires,
        ' even though all of them are evaluated.
        Dim Region_Normal As String = ""
        ' Example: longitude 4.7, latitude 43.5625 fails every test except the one for 0 <=
        ' longitude < 52 and 40 <= latitude < 66, giving "13". Longitude 180 or latitude 90
        ' matches nothing, and neither does NaN, since every comparison with it is false. In those
        ' cases the result is the empty string, and the controls and bounds keep their previous
        ' values.
        If LaengeInGrad >= -180.0 And LaengeInGrad < -156.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "1"
            frmMap.rb1.Checked = True
            ' The label text here matches the string RegionZuordnen returns for the same region,
            ' so both paths show identical text; a change to one label needs the same change in
            ' the other function.
            frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  66° N <= Latitude < 90° N"
            dLmin = -180.0 : dLmax = -156.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        If LaengeInGrad >= -156.0 And LaengeInGrad < -104.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "2"
            frmMap.rb2.Checked = True
            frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  66° N <= Latitude < 90° N"
            dLmin = -156.0 : dLmax = -104.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        If LaengeInGrad >= -104.0 And LaengeInGrad < -52.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "3"
            frmMap.rb3.Checked = True
            frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  66° N <= Latitude < 90° N"
            dLmin = -104.0 : dLmax = -52.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        If LaengeInGrad >= -52.0 And LaengeInGrad < 0.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "4"
            frmMap.rb4.Checked = True
            frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  66° N <= Latitude < 90° N"
            dLmin = -52.0 : dLmax = 0.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        If LaengeInGrad >= 0.0 And LaengeInGrad < 52.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "5"
            frmMap.rb5.Checked = True
            frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  66° N <= Latitude < 90° N"
            dLmin = 0.0 : dLmax = 52.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        If LaengeInGrad >= 52.0 And LaengeInGrad < 104.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "6"
            frmMap.rb6.Checked = True
            frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  66° N <= Latitude < 90° N"
            dLmin = 52.0 : dLmax = 104.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        If LaengeInGrad >= 104.0 And LaengeInGrad < 156.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "7"
            frmMap.rb7.Checked = True
            frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  66° N <= Latitude < 90° N"
            dLmin = 104.0 : dLmax = 156.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        ' Together with the If blocks above, this completes row 0 (regions 1 to 8), whose upper
        ' latitude bound of 90 is excluded.
        If LaengeInGrad >= 156.0 And LaengeInGrad < 180.0 And BreiteInGrad >= 66.0 And BreiteInGrad < 90.0 Then
            Region_Normal = "8"
            frmMap.rb8.Checked = True
            frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  66° N <= Latitude < 90° N"
            dLmin = 156.0 : dLmax = 180.0 : dBmin = 66.0 : dBmax = 90.0
        End If
        If LaengeInGrad >= -180.0 And LaengeInGrad < -156.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "9"
            frmMap.rb9.Checked = True
            frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  40° N <= Latitude < 66° N"
            dLmin = -180.0 : dLmax = -156.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= -156.0 And LaengeInGrad < -104.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "10"
            frmMap.rb10.Checked = True
            frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  40° N <= Latitude < 66° N"
            dLmin = -156.0 : dLmax = -104.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= -104.0 And LaengeInGrad < -52.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "11"
            frmMap.rb11.Checked = True
            frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  40° N <= Latitude < 66° N"
            dLmin = -104.0 : dLmax = -52.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= -52.0 And LaengeInGrad < 0.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "12"
            frmMap.rb12.Checked = True
            frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  40° N <= Latitude < 66° N"
            dLmin = -52.0 : dLmax = 0.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= 0.0 And LaengeInGrad < 52.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "13"
            frmMap.rb13.Checked = True
            frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  40° N <= Latitude < 66° N"
            dLmin = 0.0 : dLmax = 52.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= 52.0 And LaengeInGrad < 104.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "14"
            frmMap.rb14.Checked = True
            frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  40° N <= Latitude < 66° N"
            dLmin = 52.0 : dLmax = 104.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= 104.0 And LaengeInGrad < 156.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "15"
            frmMap.rb15.Checked = True
            frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  40° N <= Latitude < 66° N"
            dLmin = 104.0 : dLmax = 156.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= 156.0 And LaengeInGrad < 180.0 And BreiteInGrad >= 40.0 And BreiteInGrad < 66.0 Then
            Region_Normal = "16"
            frmMap.rb16.Checked = True
            frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  40° N <= Latitude < 66° N"
            dLmin = 156.0 : dLmax = 180.0 : dBmin = 40.0 : dBmax = 66.0
        End If
        If LaengeInGrad >= -180.0 And LaengeInGrad < -156.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "17"
            frmMap.rb17.Checked = True
            frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  14° N <= Latitude < 40° N"
            dLmin = -180.0 : dLmax = -156.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= -156.0 And LaengeInGrad < -104.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "18"
            frmMap.rb18.Checked = True
            frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  14° N <= Latitude < 40° N"
            dLmin = -156.0 : dLmax = -104.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= -104.0 And LaengeInGrad < -52.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "19"
            frmMap.rb19.Checked = True
            frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  14° N <= Latitude < 40° N"
            dLmin = -104.0 : dLmax = -52.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= -52.0 And LaengeInGrad < 0.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "20"
            frmMap.rb20.Checked = True
            frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  14° N <= Latitude < 40° N"
            dLmin = -52.0 : dLmax = 0.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= 0.0 And LaengeInGrad < 52.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "21"
            frmMap.rb21.Checked = True
            frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  14° N <= Latitude < 40° N"
            dLmin = 0.0 : dLmax = 52.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= 52.0 And LaengeInGrad < 104.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "22"
            frmMap.rb22.Checked = True
            frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  14° N <= Latitude < 40° N"
            dLmin = 52.0 : dLmax = 104.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= 104.0 And LaengeInGrad < 156.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "23"
            frmMap.rb23.Checked = True
            frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  14° N <= Latitude < 40° N"
            dLmin = 104.0 : dLmax = 156.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= 156.0 And LaengeInGrad < 180.0 And BreiteInGrad >= 14.0 And BreiteInGrad < 40.0 Then
            Region_Normal = "24"
            frmMap.rb24.Checked = True
            frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  14° N <= Latitude < 40° N"
            dLmin = 156.0 : dLmax = 180.0 : dBmin = 14.0 : dBmax = 40.0
        End If
        If LaengeInGrad >= -180.0 And LaengeInGrad < -156.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "25"
            frmMap.rb25.Checked = True
            frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  12° S <= Latitude < 14° N"
            dLmin = -180.0 : dLmax = -156.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= -156.0 And LaengeInGrad < -104.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "26"
            frmMap.rb26.Checked = True
            frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  12° S <= Latitude < 14° N"
            dLmin = -156.0 : dLmax = -104.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= -104.0 And LaengeInGrad < -52.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "27"
            frmMap.rb27.Checked = True
            frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  12° S <= Latitude < 14° N"
            dLmin = -104.0 : dLmax = -52.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= -52.0 And LaengeInGrad < 0.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "28"
            frmMap.rb28.Checked = True
            frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  12° S <= Latitude < 14° N"
            dLmin = -52.0 : dLmax = 0.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= 0.0 And LaengeInGrad < 52.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "29"
            frmMap.rb29.Checked = True
            frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  12° S <= Latitude < 14° N"
            dLmin = 0.0 : dLmax = 52.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= 52.0 And LaengeInGrad < 104.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "30"
            frmMap.rb30.Checked = True
            frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  12° S <= Latitude < 14° N"
            dLmin = 52.0 : dLmax = 104.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= 104.0 And LaengeInGrad < 156.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "31"
            frmMap.rb31.Checked = True
            frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  12° S <= Latitude < 14° N"
            dLmin = 104.0 : dLmax = 156.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= 156.0 And LaengeInGrad < 180.0 And BreiteInGrad >= -12.0 And BreiteInGrad < 14.0 Then
            Region_Normal = "32"
            frmMap.rb32.Checked = True
            frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  12° S <= Latitude < 14° N"
            dLmin = 156.0 : dLmax = 180.0 : dBmin = -12.0 : dBmax = 14.0
        End If
        If LaengeInGrad >= -180.0 And LaengeInGrad < -156.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "33"
            frmMap.rb33.Checked = True
            frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  38° S <= Latitude < 12° S"
            dLmin = -180.0 : dLmax = -156.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= -156.0 And LaengeInGrad < -104.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "34"
            frmMap.rb34.Checked = True
            frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  38° S <= Latitude < 12° S"
            dLmin = -156.0 : dLmax = -104.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= -104.0 And LaengeInGrad < -52.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "35"
            frmMap.rb35.Checked = True
            frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  38° S <= Latitude < 12° S"
            dLmin = -104.0 : dLmax = -52.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= -52.0 And LaengeInGrad < 0.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "36"
            frmMap.rb36.Checked = True
            frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  38° S <= Latitude < 12° S"
            dLmin = -52.0 : dLmax = 0.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= 0.0 And LaengeInGrad < 52.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "37"
            frmMap.rb37.Checked = True
            frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  38° S <= Latitude < 12° S"
            dLmin = 0.0 : dLmax = 52.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= 52.0 And LaengeInGrad < 104.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "38"
            frmMap.rb38.Checked = True
            frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  38° S <= Latitude < 12° S"
            dLmin = 52.0 : dLmax = 104.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= 104.0 And LaengeInGrad < 156.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "39"
            frmMap.rb39.Checked = True
            frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  38° S <= Latitude < 12° S"
            dLmin = 104.0 : dLmax = 156.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= 156.0 And LaengeInGrad < 180.0 And BreiteInGrad >= -38.0 And BreiteInGrad < -12.0 Then
            Region_Normal = "40"
            frmMap.rb40.Checked = True
            frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  38° S <= Latitude < 12° S"
            dLmin = 156.0 : dLmax = 180.0 : dBmin = -38.0 : dBmax = -12.0
        End If
        If LaengeInGrad >= -180.0 And LaengeInGrad < -156.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "41"
            frmMap.rb41.Checked = True
            frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  64° S <= Latitude < 38° S"
            dLmin = -180.0 : dLmax = -156.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        If LaengeInGrad >= -156.0 And LaengeInGrad < -104.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "42"
            frmMap.rb42.Checked = True
            frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  64° S <= Latitude < 38° S"
            dLmin = -156.0 : dLmax = -104.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        If LaengeInGrad >= -104.0 And LaengeInGrad < -52.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "43"
            frmMap.rb43.Checked = True
            frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  64° S <= Latitude < 38° S"
            dLmin = -104.0 : dLmax = -52.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        If LaengeInGrad >= -52.0 And LaengeInGrad < 0.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "44"
            frmMap.rb44.Checked = True
            frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  64° S <= Latitude < 38° S"
            dLmin = -52.0 : dLmax = 0.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        If LaengeInGrad >= 0.0 And LaengeInGrad < 52.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "45"
            frmMap.rb45.Checked = True
            frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  64° S <= Latitude < 38° S"
            dLmin = 0.0 : dLmax = 52.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        If LaengeInGrad >= 52.0 And LaengeInGrad < 104.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "46"
            frmMap.rb46.Checked = True
            frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  64° S <= Latitude < 38° S"
            dLmin = 52.0 : dLmax = 104.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        If LaengeInGrad >= 104.0 And LaengeInGrad < 156.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "47"
            frmMap.rb47.Checked = True
            frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  64° S <= Latitude < 38° S"
            dLmin = 104.0 : dLmax = 156.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        If LaengeInGrad >= 156.0 And LaengeInGrad < 180.0 And BreiteInGrad >= -64.0 And BreiteInGrad < -38.0 Then
            Region_Normal = "48"
            frmMap.rb48.Checked = True
            frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  64° S <= Latitude < 38° S"
            dLmin = 156.0 : dLmax = 180.0 : dBmin = -64.0 : dBmax = -38.0
        End If
        ' The southern row tests latitude >= -90, so the pole itself lands in regions 49 to 56.
        If LaengeInGrad >= -180.0 And LaengeInGrad < -156.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "49"
            frmMap.rb49.Checked = True
            frmMain.cbRegion.Text = "180° W <= Longitude < 156° W  |  90° S <= Latitude < 64° S"
            dLmin = -180.0 : dLmax = -156.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        If LaengeInGrad >= -156.0 And LaengeInGrad < -104.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "50"
            frmMap.rb50.Checked = True
            frmMain.cbRegion.Text = "156° W <= Longitude < 104° W  |  90° S <= Latitude < 64° S"
            dLmin = -156.0 : dLmax = -104.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        If LaengeInGrad >= -104.0 And LaengeInGrad < -52.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "51"
            frmMap.rb51.Checked = True
            frmMain.cbRegion.Text = "104° W <= Longitude < 52° W  |  90° S <= Latitude < 64° S"
            dLmin = -104.0 : dLmax = -52.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        If LaengeInGrad >= -52.0 And LaengeInGrad < 0.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "52"
            frmMap.rb52.Checked = True
            frmMain.cbRegion.Text = "52° W <= Longitude < 0°  |  90° S <= Latitude < 64° S"
            dLmin = -52.0 : dLmax = 0.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        If LaengeInGrad >= 0.0 And LaengeInGrad < 52.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "53"
            frmMap.rb53.Checked = True
            frmMain.cbRegion.Text = "0° <= Longitude < 52° E  |  90° S <= Latitude < 64° S"
            dLmin = 0.0 : dLmax = 52.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        If LaengeInGrad >= 52.0 And LaengeInGrad < 104.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "54"
            frmMap.rb54.Checked = True
            frmMain.cbRegion.Text = "52° E <= Longitude < 104° E  |  90° S <= Latitude < 64° S"
            dLmin = 52.0 : dLmax = 104.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        If LaengeInGrad >= 104.0 And LaengeInGrad < 156.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "55"
            frmMap.rb55.Checked = True
            frmMain.cbRegion.Text = "104° E <= Longitude < 156° E  |  90° S <= Latitude < 64° S"
            dLmin = 104.0 : dLmax = 156.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        If LaengeInGrad >= 156.0 And LaengeInGrad < 180.0 And BreiteInGrad >= -90.0 And BreiteInGrad < -64.0 Then
            Region_Normal = "56"
            frmMap.rb56.Checked = True
            frmMain.cbRegion.Text = "156° E <= Longitude < 180° E  |  90° S <= Latitude < 64° S"
            dLmin = 156.0 : dLmax = 180.0 : dBmin = -90.0 : dBmax = -64.0
        End If
        ' Region_Normal was initialised to the empty string, which is what a point outside every
        ' rectangle returns.
        RegionErmitteln = Region_Normal
    End Function

    ' <QRA-Location wurde auf unter 6 Ziffern ge-kürzt>
    ' Input :    Buchstaben-1-Ziffer   Zuordnung des Leit-Buchstabens
    Sub BuchstabenLB(ByVal sReg)
        ' Writes the letters allowed as first and second locator character in region sReg into
        ' frmMain.lbl1Digit and frmMain.lbl2Digit. The first letter steps 2° of longitude and the
        ' second 1° of latitude. So a 52° column needs A to Z, a 24° edge column needs 12 letters,
        ' and the 24° top row needs A to X, while the 26° rows below use A to Z. sReg is declared
        ' without a type, and the cases compare it with text.
        Select Case sReg
            Case "1"
                ' Region 1 is both in the western edge column and in the top row, so it gets O to
                ' Z (12 letters) by A to X (24 letters). The "O" start matches the code-79 base
                ' that QRALoc2DegDec and DegDec2QRALoc use when the column begins at -180.
                frmMain.lbl1Digit.Text = "OPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "8"
                ' The eastern edge column (regions 8, 16, ..., 56) also spans 24°, but its letters
                ' start at "A", so A to L.
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKL"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "49"
                frmMain.lbl1Digit.Text = "OPQRSTUVWXYZ"
                ' Region 49 is in the bottom row, which is 26° high, so the second letter keeps
                ' the full A to Z.
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "56"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKL"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "2"
                ' Inner top-row regions 2 to 7 are 52° wide but only 24° high, giving 26 first
                ' letters and 24 second letters.
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "3"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "4"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "5"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "6"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "7"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWX"
            Case "9"
                ' Western-column regions below the top row (9, 17, 25, 33, 41) share region 49's
                ' limits: O to Z by A to Z.
                frmMain.lbl1Digit.Text = "OPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "17"
                frmMain.lbl1Digit.Text = "OPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "25"
                frmMain.lbl1Digit.Text = "OPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "33"
                frmMain.lbl1Digit.Text = "OPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "41"
                frmMain.lbl1Digit.Text = "OPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "16"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKL"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "24"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKL"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "32"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKL"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "40"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKL"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case "48"
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKL"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Case Else
                ' Covers the inner regions below the top row (10 to 15, 18 to 23, and so on),
                ' which are 52° by 26°, as well as any value that is not a listed region number.
                frmMain.lbl1Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                frmMain.lbl2Digit.Text = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        End Select
    End Sub

    ' <QRA-Location wurde auf unter 6 Ziffern ge-kürzt>
    ' aus QRALoc errechnen und als Anfangskoordinaten nach Dez. FGL, FBr. setzen.
    ' Input : QRA-Location
    ' Output: FGL, FBr dezimal
    Sub QRALoc2DegDec(ByVal sQRALoc As String)
        ' Decodes a locator of 2, 4 or 5 characters into a decimal longitude and latitude inside
        ' the current region. It writes both, rounded to 13 decimals, into frmMain.txtFGL and
        ' frmMain.txtFGB, and stores the unrounded values in dFLd and dFBd. It reads dLmin and
        ' dBmin, so a region must already be selected by RegionZuordnen or RegionErmitteln.
        Dim s1, s2, s3, s4, s5 As String
        Dim FGLS, FBRS As Double
        Dim d3, d4 As Double

        ' Clearing first means a locator of any other length leaves both text boxes empty rather
        ' than showing old coordinates; dFLd and dFBd are then left unchanged.
        frmMain.txtFGL.Text = ""
        frmMain.txtFGB.Text = ""

        ' bis zur Stufe 2:
        If Len(sQRALoc) = 2 Then
            'Aus der QRA-Location-Länge FGL ableiten
            s1 = Mid(sQRALoc, 1, 1)
            ' Upper-casing lets "c" decode like "C"; Asc then yields 65 for "A", 66 for "B", and
            ' so on.
            s1 = s1.ToUpper
            ' dLmin equals -180.0 exactly after a western-column region (1, 9, 17, 25, 33, 41, 49)
            ' is selected, so the exact comparison picks the count that starts at "O".
            If dLmin = (-180) Then
                ' In the western column the letters start at "O" (code 79), so "O" is the first 2°
                ' cell. The + 1 moves to the cell's centre. Example: region 1, "P" gives -180 + 1
                ' * 2 + 1 = -177.
                FGLS = dLmin + (Asc(s1) - 79) * 2 + 1
            Else
                ' Other columns count from "A". Example: region 13 (dLmin 0), "C" gives 0 + 2 * 2
                ' + 1 = 5.
                FGLS = dLmin + (Asc(s1) - 65) * 2 + 1
            End If
            s2 = Mid(sQRALoc, 2, 1)
            s2 = s2.ToUpper
            ' Each latitude letter is one 1° band, and + 0.5 is its centre. Example: region 13
            ' (dBmin 40), "D" gives 40 + 3 * 1 + 0.5 = 43.5.
            FBRS = dBmin + (Asc(s2) - 65) * 1 + 0.5
            frmMain.txtFGL.Text = Math.Round(FGLS, 13)
            frmMain.txtFGB.Text = Math.Round(FBRS, 13)
            ' dFLd and dFBd get the unrounded values; only the text boxes show the rounded ones,
            ' through an implicit conversion of the Double to text.
            dFLd = FGLS
            dFBd = FBRS
        End If

        ' Sonderfall (gekürzte QRALoc0) noch auf 4 stellig zuschneiden 
        If Len(sQRALoc) = 4 Then
            'Aus der QRA-Location-Länge FGL, FBR ableiten:
            s1 = Mid(sQRALoc, 1, 1)
            s1 = s1.ToUpper
            If dLmin = (-180) Then
                ' With four characters, the letters give only the south-west corner of the 2° by
                ' 1° cell. The + 1 and + 0.5 centring is dropped because the digits add a finer
                ' offset.
                FGLS = dLmin + (Asc(s1) - 79) * 2
            Else
                FGLS = dLmin + (Asc(s1) - 65) * 2
            End If
            s2 = Mid(sQRALoc, 2, 1)
            s2 = s2.ToUpper
            FBRS = dBmin + (Asc(s2) - 65) * 1
            s3 = Mid(sQRALoc, 3, 1)
            ' The 1° band is split into eight 0.125° bands counted from the north: digit 0 is the
            ' top band (offset 0.875) and 7 the bottom one (offset 0). The + 0.0625 moves to the
            ' band's centre. The subtraction converts s3 to a number, so a non-digit character
            ' throws.
            d3 = (7 - s3) * 0.125 + 0.0625
            s4 = Mid(sQRALoc, 4, 1)
            ' The 2° cell is split into ten 0.2° longitude bands, and digit 1 is the western band;
            ' "0" stands for the tenth band, as in five-character locators.
            ' + 0.1 moves to the band centre. Example: "4" gives 3 * 0.2 + 0.1 = 0.7. So "CD34" in
            ' region 13 decodes to longitude 4 + 0.7 = 4.7 and latitude 43 + 0.5625 = 43.5625.
            If s4 = "0" Then
                s4 = "10"
            End If
            d4 = (CDbl(s4) - 1) * 0.2 + 0.1
            frmMain.txtFGL.Text = Math.Round(FGLS + d4, 13)
            frmMain.txtFGB.Text = Math.Round(FBRS + d3, 13)
            dFLd = FGLS + d4
            dFBd = FBRS + d3
        End If

        ' bis zur Stufe 5
        If Len(sQRALoc) = 5 Then
            'Aus der QRA-Location-Länge FGL, FBR ableiten:
            s1 = Mid(sQRALoc, 1, 1)
            s1 = s1.ToUpper
            If dLmin = (-180) Then
                FGLS = dLmin + (Asc(s1) - 79) * 2
            Else
                FGLS = dLmin + (Asc(s1) - 65) * 2
            End If
            s2 = Mid(sQRALoc, 2, 1)
            s2 = s2.ToUpper
            FBRS = dBmin + (Asc(s2) - 65) * 1
            s3 = Mid(sQRALoc, 3, 1)
            ' Same band arithmetic as the four-character case, but without the centring terms. d3
            ' and d4 mark the south-west corner of the 0.125° by 0.2° cell, and the fifth letter
            ' adds the offset.
            d3 = (7 - s3) * 0.125
            s4 = Mid(sQRALoc, 4, 1)
            If s4 = "0" Then
                s4 = "10"
            End If
            ' Example: "4" puts the western edge of the 0.2° band at 3 * 0.2 = 0.6, and "0" (read
            ' as 10) at 1.8. The fifth letter then places the point inside that band.
            d4 = (CDbl(s4) - 1) * 0.2
            ' LCase makes the fifth letter case-insensitive. The cell is cut into a 3 by 3 grid.
            ' Longitude offsets 0.0333, 0.1 and 0.1667 are the centres of its western, middle and
            ' eastern thirds (0.2 / 6, 0.2 / 2, 0.2 * 5 / 6). Latitude offsets 0.0208, 0.0625 and
            ' 0.1042 are the centres of its southern, middle and northern thirds (0.125 / 6, 0.125
            ' / 2, 0.125 * 5 / 6).
            s5 = LCase(Mid(sQRALoc, 5, 1))
            ' The letters run clockwise from the north: a north-middle, b north-east, c east, d
            ' south-east, e south, f south-west, g west, h north-west, with j as the centre and no
            ' i. This layout must stay the inverse of the letter tests at the end of
            ' DegDec2QRALoc. Any other letter adds nothing, leaving the point at the cell's
            ' south-west corner.
            Select Case s5
                Case "a"
                    d4 = d4 + 0.1
                    d3 = d3 + 0.10416666666666667
                Case "b"
                    d4 = d4 + 0.16666666666666666
                    d3 = d3 + 0.10416666666666667
                Case "c"
                    d4 = d4 + 0.16666666666666666
                    d3 = d3 + 0.0625
                Case "d"
                    d4 = d4 + 0.16666666666666666
                    d3 = d3 + 0.020833333333333332
                Case "e"
                    d4 = d4 + 0.1
                    d3 = d3 + 0.020833333333333332
                Case "f"
                    d4 = d4 + 0.03333333333333333
                    d3 = d3 + 0.020833333333333332
                Case "g"
                    d4 = d4 + 0.03333333333333333
                    d3 = d3 + 0.0625
                Case "h"
                    d4 = d4 + 0.03333333333333333
                    d3 = d3 + 0.10416666666666667
                Case "j"
                    ' Example: region 13, "CD34j" gives longitude 0 + 2 * 2 + 0.6 + 0.1 = 4.7 and
                    ' latitude 40 + 3 + 0.5 + 0.0625 = 43.5625, the centre of the cell.
                    d4 = d4 + 0.1
                    d3 = d3 + 0.0625
            End Select
            ' Here dFLd and dFBd are set first and the text boxes are filled from them, so display
            ' and stored value differ only by the rounding.
            dFLd = FGLS + d4
            dFBd = FBRS + d3
            frmMain.txtFGL.Text = System.Math.Round(dFLd, 13).ToString
            frmMain.txtFGB.Text = System.Math.Round(dFBd, 13).ToString
        End If
    End Sub

    '<QRA-Location wurde auf unter 6 Ziffern ge-kürzt>
    '
    ' Input :    DEZIMAL-Koordinaten
    '                   - Laenge 
    '                   - Breite
    '
    ' Output:   QRA-Location
    Function DegDec2QRALoc(ByVal dLaenge As Double, ByVal dBreite As Double)
        ' Sicherheits-Check, ob Laenge oder Breite auf Grenzwerte lt. Definition liegen:
        If dLaenge = 180.0 Then
            ' Exactly 180 longitude or 90 latitude would fail every upper-exclusive test below and
            ' leave the letters empty, so they are moved just inside the range. -180 and -90
            ' already pass the lower-inclusive tests and are nudged inward as well.
            dLaenge = 179.9999999999999
        End If
        If dLaenge = -180.0 Then
            dLaenge = -179.9999999999999
        End If
        If dBreite = 90.0 Then
            dBreite = 89.9999999999999
        End If
        If dBreite = -90.0 Then
            dBreite = -89.9999999999999
        End If

        ' Encodes a decimal longitude and latitude as a locator. It builds a letter for the 2°
        ' longitude cell and a letter for the 1° latitude cell, both counted from the edges of the
        ' containing region, then a latitude digit, a longitude digit, and a letter for the 3 by 3
        ' sub-cell. It reads no shared state and sets no controls. The region number is not part
        ' of the result, so decoding with QRALoc2DegDec needs the region selected separately. With
        ' no declared return type, it returns an Object holding the string.
        Dim s1 As String = ""
        Dim s2 As String = ""
        ' Ziffer3_4 becomes the latitude digit, Ziffer4_2 the longitude digit, and Ziffer4_1 the
        ' sub-cell letter. Ziffer4_1 starts empty, so the result has only four characters when no
        ' letter test matches.
        Dim Ziffer3_4, Ziffer4_2 As String
        Dim Ziffer4_1 As String = ""

        Dim z1 As Double

        Dim Laenge_Grad, Breite_Grad As Double
        Dim nw, ps As Double
        ' Stufe2_L and Stufe2_B receive the remainder inside the 2° and 1° cells (0 to under 2, 0
        ' to under 1); the digit and letter steps below use only these two values.
        Dim Stufe2_L As Double
        Dim Stufe2_B As Double

        ' --- Arbeiten mit der L A E N G E ---
        If (dLaenge >= -180 And dLaenge < -156) Then
            ' Each branch subtracts the column's west edge; the double negation is simply dLaenge
            ' minus that edge. Truncation to a whole number gives the 2° cell index, and the rest
            ' goes to Stufe2_L. In this western column the letters start at code 79 ("O"),
            ' matching BuchstabenLB and QRALoc2DegDec. Example: -177 gives offset 3, cell 1,
            ' letter "P", remainder 1.
            Laenge_Grad = -(-180 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(79 + z1)
        End If
        If (dLaenge >= -156 And dLaenge < -104) Then
            Laenge_Grad = -(-156 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(65 + z1)
        End If
        If (dLaenge >= -104 And dLaenge < -52) Then
            Laenge_Grad = -(-104 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(65 + z1)
        End If
        If (dLaenge >= -52 And dLaenge < 0) Then
            Laenge_Grad = -(-52 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(65 + z1)
        End If
        If (dLaenge >= 0 And dLaenge < 52) Then
            ' Example: 4.7 lies in this column. The offset is 4.7, 2.35 truncates to cell 2, the
            ' letter is "C", and the remainder is about 0.7.
            Laenge_Grad = -(0 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(65 + z1)
        End If
        If (dLaenge >= 52 And dLaenge < 104) Then
            Laenge_Grad = -(52 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(65 + z1)
        End If

        If (dLaenge >= 104 And dLaenge < 156) Then
            Laenge_Grad = -(104 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(65 + z1)
        End If
        If (dLaenge >= 156 And dLaenge < 180) Then
            ' A longitude outside -180 to 180 matches none of these branches, so s1 stays empty
            ' and Stufe2_L stays 0. The later steps then work from the cell corner.
            Laenge_Grad = -(156 - dLaenge)
            z1 = Fix(Laenge_Grad / 2)
            Stufe2_L = Laenge_Grad - z1 * 2
            s1 = Chr(65 + z1)
        End If

        ' --- Arbeiten mit der B R E I T E ---
        If (dBreite >= -90 And dBreite < -64) Then
            ' Latitude follows the same pattern with 1° cells and letters always from "A". The
            ' row's south edge is subtracted, truncation gives the cell index, and the rest goes
            ' to Stufe2_B. nw is reused below for the longitude digit, so s2 must be built here
            ' first.
            Breite_Grad = -(-90 - dBreite)
            nw = Fix(Breite_Grad)
            Stufe2_B = Breite_Grad - nw
            s2 = Chr(65 + nw)
        End If
        If (dBreite >= -64 And dBreite < -38) Then
            Breite_Grad = -(-64 - dBreite)
            nw = Fix(Breite_Grad)
            Stufe2_B = Breite_Grad - nw
            s2 = Chr(65 + nw)
        End If
        If (dBreite >= -38 And dBreite < -12) Then
            Breite_Grad = -(-38 - dBreite)
            nw = Fix(Breite_Grad)
            Stufe2_B = Breite_Grad - nw
            s2 = Chr(65 + nw)
        End If
        If (dBreite >= -12 And dBreite < 14) Then
            Breite_Grad = -(-12 - dBreite)
            nw = Fix(Breite_Grad)
            Stufe2_B = Breite_Grad - nw
            s2 = Chr(65 + nw)
        End If
        If (dBreite >= 14 And dBreite < 40) Then
            Breite_Grad = -(14 - dBreite)
            nw = Fix(Breite_Grad)
            Stufe2_B = Breite_Grad - nw
            s2 = Chr(65 + nw)
        End If
        If (dBreite >= 40 And dBreite < 66) Then
            ' Example: 43.5625 lies in this row. The offset is 3.5625, the cell is 3, the letter
            ' is "D", and the remainder is 0.5625.
            Breite_Grad = -(40 - dBreite)
            nw = Fix(Breite_Grad)
            Stufe2_B = Breite_Grad - nw
            s2 = Chr(65 + nw)
        End If
        If (dBreite >= 66 And dBreite < 90) Then
            Breite_Grad = -(66 - dBreite)
            nw = Fix(Breite_Grad)
            Stufe2_B = Breite_Grad - nw
            s2 = Chr(65 + nw)
        End If

        ' --- STUFE 5 ---
        Dim sekMod As Double
        Dim minMod As Double

        ' Mod splits the latitude remainder into whole 0.125° bands and the rest inside the band.
        ' The band count runs from the south, and 7 - ps turns it into the digit counted from the
        ' north that QRALoc2DegDec expects. Example: 0.5625 Mod 0.125 = 0.0625, (0.5625 - 0.0625)
        ' / 0.125 = 4, and the digit is 7 - 4 = 3.
        sekMod = Stufe2_B Mod 0.125
        ps = ((Stufe2_B - sekMod) / (0.125)) ' Anteil für 1-Ziffern
        ps = 7 - ps
        Ziffer3_4 = ps.ToString

        ' The longitude remainder is split into 0.2° bands the same way, but numbered 1 to 10 from
        ' the west. Example: a remainder of about 0.7 leaves minMod about 0.1 and gives band 3 + 1
        ' = 4.
        minMod = Stufe2_L Mod 0.2
        nw = ((Stufe2_L - minMod) / 0.2) + 1 ' Anteil für 2-Ziffern

        If nw = 10.0 Then
            ' Band 10 is written as 0 so the digit stays one character; QRALoc2DegDec reads "0"
            ' back as 10.
            nw = 0.0
        End If

        Ziffer4_2 = nw.ToString

        ' Multiplying by 60 turns the leftovers into minutes of arc: sekMod then runs from 0 to
        ' under 7.5 (0.125°) and minMod from 0 to under 12 (0.2°). The tests below split each
        ' range into thirds of 2.5 and 4.
        sekMod = sekMod * 60 ' Sek
        minMod = minMod * 60 ' Min

        ' Fall-Unterscheidung für Stufe-5
        If ((minMod >= 8 And minMod < 12) And (sekMod >= (5) And sekMod < (7.5))) Then
            Ziffer4_1 = "b"
        End If
        If ((minMod >= 8 And minMod < 12) And (sekMod >= (2.5) And sekMod < (5))) Then
            Ziffer4_1 = "c"
        End If
        If ((minMod >= 8 And minMod < 12) And (sekMod >= (00) And sekMod < (2.5))) Then
            Ziffer4_1 = "d"
        End If
        If ((minMod >= 4 And minMod < 8) And (sekMod >= (5) And sekMod < (7.5))) Then
            Ziffer4_1 = "a"
        End If
        If ((minMod >= 4 And minMod < 8) And (sekMod >= (2.5) And sekMod < (5))) Then
            Ziffer4_1 = "j"
        End If
        If ((minMod >= 4 And minMod < 8) And (sekMod >= (00) And sekMod < (2.5))) Then
            Ziffer4_1 = "e"
        End If
        If ((minMod >= 00 And minMod < 4) And (sekMod >= (5) And sekMod < (7.5))) Then
            Ziffer4_1 = "h"
        End If
        If ((minMod >= 00 And minMod < 4) And (sekMod >= (2.5) And sekMod < (5))) Then
            Ziffer4_1 = "g"
        End If
        If ((minMod >= 00 And minMod < 4) And (sekMod >= (00) And sekMod < (2.5))) Then
            ' Putting the examples together: longitude 4.7 and latitude 43.5625 give "C", "D",
            ' "3", "4" and "j", so the result is "CD34j", which QRALoc2DegDec in region 13 decodes
            ' back to the same point.
            Ziffer4_1 = "f"
        End If

        ' Finale Ausgabe
        DegDec2QRALoc = s1 & s2 & Ziffer3_4 & Ziffer4_2 & Ziffer4_1

    End Function

End Module
