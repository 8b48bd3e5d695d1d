' Checks a latitude typed as degrees, minutes and seconds text, and swaps the contents of paired
' latitude and longitude boxes when their labels are clicked. FGBgms_Test works in a fixed order.
' It first checks the allowed characters, then counts duplicate marks, then applies the rule that
' the text must end in a mark, and finally runs one of seven blocks chosen by which of ° ' " are
' present. Each block checks the order of the marks, where the separator stands and the range of
' each value. Every rejection clears txtFGB, gives txtFGBgms the back colour of ColRed and writes
' to LblError only when bolSEM is set. Success restores the ColWin colour and clears LblError. The
' form-level sDT is the only decimal separator the test accepts, and the two swap handlers
' exchange text without running the test themselves.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Utilities"

    ''' <summary>
    ''' Returns True when the text is empty or passes every check, and False otherwise. It reports
    ''' only through the txtFGBgms colour, txtFGB and LblError. The parameter has no type, so it
    ''' arrives as Object and goes through late-bound Len, Mid and InStr. Each rejection sets the
    ''' result and jumps straight to ENDE, so one call shows at most one message.
    ''' </summary>
    Private Function FGBgms_Test(ByVal sFGBgms) As Boolean
        Dim sZeichen As String = ""
        Dim lLaenge As Integer
        Dim lPosition As Integer
        Dim iTrennzeichen As Integer
        Dim iGradzeichen As Integer
        Dim iMinutenzeichen As Integer
        Dim iSekundenzeichen As Integer
        ' The three pieces are filled by implicit conversion of Mid substrings to Double. As
        ' locals they start at 0 on each call, so a piece whose mark is absent stays 0 in the
        ' range checks.
        Dim dG As Double
        Dim dM As Double
        Dim dS As Double
        ' From here on, any run-time error sends control to Fehler, which rejects the text. This
        ' covers a failed string-to-Double conversion as well as a Mid call with a negative
        ' length.
        On Error GoTo Fehler
        ' Empty text counts as valid: the box gets its normal colour back and txtFGB is cleared,
        ' but LblError keeps whatever it last showed.
        If sFGBgms = "" Then
            FGBgms_Test = True
            txtFGB.Text = ""
            txtFGBgms.BackColor = ColWin.BackColor
            GoTo ENDE
        End If
        'zulässig nur Zeichen auf Zifferntastatur, "-", "+", Komma, Dezimalpunkt, °, ', " Trennstriche und Leerzeichen
        lLaenge = Len(sFGBgms)
        lPosition = 1
        ' Walks the string with 1-based Mid and stops at the first character outside the allowed
        ' set.
        Do Until lPosition > lLaenge
            sZeichen = Mid(sFGBgms, lPosition, 1)
            Select Case sZeichen
                ' The empty Case body accepts the character; anything else, a space or a letter
                ' for instance, lands in Case Else and rejects the whole text.
                Case "-", "+", sDT, "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "°", "'", ControlChars.Quote '   "
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Latitude in ° ' "" contains" & vbCrLf & "at least one invalid character."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select
            lPosition = lPosition + 1
        Loop
        'Ausschließen, dass die Eingabe zwei oder mehrere Trennzeichen, Gradzeichen, Minutenzeichen, Sekundenzeichen enthält
        iTrennzeichen = 0
        ' The four counters are tested after every character, so the scan stops at the second
        ' occurrence of sDT or of any one mark. For 1°2°, it stops at position 4 with the degree
        ' message.
        iGradzeichen = 0
        iMinutenzeichen = 0
        iSekundenzeichen = 0
        lLaenge = Len(sFGBgms)
        lPosition = 1
        Do Until lPosition > lLaenge
            If Mid(sFGBgms, lPosition, 1) = sDT Then iTrennzeichen = iTrennzeichen + 1
            If Mid(sFGBgms, lPosition, 1) = "°" Then iGradzeichen = iGradzeichen + 1
            If Mid(sFGBgms, lPosition, 1) = "'" Then iMinutenzeichen = iMinutenzeichen + 1
            If Mid(sFGBgms, lPosition, 1) = ControlChars.Quote Then       '"
                iSekundenzeichen = iSekundenzeichen + 1
            End If
            If iTrennzeichen > 1 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Latitude in ° ' "" contains" & vbCrLf & "more than one decimal separator."
                FGBgms_Test = False
                GoTo ENDE
            End If
            If iGradzeichen > 1 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Latitude in ° ' "" contains" & vbCrLf & "more than one    °    character."
                FGBgms_Test = False
                GoTo ENDE
            End If
            If iMinutenzeichen > 1 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Latitude in ° ' "" contains" & vbCrLf & "more than one    '    character."
                FGBgms_Test = False
                GoTo ENDE
            End If
            If iSekundenzeichen > 1 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Latitude in ° ' "" contains" & vbCrLf & "more than one    """ & "    character."
                FGBgms_Test = False
                GoTo ENDE
            End If
            lPosition = lPosition + 1
        Loop
        ' The text has to end with its last mark, so text without any mark, or with digits after the
        ' last one as in 52°30, is not taken.
        If InStr("°'""", Mid(sFGBgms, Len(sFGBgms), 1)) = 0 Then
            txtFGB.Text = ""
            txtFGBgms.BackColor = ColRed.BackColor
            If bolSEM Then LblError.Text = "Latitude in ° ' "" has to end" & vbCrLf & "with a    °    '    or    ""    character."
            FGBgms_Test = False
            GoTo ENDE
        End If
        iTrennzeichen = 0
        iGradzeichen = 0
        iMinutenzeichen = 0
        iSekundenzeichen = 0
        ' InStr gives 1-based positions and 0 for an absent mark; since duplicates were refused
        ' above, each position is that mark's only occurrence. The end-mark rule guarantees at
        ' least one mark, and Tests 1 to 7 cover the seven combinations of present marks, so
        ' exactly one test block runs for any text that gets here.
        iTrennzeichen = InStr(sFGBgms, sDT)
        iGradzeichen = InStr(sFGBgms, "°")
        iMinutenzeichen = InStr(sFGBgms, "'")
        iSekundenzeichen = InStr(sFGBgms, """")
        'Test 1:
        'Degrees, minutes and seconds available.
        If iGradzeichen > 0 And iMinutenzeichen > 0 And iSekundenzeichen > 0 Then
            ' The separator placement is checked only when the marks come in the order ° ' ". In
            ' any other order the slices below are wrong and fail: for 30'52°15", iM=3, iG=6 and
            ' iS=9, so dG = Mid(s,1,5) gives 30'52, which cannot convert and control goes to
            ' Fehler.
            If iGradzeichen < iMinutenzeichen And iGradzeichen < iSekundenzeichen And iMinutenzeichen < iSekundenzeichen Then
                ' The Case arms are tried in order and the first true one wins. A separator is
                ' accepted inside the seconds with at least one character on each side, that is
                ' iM+1 < T < iS-1. For 52°30'15 & sDT & 5", iG=3, iM=6, T=9 and iS=11, and 7 < 9 <
                ' 10 matches the accepting arm.
                Select Case True
                    ' Without a separator there is no position to check.
                    Case iTrennzeichen = 0
                        'Fehler sucht den Programmierer.
                    Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1 And iTrennzeichen > iMinutenzeichen + 1
                    ' A separator between the degree mark and the minute mark makes the minutes
                    ' fractional, which this block refuses when seconds follow.
                    Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1 And iTrennzeichen < iMinutenzeichen + 1 And iTrennzeichen > iGradzeichen
                        txtFGB.Text = ""
                        txtFGBgms.BackColor = ColRed.BackColor
                        If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular minutes."
                        FGBgms_Test = False
                        GoTo ENDE
                    ' A separator before the degree mark gives fractional degrees, refused in the
                    ' same way once minutes and seconds follow.
                    Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1 And iTrennzeichen < iMinutenzeichen + 1 And iTrennzeichen < iGradzeichen
                        txtFGB.Text = ""
                        txtFGBgms.BackColor = ColRed.BackColor
                        If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular degrees."
                        FGBgms_Test = False
                        GoTo ENDE
                End Select
            End If
            If iGradzeichen > 0 Then
                ' Degrees are everything before the degree mark, so a leading sign such as -52 or
                ' +52 becomes part of the number.
                dG = Mid(sFGBgms, 1, iGradzeichen - 1)
            End If
            If iMinutenzeichen > 0 Then
                ' Minutes are the characters strictly between the degree and minute marks: start
                ' iG+1, length iM-iG-1. For 52°30'..., that is Mid(s,4,2), giving 30.
                dM = Mid(sFGBgms, iGradzeichen + 1, iMinutenzeichen - iGradzeichen - 1)
            End If
            If iSekundenzeichen > 0 Then
                ' Seconds run from just after the minute mark up to the second mark. In the
                ' example above, Mid(s,7,4) takes 15, the separator and 5.
                dS = Mid(sFGBgms, iMinutenzeichen + 1, iSekundenzeichen - iMinutenzeichen - 1)
            End If
            ' With minutes and seconds both zero, degrees from -90 up to but not including 90 pass.
            ' Once minutes or seconds are positive, the next check narrows this to -89 up to 89.
            If dM = 0 And dS = 0 And (dG < -90 Or dG >= 90) Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degree value out of range." & vbCrLf & "-90° <= degrees < 90° in this case"
                FGBgms_Test = False
                GoTo ENDE
            End If
            ' For 90°0'1", dM is 0 but dS is 1, so the check above is skipped and this one refuses
            ' dG = 90. In contrast, 89°59'59" passes.
            If (dM > 0 Or dS > 0) And (dG < -89 Or dG > 89) Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degree value out of range." & vbCrLf & "-89° <= degrees < 89° in this case."
                FGBgms_Test = False
                GoTo ENDE
            End If
            ' Minutes from 0 up to but not including 60 pass.
            If dM < 0 Or dM >= 60 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Minutes value out of range." & vbCrLf & "0' <= minutes < 60' "
                FGBgms_Test = False
                GoTo ENDE
            End If
            ' Seconds are checked when minutes are below 60.
            If dM < 60 And (dS >= 60 Or dS < 0) Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Seconds value out of range." & vbCrLf & " 0""  <= seconds < 60"" " & " in this case."
                FGBgms_Test = False
                GoTo ENDE
            End If
        End If
        'Test 2:
        'Degrees and minutes available, seconds is 0.
        If iGradzeichen > 0 And iMinutenzeichen > 0 And iSekundenzeichen = 0 Then
            ' Test 2 has no second mark and the text must end in a mark, so the last character is
            ' ° or '. Ending in ° puts the degree mark after the minute mark, which the first Case
            ' refuses as wrong order.
            Select Case iGradzeichen
                Case Is > iMinutenzeichen
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degrees and minutes in the wrong order."
                    FGBgms_Test = False
                    GoTo ENDE
                Case Is < iMinutenzeichen
                    ' A separator is accepted only inside the minutes with a character on each
                    ' side (iG+1 < T < iM-1). A separator inside the degrees before its last digit
                    ' (T < iG-1) is refused.
                    Select Case True
                        Case iTrennzeichen = 0
                            'Fehler sucht den Programmierer.
                        Case iTrennzeichen > 0 And iTrennzeichen < iMinutenzeichen - 1 And iTrennzeichen > iGradzeichen + 1
                        Case iTrennzeichen > 0 And iTrennzeichen < iMinutenzeichen - 1 And iTrennzeichen < iGradzeichen - 1
                            txtFGB.Text = ""
                            txtFGBgms.BackColor = ColRed.BackColor
                            If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular degrees."
                            FGBgms_Test = False
                            GoTo ENDE
                    End Select
                    ' The slices are the same as in Test 1. dS keeps its starting 0 and is not
                    ' consulted in this block.
                    If iGradzeichen > 0 Then
                        dG = Mid(sFGBgms, 1, iGradzeichen - 1)
                    End If
                    If iMinutenzeichen > 0 Then
                        dM = Mid(sFGBgms, iGradzeichen + 1, iMinutenzeichen - iGradzeichen - 1)
                    End If
                    ' Without minutes, -90 <= degrees < 90 passes. With positive minutes, the
                    ' next check allows -89 <= degrees <= 89. Minutes must lie in 0 <= m < 60.
                    If dM = 0 And (dG < -90 Or dG >= 90) Then
                        txtFGB.Text = ""
                        txtFGBgms.BackColor = ColRed.BackColor
                        If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degrees value out of range." & vbCrLf & "-90° <= Lat < 90° in this case."
                        FGBgms_Test = False
                        GoTo ENDE
                    End If
                    ' 89°59' passes and 90°1' fails here. 90°0' was already refused by the check
                    ' above, because dM = 0 there.
                    If dM > 0 And (dG < -89 Or dG > 89) Then
                        txtFGB.Text = ""
                        txtFGBgms.BackColor = ColRed.BackColor
                        If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degrees value out of range." & vbCrLf & "-89° <= Lat < 89° in this case."
                        FGBgms_Test = False
                        GoTo ENDE
                    End If
                    ' Negative minutes such as 52°-30' are refused only here, since neither degree
                    ' check above applies when dM is below zero.
                    If dM < 0 Or dM >= 60 Then
                        txtFGB.Text = ""
                        txtFGBgms.BackColor = ColRed.BackColor
                        If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Minutes value out of range." & vbCrLf & "0' <= Lat < 60' "
                        FGBgms_Test = False
                        GoTo ENDE
                    End If
            End Select
        End If
        'Test 3:
        'Degrees available, minutes is 0, seconds is 0.
        If iGradzeichen > 0 And iMinutenzeichen = 0 And iSekundenzeichen = 0 Then
            ' Test 3 has the degree mark alone, and it is the last character, so a separator can
            ' only stand before it. The separator must leave at least one character before the
            ' mark: 52 & sDT & 5° passes with T=3 and iG=5, while a separator directly before ° is
            ' refused.
            Select Case True
                Case iTrennzeichen = 0
                    'Fehler sucht den Programmierer.
                Case iTrennzeichen > 0 And iTrennzeichen < iGradzeichen - 1
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular degrees."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select

            iTrennzeichen = InStr(sFGBgms, sDT)
            iGradzeichen = InStr(sFGBgms, "°")
            If iGradzeichen > 0 Then
                ' -90° gives dG = -90 and passes; 90° is refused by the check below.
                dG = Mid(sFGBgms, 1, iGradzeichen - 1)
            End If
            ' Degrees only: -90 <= degrees < 90 passes.
            If dG < -90 Or dG >= 90 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degree value out of range." & vbCrLf & "-90° <= Degree value < 90° in this case"
                FGBgms_Test = False
                GoTo ENDE
            End If
        End If
        'Test 4:
        'Degrees, Minutes is 0, Seconds available.
        If iGradzeichen > 0 And iMinutenzeichen = 0 And iSekundenzeichen > 0 Then
            ' Test 4 has degrees and seconds without minutes. The degree mark must come first;
            ' otherwise Case Else refuses the order.
            Select Case iGradzeichen
                Case Is < iSekundenzeichen
                    ' The separator must lie inside the seconds with a character on each side
                    ' (iG+1 < T < iS-1). A separator anywhere else, even inside the degrees, gets
                    ' the seconds message.
                    Select Case True
                        Case iTrennzeichen = 0
                            'Fehler sucht den Programmierer.
                        Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1 And iTrennzeichen > iGradzeichen + 1
                        Case Else
                            txtFGB.Text = ""
                            txtFGBgms.BackColor = ColRed.BackColor
                            If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular seconds."
                            FGBgms_Test = False
                            GoTo ENDE
                    End Select
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degrees and seconds in the wrong order."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select

            iTrennzeichen = InStr(sFGBgms, sDT)
            iGradzeichen = InStr(sFGBgms, "°")
            iSekundenzeichen = InStr(sFGBgms, """")
            Select Case iGradzeichen
                Case Is < iSekundenzeichen
                    Select Case True
                        Case iTrennzeichen = 0
                            'Fehler sucht den Programmierer.
                        Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1 And iTrennzeichen > iGradzeichen + 1
                        Case Else
                            txtFGB.Text = ""
                            txtFGBgms.BackColor = ColRed.BackColor
                            If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular degrees."
                            FGBgms_Test = False
                            GoTo ENDE
                    End Select
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degrees seconds in the wrong order."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select

            If iGradzeichen > 0 Then
                dG = Mid(sFGBgms, 1, iGradzeichen - 1)
            End If
            If iSekundenzeichen > 0 Then
                ' With no minute mark between them, seconds start just after the degree mark. For
                ' 52°15", iG=3 and iS=6, so Mid(s,4,2) gives dS = 15 while dM stays 0.
                dS = Mid(sFGBgms, iGradzeichen + 1, iSekundenzeichen - iGradzeichen - 1)
            End If

            ' Without seconds, degrees from -90 up to but not including 90 pass. With positive
            ' seconds, degrees must lie from -89 to 89. Seconds are then held to 0 <= s < 60.
            If dS = 0 And (dG < -90 Or dG >= 90) Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degree value out of range." & vbCrLf & "-90° <= Degree value < 90° in this case"
                FGBgms_Test = False
                GoTo ENDE
            ElseIf dS > 0 And (dG < -89 Or dG > 89) Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Degree value out of range." & vbCrLf & "-89° <= Degree value < 89° in this case."
                FGBgms_Test = False
                GoTo ENDE
            End If
            If dS < 0 Or dS >= 60 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Seconds value out of range." & vbCrLf & " 0""  < seconds < 60""  in this case."
                FGBgms_Test = False
                GoTo ENDE
            End If
        End If
        'Test 5:
        'Degrees is 0, Minutes and Seconds are available.
        If iGradzeichen = 0 And iMinutenzeichen > 0 And iSekundenzeichen > 0 Then

            ' Test 5 has minutes and seconds without degrees. The minute mark must precede the
            ' second mark, and a separator is accepted only inside the seconds (iM+1 < T < iS-1).
            Select Case iMinutenzeichen
                Case Is < iSekundenzeichen
                    Select Case True
                        Case iTrennzeichen = 0
                            'Fehler sucht den Programmierer.
                        Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1 And iTrennzeichen > iMinutenzeichen + 1
                        Case Else
                            txtFGB.Text = ""
                            txtFGBgms.BackColor = ColRed.BackColor
                            If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular seconds."
                            FGBgms_Test = False
                            GoTo ENDE
                    End Select
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Minutes seconds in the wrong order."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select

            iTrennzeichen = InStr(sFGBgms, sDT)
            iMinutenzeichen = InStr(sFGBgms, "'")
            iSekundenzeichen = InStr(sFGBgms, """")

            Select Case iMinutenzeichen
                Case Is < iSekundenzeichen
                    Select Case True
                        Case iTrennzeichen = 0
                            'Fehler sucht den Programmierer.
                        Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1 And iTrennzeichen > iMinutenzeichen + 1
                        Case Else
                            txtFGB.Text = ""
                            txtFGBgms.BackColor = ColRed.BackColor
                            If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular seconds."
                            FGBgms_Test = False
                            GoTo ENDE
                    End Select
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Minutes seconds in the wrong order."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select

            If iMinutenzeichen > 0 Then
                ' Minutes are everything before the minute mark and may carry a sign here. For
                ' -30'15", iM=4 and iS=7, giving dM = -30 and dS = 15, which passes every check
                ' below.
                dM = Mid(sFGBgms, 1, iMinutenzeichen - 1)
            End If
            If iSekundenzeichen > 0 Then
                dS = Mid(sFGBgms, iMinutenzeichen + 1, iSekundenzeichen - iMinutenzeichen - 1)
            End If

            ' Zero seconds allow minutes from -59 to 59. Positive seconds allow -60 < minutes <
            ' 60. Seconds must lie from 0 up to but not including 60.
            If dS = 0 And (dM < -59 Or dM > 59) Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Minutes value out of range." & vbCrLf & " -60' < minutes < 60' in this case."
                FGBgms_Test = False
                GoTo ENDE
            ElseIf dS > 0 And (dM <= -60 Or dM >= 60) Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Minutes value out of range." & vbCrLf & " -59' <= minutes <= 59' in this case."
                FGBgms_Test = False
                GoTo ENDE
            End If

            ' Seconds must be non-negative here even though the minutes may be signed.
            If dS < 0 Or dS >= 60 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Seconds value out of range." & vbCrLf & " 0"" < seconds < 60"" in this case"
                FGBgms_Test = False
                GoTo ENDE
            End If
        End If
        'Test 6:
        'Degrees is 0, Minutes available, Seconds is 0.
        If iGradzeichen = 0 And iMinutenzeichen > 0 And iSekundenzeichen = 0 Then
            ' Test 6 has the minute mark alone, and it ends the text. The separator must sit
            ' inside the minutes with at least one character between it and the mark (T < iM-1).
            Select Case True
                Case iTrennzeichen = 0
                    'Fehler sucht den Programmierer.
                Case iTrennzeichen > 0 And iTrennzeichen < iMinutenzeichen - 1
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular minutes."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select

            iTrennzeichen = InStr(sFGBgms, sDT)
            iGradzeichen = InStr(sFGBgms, "°")
            Select Case True
                Case iTrennzeichen = 0
                    'Fehler sucht den Programmierer.
                Case iTrennzeichen > 0 And iTrennzeichen < iMinutenzeichen - 1
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular minutes."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select
            If iMinutenzeichen > 0 Then
                ' Minutes are all characters before the mark and may be signed. -59' passes, while
                ' -60' and 60' are refused below.
                dM = Mid(sFGBgms, 1, iMinutenzeichen - 1)
            End If
            If dM <= -60 Or dM >= 60 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Minutes value out of range." & vbCrLf & " -60' < minutes < 60' in this case."
                FGBgms_Test = False
                GoTo ENDE
            End If
        End If

        'Test 7:
        'Degrees is 0, Minutes is 0, Seconds available.
        If iGradzeichen = 0 And iMinutenzeichen = 0 And iSekundenzeichen > 0 Then
            ' Test 7 has the second mark alone. A separator must leave at least one character
            ' before the mark (T < iS-1).
            Select Case True
                Case iTrennzeichen = 0
                    'Fehler sucht den Programmierer.
                Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular seconds."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select

            iTrennzeichen = InStr(sFGBgms, sDT)
            iSekundenzeichen = InStr(sFGBgms, """")
            Select Case True
                Case iTrennzeichen = 0
                    'Fehler sucht den Programmierer.
                Case iTrennzeichen > 0 And iTrennzeichen < iSekundenzeichen - 1
                Case Else
                    txtFGB.Text = ""
                    txtFGBgms.BackColor = ColRed.BackColor
                    If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "decimal separator faulty at angular seconds."
                    FGBgms_Test = False
                    GoTo ENDE
            End Select
            ' Seconds are all characters before the mark and may be signed. -59" passes, while
            ' -60" and 60" are refused below.
            If iSekundenzeichen > 0 Then dS = Mid(sFGBgms, 1, iSekundenzeichen - 1)
            If dS <= -60 Or dS >= 60 Then
                txtFGB.Text = ""
                txtFGBgms.BackColor = ColRed.BackColor
                If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "Seconds value out of range." & vbCrLf & " -60"" < seconds < 60"" in this case."
                FGBgms_Test = False
                GoTo ENDE
            End If
        End If
        ' Reached only when no test rejected the text. LblError is cleared here whether or not
        ' bolSEM is set, and txtFGB is left as it is.
        txtFGBgms.BackColor = ColWin.BackColor
        ' LblError is cleared here whether or not bolSEM is set, so an earlier message disappears
        ' once the text passes.
        LblError.Text = ""
        FGBgms_Test = True
        GoTo ENDE
Fehler:
        ' A piece that is empty or no number, such as the degrees in °30' or in 1-2°, or marks in
        ' the wrong order, fail their conversion and end here.
        txtFGB.Text = ""
        txtFGBgms.BackColor = ColRed.BackColor
        If bolSEM Then LblError.Text = "Error in latitude in ° ' "" :" & vbCrLf & "a value is missing or the marks are in the wrong order."
        FGBgms_Test = False
' Fehler falls through to this label, and every path sets the result before reaching it.
ENDE:

    End Function

#End Region

#Region "Toolbar"


    ''' <summary>
    ''' Exchanges the Text of txtFGL and txtFGB, the pair without the gms suffix. No check runs in
    ''' this handler. tmp is untyped, so it holds the old text as an Object during the exchange.
    ''' </summary>
    Private Sub LblSwapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSwapp.Click

        '------------------------------------------------------
        ' Summary:
        '   Tauscht Breite und Länge, Breite wird Länge und Länge wird Breite.
        ' Parameters:
        ' Returns:
        '------------------------------------------------------
        Dim tmp

        ' The old txtFGL text is saved first because the next line overwrites it.
        tmp = txtFGL.Text
        txtFGL.Text = txtFGB.Text
        txtFGB.Text = tmp

    End Sub

    ''' <summary>
    ''' Does the same exchange for txtFGLgms and txtFGBgms. This handler does not call FGBgms_Test
    ''' itself, so it leaves the box colour and LblError as they were.
    ''' </summary>
    Private Sub LblSwappgms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSwappgms.Click

        '------------------------------------------------------
        ' Summary:
        '   Tauscht Breite und Länge, der Breite wird Länge und der Länge wird Breite.
        ' Parameters:
        ' Returns:
        '------------------------------------------------------
        Dim tmp

        ' The longitude text is held in tmp before txtFGBgms's text replaces it, so neither value
        ' is lost.
        tmp = txtFGLgms.Text
        txtFGLgms.Text = txtFGBgms.Text
        txtFGBgms.Text = tmp

    End Sub

#End Region

End Class
