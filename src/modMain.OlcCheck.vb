Option Explicit On
Partial Module modMain

    ''' <summary>
    ''' Checks sOLC character by character for lengths 2, 4, 6, 8, 9, 11, and 12 or more. It returns
    ''' a Boolean boxed in an Object. True means every checked position passed. False means the
    ''' first bad position was found, the entry was marked red and the result fields were cleared.
    ''' No branch handles any other length, including an empty string, so the result is Nothing and
    ''' a test against True fails.
    ''' </summary>
    Public Function OLC_Pruefen(ByVal sOLC As String) As Object

        ' Überprüfung OLC Zeichen 1

        Dim Chk1 As String = ""
        ' Chk1 to Chk12 each hold one character taken with Mid. Each is read only by the Select
        ' Case that follows its assignment, so no check depends on a value left over from an
        ' earlier position or an earlier length block.
        Dim Chk2 As String = ""
        Dim Chk3 As String = ""
        Dim Chk4 As String = ""
        Dim Chk5 As String = ""
        Dim Chk6 As String = ""
        Dim Chk7 As String = ""
        Dim Chk8 As String = ""
        Dim Chk9 As String = ""
        Dim Chk10 As String = ""
        Dim Chk11 As String = ""
        ' Chk12 is filled only in the block for twelve or more characters, which is the only place
        ' where a twelfth position exists to be read.
        Dim Chk12 As String = ""

        ' Überprüfung bei 2 teiligen OLC-code (1 Erweiterung)

        frmMain.txtOLC.BackColor = frmMain.ColWin.BackColor

        ' Mid is 1-based, so Mid(sOLC, 1, 1) is the first character. The blocks for lengths 2 to
        ' 11 match one exact length each, and only the last block takes every length from 12 up.
        If Len(sOLC) = 2 Then
            ' This block runs only when Len is exactly 2, so both Mid calls here return one real
            ' character each. No position beyond the end of the string is read in this block.
            Chk1 = Mid(sOLC, 1, 1)

            ' The first character allows nine values, 2 to 9 and C. For example, "9F" passes,
            ' while "X2" fails at the first digit.
            Select Case Chk1
                ' Select Case compares the whole one-character string with each listed value.
                ' Every letter in these lists is upper case, so under the default binary
                ' comparison a lower-case entry such as "9f" falls to Case Else at the second
                ' digit.
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C"
                    ' Setting the result does not end the function. Execution falls through to the
                    ' next position, so the result stays True only if every later check also
                    ' passes.
                    OLC_Pruefen = True
                ' Each Case Else in the function repeats the same reaction in the same order: red
                ' background, five emptied fields, an optional message and an immediate False. A
                ' change to that reaction has to be made in every copy, or different positions
                ' would report failure differently.
                Case Else
                    ' The five result fields are cleared so that no coordinates from an earlier
                    ' valid entry stay on screen next to an invalid code.
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    ' The message is written only when bolSEM is True. The red colour and the
                    ' cleared fields happen either way.
                    If bolSEM = True Then
                        ' vbNewLine breaks the text into two lines in LblError, and the second
                        ' line names the failing position as an ordinal. When bolSEM is False the
                        ' label keeps whatever it showed before, since nothing in this function
                        ' empties it.
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 1st digit."
                    End If
                    ' The function leaves at the first bad character, so the message names only
                    ' the earliest failing position. That is why the text says "at least".
                    Return (False)
            End Select

            ' Reaching this line means the first character passed. For example, "CV" passes both
            ' positions, while "CW" fails here even though the same W would pass at the third
            ' position.
            Chk2 = Mid(sOLC, 2, 1)

            Select Case Chk2
                ' The second character allows eighteen values and stops at V. W and X are accepted
                ' only from the third position on.
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V"
                    ' For a two-character entry this is the last assignment. Every later If tests
                    ' a different length, so execution falls through them to End Function and the
                    ' caller gets True.
                    OLC_Pruefen = True
                Case Else
                    ' The red is copied from the BackColor of ColRed rather than set as a fixed
                    ' value. Changing that control's colour therefore changes the error colour
                    ' used by every failure branch.
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 2nd digit."
                    End If
                    ' Return (False) boxes the Boolean into the Object result, and the parentheses
                    ' only group the expression. This exit also skips every later length block,
                    ' although none of them would match a two-character entry anyway.
                    Return (False)
            End Select

        End If

        ' Überprüfung bei 4 teiligen OLC-code (2 Erweiterungen)

        If Len(sOLC) = 4 Then
            ' Four characters use the same rules as two characters for positions 1 and 2.
            ' Positions 3 and 4 allow all twenty code characters.
            Chk1 = Mid(sOLC, 1, 1)
            ' The four-character block repeats the first two position checks inline instead of
            ' calling this function on the first two characters. Its lists for positions 1 and 2
            ' must therefore be kept equal to those in the two-character block by hand.
            Select Case Chk1
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 1st digit."
                    End If
                    Return (False)
            End Select

            Chk2 = Mid(sOLC, 2, 1)
            ' "8X2C" fails here because X is not in the second-position list. The message reports
            ' the 2nd digit, and positions 3 and 4 are never examined.
            Select Case Chk2
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 2nd digit."
                    End If
                    Return (False)
            End Select

            ' Position 3 is the first to accept all twenty code characters, so "8FW2" passes both
            ' this check and the fourth one.
            Chk3 = Mid(sOLC, 3, 1)

            Select Case Chk3
                ' Of the digits, only 0 and 1 are missing from this list, so "8F10" fails at the
                ' third digit and the function stops there.
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 3rd digit."
                    End If
                    Return (False)
            End Select

            Chk4 = Mid(sOLC, 4, 1)

            Select Case Chk4
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    ' When this line runs for a four-character entry, every position has passed.
                    ' "8FVC" is one such entry, and the function returns True after falling
                    ' through the remaining length tests.
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 4th digit."
                    End If
                    Return (False)
            End Select

        End If

        ' Überprüfung bei 6 teiligen OLC-code (3 Erweiterungen)

        If Len(sOLC) = 6 Then
            ' Six characters check positions 1 to 4 as for four characters, and positions 5 and 6
            ' also accept "0".
            Chk1 = Mid(sOLC, 1, 1)

            ' The six-character block starts over from position 1 with its own copies of the
            ' checks. It shares nothing with the four-character block above except the identical
            ' value lists.
            Select Case Chk1
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 1st digit."
                    End If
                    Return (False)
            End Select

            ' Position 2 in the six-character block keeps the eighteen-value list, so a
            ' six-character entry beginning "8X" fails here exactly as a two- or four-character
            ' one would.
            Chk2 = Mid(sOLC, 2, 1)
            Select Case Chk2
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 2nd digit."
                    End If
                    Return (False)
            End Select

            Chk3 = Mid(sOLC, 3, 1)

            Select Case Chk3
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 3rd digit."
                    End If
                    Return (False)
            End Select

            Chk4 = Mid(sOLC, 4, 1)

            Select Case Chk4
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 4th digit."
                    End If
                    Return (False)
            End Select

            ' For example, "8FVC00" passes this position and the next, while "8FVC10" fails here
            ' because 1 is not in this list even though 0 is.
            Chk5 = Mid(sOLC, 5, 1)

            Select Case Chk5
                ' For lengths 6 and 8, positions 5 to 8 also accept "0", so zero-padded codes
                ' pass. For example, "8FVC0000" passes every position.
                Case "0", "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 5th digit."
                    End If
                    Return (False)
            End Select

            ' Position 6 is checked on its own and does not look at position 5. So "8FVC02" passes
            ' just as "8FVC20" does, and zeros are not required to come last.
            Chk6 = Mid(sOLC, 6, 1)

            Select Case Chk6
                Case "0", "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    ' Reaching this line completes a six-character entry. All six positions
                    ' passed, and the result stays True through the remaining length tests.
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 6th digit."
                    End If
                    Return (False)
            End Select

        End If

        ' Überprüfung bei 8 teiligen OLC-code (4 Erweiterungen)

        If Len(sOLC) = 8 Then
            ' Eight characters check positions 1 to 4 as before, and positions 5 to 8 also accept
            ' "0". No "+" is required at this length.
            Chk1 = Mid(sOLC, 1, 1)

            ' This block handles direct eight-character entries and also every nine-character
            ' entry, because that block calls this function on its first eight characters.
            ' Changing a list here changes what nine-character entries accept too.
            Select Case Chk1
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 1st digit."
                    End If
                    Return (False)
            End Select

            Chk2 = Mid(sOLC, 2, 1)

            Select Case Chk2
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 2nd digit."
                    End If
                    Return (False)
            End Select

            Chk3 = Mid(sOLC, 3, 1)

            Select Case Chk3
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 3rd digit."
                    End If
                    Return (False)
            End Select

            Chk4 = Mid(sOLC, 4, 1)

            Select Case Chk4
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 4th digit."
                    End If
                    Return (False)
            End Select

            ' Position 5 here uses the list that includes "0", the same as the six-character
            ' block. The eleven- and twelve-or-more blocks use a list without it, so the block
            ' chosen by length decides whether a zero is valid.
            Chk5 = Mid(sOLC, 5, 1)

            Select Case Chk5
                Case "0", "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 5th digit."
                    End If
                    Return (False)
            End Select

            Chk6 = Mid(sOLC, 6, 1)

            Select Case Chk6
                Case "0", "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 6th digit."
                    End If
                    Return (False)
            End Select

            ' Positions 7 and 8 exist only from length 8 on. These two "0"-accepting checks
            ' therefore apply to eight-character entries and, through the recursive call, to
            ' nine-character ones.
            Chk7 = Mid(sOLC, 7, 1)

            Select Case Chk7
                Case "0", "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 7th digit."
                    End If
                    Return (False)
            End Select

            ' "8FVC9G8F" passes all eight positions. "8FVC9G8+" fails here instead, so a "+" typed
            ' one place early is reported as an invalid 8th digit rather than as a misplaced
            ' separator.
            Chk8 = Mid(sOLC, 8, 1)

            Select Case Chk8
                Case "0", "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    ' This True is also what the nine-character block receives from its recursive
                    ' call when the first eight characters pass.
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 8th digit."
                    End If
                    Return (False)
            End Select

        End If

        ' Überprüfung bei 9 teiligen OLC-code (4 Erweiterungen)

        If Len(sOLC) = 9 Then
            ' For a nine-character entry the first eight characters are checked as an eight-character
            ' code, and the ninth must be "+". For example, "8FVC9G8F+" passes.
            If OLC_Pruefen(Left(sOLC, 8)) = False Then Return (False)
            ' The recursive call has already reset the background. On failure it has also coloured
            ' the entry red, cleared the fields and, when bolSEM is True, written its own message
            ' for positions 1 to 8, so the outer call only passes False on. A True from the inner
            ' call is not kept as this call's result; the ninth-position check sets the result
            ' again.
            Chk9 = Mid(sOLC, 9, 1)
            ' Positions 5 to 8 go through the eight-character checks, so a nine-character entry
            ' may contain zeros there. "8FVC0000+" passes, although the same code with two
            ' characters after the "+" is rejected.
            Select Case Chk9
                Case "+"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        ' Unlike the other messages, this one states the required character
                        ' instead of saying "at least". A failure here comes only after the first
                        ' eight positions have already passed.
                        frmMain.LblError.Text = "The OLC contains one invalid characters." & vbNewLine &
                                                "The 9th digit must be the character  +  !"
                    End If
                    Return (False)
            End Select
        End If

        ' Überprüfung bei 11 teiligen OLC-code (5 Erweiterungen)

        If Len(sOLC) = 11 Then
            ' Eleven characters means eight characters, "+", then two more. For example,
            ' "8FVC9G8F+6W" passes all eleven checks.
            Chk1 = Mid(sOLC, 1, 1)

            ' The eleven-character block checks every position inline instead of reusing the
            ' eight-character path. This lets it keep its own, stricter lists for positions 5 to
            ' 8.
            Select Case Chk1
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 1st digit."
                    End If
                    Return (False)

            End Select

            Chk2 = Mid(sOLC, 2, 1)

            Select Case Chk2
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 2nd digit."
                    End If
                    Return (False)
            End Select

            Chk3 = Mid(sOLC, 3, 1)

            Select Case Chk3
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 3rd digit."
                    End If
                    Return (False)
            End Select

            Chk4 = Mid(sOLC, 4, 1)

            Select Case Chk4
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 4th digit."
                    End If
                    Return (False)
            End Select

            ' "8FVC0000+6W" fails here at the 5th digit, while its first nine characters alone,
            ' "8FVC0000+", pass as a nine-character entry.
            Chk5 = Mid(sOLC, 5, 1)

            Select Case Chk5
                ' From length 11 on, "0" is not accepted in positions 5 to 8. Only the twenty code
                ' characters pass here.
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 5th digit."
                    End If
                    Return (False)
            End Select

            Chk6 = Mid(sOLC, 6, 1)

            Select Case Chk6
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 6th digit."
                    End If
                    Return (False)
            End Select

            Chk7 = Mid(sOLC, 7, 1)

            Select Case Chk7
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 7th digit."
                    End If
                    Return (False)
            End Select

            Chk8 = Mid(sOLC, 8, 1)

            Select Case Chk8
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 8th digit."
                    End If
                    Return (False)
            End Select

            ' Chk9 is read only after positions 1 to 8 passed. A failure here therefore means the
            ' first eight positions are valid and only the separator is wrong.
            Chk9 = Mid(sOLC, 9, 1)

            Select Case Chk9
                ' The "+" sits in the ninth place at every length from 9 on, so positions 10 and
                ' beyond are the characters after it.
                Case "+"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains one invalid characters." & vbNewLine &
                                                "The 9th digit must be the character  +  !"
                    End If
                    Return (False)
            End Select

            ' After the "+", "0" is not accepted in either following position.
            Chk10 = Mid(sOLC, 10, 1)

            ' "8FVC9G8F+0W" fails here at the 10th digit, and "8FVC9G8F+1W" fails the same way.
            Select Case Chk10
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 10th digit."
                    End If
                    Return (False)
            End Select

            ' Positions 10 and 11 share the twenty-value list used from position 3 onward.
            ' "8FVC9G8F+6W" is accepted, and "8FVC9G8F+W6", with the last two characters swapped,
            ' is accepted too.
            Chk11 = Mid(sOLC, 11, 1)

            Select Case Chk11
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    ' Reaching this line means all eleven positions passed. No later block handles
                    ' length 11, so True is returned at End Function.
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 11th digit."
                    End If
                    Return (False)
            End Select

        End If

        ' Überprüfung ab 12 teiligen OLC-code

        If Len(sOLC) >= 12 Then
            ' This block checks positions 1 to 12 only. No Select Case below looks at any
            ' character after the twelfth.
            Chk1 = Mid(sOLC, 1, 1)

            ' For positions 1 to 11 this block uses the same lists as the eleven-character block.
            ' Any difference in what the two lengths accept comes only from the twelfth position
            ' and the length test at the end.
            Select Case Chk1
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 1st digit."
                    End If
                    Return (False)

            End Select

            Chk2 = Mid(sOLC, 2, 1)
            Select Case Chk2
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 2nd digit."
                    End If
                    Return (False)
            End Select

            Chk3 = Mid(sOLC, 3, 1)

            Select Case Chk3
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 3rd digit."
                    End If
                    Return (False)
            End Select


            Chk4 = Mid(sOLC, 4, 1)

            Select Case Chk4
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 4th digit."
                    End If
                    Return (False)
            End Select

            Chk5 = Mid(sOLC, 5, 1)

            Select Case Chk5
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 5th digit."
                    End If
                    Return (False)
            End Select

            Chk6 = Mid(sOLC, 6, 1)

            Select Case Chk6
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 6th digit."
                    End If
                    Return (False)
            End Select

            Chk7 = Mid(sOLC, 7, 1)

            Select Case Chk7
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 7th digit."
                    End If
                    Return (False)
            End Select

            Chk8 = Mid(sOLC, 8, 1)

            Select Case Chk8
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 8th digit."
                    End If
                    Return (False)
            End Select

            ' As in the eleven-character block, a wrong ninth character is reported with the
            ' required character named. "8FVC9G8FX6WX" fails here, since X is not "+".
            Chk9 = Mid(sOLC, 9, 1)

            Select Case Chk9
                Case "+"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains one invalid characters." & vbNewLine &
                                                "The 9th digit must be the character  +  !"
                    End If
                    Return (False)
            End Select

            ' The tenth character is read only when the ninth is "+". An entry like "8FVC9G8F+0WX"
            ' therefore fails here with the 10th digit named, and positions 11 and 12 are never
            ' read.
            Chk10 = Mid(sOLC, 10, 1)

            Select Case Chk10
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 10th digit."
                    End If
                    Return (False)
            End Select

            Chk11 = Mid(sOLC, 11, 1)

            Select Case Chk11
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 11th digit."
                    End If
                    Return (False)
            End Select

            ' The twelfth character is the last one tested. For example, "8FVC9G8F+6WX" passes all
            ' twelve checks.
            Chk12 = Mid(sOLC, 12, 1)

            ' Position 12 accepts the same twenty characters as positions 10 and 11, with no "0"
            ' and no "+".
            Select Case Chk12
                Case "2", "3", "4", "5", "6", "7", "8", "9", "C", "F", "G", "H", "J", "M", "P", "Q", "R", "V", "W", "X"
                    OLC_Pruefen = True
                Case Else
                    frmMain.txtOLC.BackColor = frmMain.ColRed.BackColor
                    frmMain.txtQTHLoc.Text = ""
                    frmMain.txtFGL.Text = ""
                    frmMain.txtFGB.Text = ""
                    frmMain.txtFGLgms.Text = ""
                    frmMain.txtFGBgms.Text = ""
                    If bolSEM = True Then
                        frmMain.LblError.Text = "The OLC contains invalid characters" & vbNewLine &
                                                "at least in the 12th digit."
                    End If
                    Return (False)
            End Select

            ' This line is reached only when all twelve positions passed. For thirteen or more
            ' characters, such as "8FVC9G8F+6WXY", the result is turned to False even though the
            ' extra characters are never inspected.
            If Len(sOLC) > 12 Then
                ' This branch writes only the message. The entry keeps its normal background and
                ' the five result fields keep their text, unlike in every Case Else above.
                If bolSEM = True Then
                    frmMain.LblError.Text = "Only the first 12 digits including + " & vbNewLine &
                    "of OLC are evaluated."
                End If
                ' This is the last assignment before End Function, so it overwrites the True set
                ' at the twelfth position and the caller receives False. An entry of exactly
                ' twelve characters skips this If and returns True.
                OLC_Pruefen = False
            End If

        End If

    End Function

End Module
