' Checks a locator string pair by pair against a fixed letter and digit pattern, and returns True
' only when every checked character passes. The accepted lengths are 2, 4, 6, 8, 10 and 12. The
' first pair must be letters A to R; the later pairs alternate digits 0 to 9 and letters A to X,
' in either case. The first bad character stops the check and writes to controls on frmMain: txtFL
' takes the background colour of ColRed, txtQTHLoc and four other text boxes are emptied, and
' LblError names the failing pair when the module flag bolSEM is True. Any other length returns
' False and leaves the form unchanged.
Partial Module modMain
    ''' <summary>
    ''' Returns True when sFLo passes the pattern for its length. Every failing branch exits at
    ''' once, so reaching the end with True means each checked character matched. For example,
    ''' "JO62" passes J and O against A to R, then 6 and 2 against 0 to 9, and returns True without
    ''' changing any control.
    ''' </summary>
    Public Function FL_Pruefen(sFLo As String) As Boolean
        ' This default survives for an empty string, for Nothing (Len gives 0), and for any length
        ' not handled below. For example, "JO62Q" has length 5, returns False and touches no
        ' control.
        FL_Pruefen = False

        Dim i As Integer
        ' Holds the single character that Mid takes for the current position; every loop below
        ' reuses it.
        Dim sFL As String = ""

        ' Two characters means only the first pair, both letters A to R in either case. The loop
        ' bound uses Len, which equals 2 here.
        If Len(sFLo) = 2 Then
            For i = 1 To Len(sFLo)

                ' Mid is 1-based, so i = 1 takes the first character.
                sFL = Mid(sFLo, i, 1)

                ' Each Case compares a one-character string against the two bounds. Upper and
                ' lower case are listed as separate ranges so both are accepted.
                Select Case sFL
                    Case "A" To "R"
                        FL_Pruefen = True
                    Case "a" To "r"
                        FL_Pruefen = True
                    ' Covers a character outside both ranges, such as "S" or "5" in "S5". The
                    ' input box is marked red and the five result boxes are blanked, so no earlier
                    ' output stays next to a rejected locator.
                    Case Else
                        ' The colour is read from the BackColor of the ColRed control on frmMain,
                        ' not from a constant.
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        ' The message is written only when bolSEM is True. The red field and the
                        ' cleared boxes happen either way.
                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 1st and /or the 2nd digit."
                        End If
                        ' Resetting is needed because an earlier passing character may already
                        ' have set the result to True. For "JS", J sets True and S fails, so
                        ' without this line the function would return True.
                        FL_Pruefen = False
                        ' Leaving at once means only the first failing pair is reported, and later
                        ' characters are never examined.
                        Exit Function
                End Select
            Next i
        End If

        ' Len(sFLo) cannot change during the call, so at most one of these length blocks runs. For
        ' example, "JO62" has letters at positions 1 and 2 and digits at positions 3 and 4.
        If Len(sFLo) = 4 Then
            For i = 1 To 2

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "R"
                        FL_Pruefen = True
                    Case "a" To "r"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 1st and /or the 2nd digit."
                        End If
                        ' Failure handling is the same as in the two-character block, with the
                        ' same message for the first pair.
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' Positions 3 and 4 must be digits. "JOA2" fails here at position 3 even though its
            ' letters passed, and the message names the 3rd and 4th characters.
            For i = 3 To 4

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 3rd and/or 4th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i
        End If

        ' Six characters add a pair of letters limited to A to X at positions 5 and 6. So "JO62QM"
        ' passes, while "JO62QZ" fails at position 6.
        If Len(sFLo) = 6 Then
            For i = 1 To 2

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    ' An uppercase letter matches this empty case and leaves the result unchanged;
                    ' only the lowercase case assigns True. For a passing string, the loops for
                    ' positions 3 to 6 still set True, so the return value matches the other
                    ' lengths.
                    Case "A" To "R"
                    Case "a" To "r"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 1st and/or 2nd digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            For i = 3 To 4

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 3rd and/or 4th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' Letters A to X in either case, so lowercase "jo62qm" passes as well.
            For i = 5 To 6

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "X"
                        FL_Pruefen = True
                    Case "a" To "x"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            ' Y and Z are rejected in these pairs, so "JO62QY" gets the 5th/6th
                            ' message rather than the first-pair one.
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 5th and/or 6th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i
        End If

        ' Eight characters are the six-character pattern followed by two more digits, as in
        ' "JO62QM45". The earlier pair checks are repeated in every length block, so a change to
        ' one rule has to be made in each block.
        If Len(sFLo) = 8 Then
            For i = 1 To 2

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "R"
                        FL_Pruefen = True
                    Case "a" To "r"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 1st and/or 2nd digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' The same digit rule as in the four- and six-character blocks.
            For i = 3 To 4

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 3rd and/or 4th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' Letters A to X. Here an uppercase letter does assign True, unlike the first loop of
            ' the six-character block.
            For i = 5 To 6

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "X"
                        FL_Pruefen = True
                    Case "a" To "x"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 5th and/or 6th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' Positions 7 and 8 must be digits again. "JO62QM4X" is rejected here with the 7th/8th
            ' message.
            For i = 7 To 8

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 7th and/or 8th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i
        End If

        ' Ten characters add letters A to X at positions 9 and 10 after the eight-character
        ' pattern.
        If Len(sFLo) = 10 Then
            For i = 1 To 2

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "R"
                        FL_Pruefen = True
                    Case "a" To "r"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 1st and/or 2nd digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            For i = 3 To 4

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 3rd and/or 4th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            For i = 5 To 6

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "X"
                        FL_Pruefen = True
                    Case "a" To "x"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 5th and/or 6th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' Checks the digit pair. A string such as "JO62QM4?AB" fails here with the 7th/8th
            ' message before the last pair is examined.
            For i = 7 To 8

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 7th and/or 8th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' Uses the same A to X range as positions 5 and 6, so "JO62QM45AB" passes.
            For i = 9 To 10

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "X"
                        FL_Pruefen = True
                    Case "a" To "x"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 9th and/or 10th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i
        End If

        ' Twelve is the longest length checked; the pairs alternate letters and digits through
        ' positions 11 and 12. A thirteen-character string matches no block and returns the
        ' default False.
        If Len(sFLo) = 12 Then
            For i = 1 To 2

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "R"
                        FL_Pruefen = True
                    Case "a" To "r"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 1st and/or 2nd digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            For i = 3 To 4

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 3rd and/or 4th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            For i = 5 To 6

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "X"
                        FL_Pruefen = True
                    Case "a" To "x"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 5th and/or 6th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            For i = 7 To 8

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 7th and/or 8th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' Letters A to X at positions 9 and 10 are checked before the final digits. A string
            ' bad in both of those pairs therefore reports only the 9th/10th message.
            For i = 9 To 10

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "A" To "X"
                        FL_Pruefen = True
                    Case "a" To "x"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 9th and/or 10th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i

            ' This is the last digit pair. Finishing the loop with no failure leaves the result
            ' True, as for "JO62QM45AB67".
            For i = 11 To 12

                sFL = Mid(sFLo, i, 1)

                Select Case sFL
                    Case "0" To "9"
                        FL_Pruefen = True
                    Case Else
                        frmMain.txtFL.BackColor = frmMain.ColRed.BackColor

                        frmMain.txtQTHLoc.Text = ""
                        frmMain.txtFGL.Text = ""
                        frmMain.txtFGB.Text = ""

                        frmMain.txtFGLgms.Text = ""
                        frmMain.txtFGBgms.Text = ""

                        If bolSEM = True Then
                            frmMain.LblError.Text = "The locator contains invalid characters" & vbNewLine & "at least in the 11th and/or 12th digit."
                        End If
                        FL_Pruefen = False
                        Exit Function
                End Select
            Next i
        End If
    End Function

End Module
