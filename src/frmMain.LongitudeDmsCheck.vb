' Checks a longitude typed as degrees, minutes and seconds with the marks ° ' and ", and colours
' the input box red when it refuses the text or with the window colour when it accepts it.
' FGLgms_Test first screens the characters and counts the marks. It then runs exactly one block,
' chosen by which of the three marks are present. That block checks where the separator sDT sits,
' converts the pieces with CDbl and tests each piece against its range. Each refusal clears
' txtFGL, turns txtFGLgms red, writes a message to LblError only when bolSEM is True, and returns
' False. Conversion errors jump to Fehler, which does the same.
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Geographical length in ° ‘ “ or in ° ‘.
	''' </summary>
	''' <param name="sFGLgms">
	''' Geographical length in ° ‘ “ or in ° ‘.
	''' </param>
	''' <returns>
	''' False, if the geographical longitude is not correct,
	''' true, if it is.
	''' </returns>
	Private Function FGLgms_Test(ByVal sFGLgms As Object) As Boolean
		' sFGLgms is a geographical length in ° ' ".
		' 10.8388° = 10° 50' 19.6800" or 10.8388° = 10° 50.328'
		Dim dLgms As Double
		' dLgms, dMgms and dSgms hold the parsed degrees, minutes and seconds. Each starts at 0
		' and stays 0 when its mark is absent, and the range tests below rely on that zero to pick
		' between the wider and narrower degree or minute bounds.
		Dim dMgms As Double
		Dim dSgms As Double
		Dim iFGLindex As Integer
		Dim sFGLchar As String = ""
		' The four counters first hold how often sDT and each mark occur. Later they are reused to
		' hold the 1-based position of the first occurrence as InStr returns it, where 0 means
		' absent.
		Dim iTrennstellen As Integer
		Dim iGradstellen As Integer
		Dim iMgradstellen As Integer
		Dim iSgradstellen As Integer
		' From here on, any runtime error, chiefly from a Mid or CDbl call on a malformed piece,
		' jumps to Fehler, so the function returns False instead of raising the error to its
		' caller.
		On Error GoTo Fehler

		' If sFGLgms is zero-length:
		If sFGLgms = "" Then
			' Empty text counts as valid: the converted field is cleared and the box gets the
			' normal colour again, but LblError keeps whatever it showed before.
			FGLgms_Test = True
			txtFGL.Text = ""
			txtFGLgms.BackColor = ColWin.BackColor
		Else
			' Only characters 0 to 9, -, +, decimal separator, ° , ' and " allowed:
			For iFGLindex = 1 To Len(sFGLgms)
				' Mid is 1-based, so the loop runs from 1 to Len and takes one character per pass.
				sFGLchar = Mid(sFGLgms, iFGLindex, 1)
				Select Case sFGLchar
					' Characters on this list fall through with no action. Because sDT is on the
					' list, the accepted separator is whatever the form holds in sDT. Signs pass
					' here wherever they stand, and a misplaced sign is caught only when its piece
					' fails conversion.
					Case "-", "+", sDT, "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "°", "'", """"
					Case Else
						' The first character that is not on the list refuses the text at once, so
						' later characters are never examined.
						txtFGL.Text = ""
						txtFGLgms.BackColor = ColRed.BackColor
						If bolSEM = True Then LblError.Text = "Longitude in ° ' "" contains" & ControlChars.NewLine & "at least one invalid character."
						FGLgms_Test = False
						Exit Function
				End Select
			Next
			' The counters are reset because the same variables are counted again in the next
			' loop.
			iTrennstellen = 0
			iGradstellen = 0
			iMgradstellen = 0
			iSgradstellen = 0
			' Decimal separators, angular degrees character and minute characters in the number:
			For iFGLindex = 1 To Len(sFGLgms)
				If Mid(sFGLgms, iFGLindex, 1) = sDT Then iTrennstellen += 1
				If Mid(sFGLgms, iFGLindex, 1) = "°" Then iGradstellen += 1
				If Mid(sFGLgms, iFGLindex, 1) = "'" Then iMgradstellen += 1
				If Mid(sFGLgms, iFGLindex, 1) = """" Then iSgradstellen += 1
				' The duplicate tests sit inside the loop, so the text is refused at the second
				' occurrence of a character. For 1°2°3° the loop stops at position 4.
				If iTrennstellen > 1 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Longitude in ° ' "" contains" & ControlChars.NewLine & "more than one    " & sDT & "    character."
					FGLgms_Test = False
					Exit Function
				End If
				If iGradstellen > 1 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Longitude in ° ' "" contains" & ControlChars.NewLine & "more than one    °    character."
					FGLgms_Test = False
					Exit Function
				End If
				If iMgradstellen > 1 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Longitude in ° ' "" contains" & ControlChars.NewLine & "more than one    '    character."
					FGLgms_Test = False
					Exit Function
				End If
				If iSgradstellen > 1 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Longitude in ° ' "" contains" & ControlChars.NewLine & "more than one    " & """" & "    character."
					FGLgms_Test = False
					Exit Function
				End If
			Next
			' The text has to end with its last mark, so text without any mark, or with digits after
			' the last one as in 13°30, is not taken.
			If InStr("°'""", Mid(sFGLgms, Len(sFGLgms), 1)) = 0 Then
				txtFGL.Text = ""
				txtFGLgms.BackColor = ColRed.BackColor
				If bolSEM = True Then LblError.Text = "Longitude in ° ' "" has to end" & ControlChars.NewLine & "with a    °    '    or    ""    character."
				FGLgms_Test = False
				Exit Function
			End If
			iTrennstellen = 0
			iGradstellen = 0
			iMgradstellen = 0
			iSgradstellen = 0
			' From here the counters hold positions. Each mark occurs at most once, and the text
			' must end with a mark, so at least one position is non-zero. Exactly one of the seven
			' blocks below therefore matches: D M S, D M, D, D S, M S, M or S.
			iTrennstellen = InStr(sFGLgms, sDT)
			iGradstellen = InStr(sFGLgms, "°")
			iMgradstellen = InStr(sFGLgms, "'")
			iSgradstellen = InStr(sFGLgms, """")
			' Degrees, minutes, and seconds with decimal separators:
			If iGradstellen > 0 And iMgradstellen > 0 And iSgradstellen > 0 Then
				' The separator check runs only when the marks come in the order ° ' ". Texts with
				' any other order skip the check and go straight on to the conversions below.
				If iGradstellen < iMgradstellen And iGradstellen < iSgradstellen And iMgradstellen < iSgradstellen Then
					If iTrennstellen = 0 Then
					Else
						' The separator must lie inside the seconds, at least one character after
						' ' and before ". For 10°50'19.68" the positions are ° 3, ' 6, separator 9
						' and " 12, and 9 lies between 7 and 11.
						If iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) And iTrennstellen > (iMgradstellen + 1) Then
							' OK!
						ElseIf iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) And iTrennstellen < (iMgradstellen + 1) And iTrennstellen > iGradstellen Then
							' A separator after ° but before the minutes mark lies in the minutes.
							' For example, 10°50.5'19" puts it at 6, below 9, so the text is
							' refused.
							txtFGL.Text = ""
							txtFGLgms.BackColor = ColRed.BackColor
							If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular minutes."
							FGLgms_Test = False
							Exit Function
						ElseIf iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) And iTrennstellen < (iMgradstellen + 1) And iTrennstellen < iGradstellen Then
							' A separator before ° lies in the degrees, for example 10.5°3'2",
							' where it sits at 3 and ° at 5.
							txtFGL.Text = ""
							txtFGLgms.BackColor = ColRed.BackColor
							If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular degrees."
							FGLgms_Test = False
							Exit Function
						End If
					End If
				End If
				If iGradstellen > 0 Then
					' Degrees are the text before °, minutes the text between ° and ', seconds the
					' text between ' and ". 10°50'19.68" gives 10, 50 and 19.68. CDbl raises an
					' exception for an empty or non-numeric piece, for example when ° is the first
					' character, and Fehler below refuses the text.
					dLgms = CDbl(Mid(sFGLgms, 1, iGradstellen - 1))
				End If
				If iMgradstellen > 0 Then
					' The length iMgradstellen - iGradstellen - 1 takes only the characters
					' between the two marks. With ° at 3 and ' at 6 it reads 2 characters from
					' position 4.
					dMgms = CDbl(Mid(sFGLgms, iGradstellen + 1, (iMgradstellen - iGradstellen - 1)))
				End If
				If iSgradstellen > 0 Then
					dSgms = CDbl(Mid(sFGLgms, iMgradstellen + 1, (iSgradstellen - iMgradstellen - 1)))
				End If
				' With no minutes and no seconds, the degrees must satisfy -180 < degrees <= 180.
				' So 180°0'0" passes and -180°0'0" is refused.
				If dMgms = 0 And dSgms = 0 And (dLgms <= -180 Or dLgms > 180) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degree value out of range."
					FGLgms_Test = False
					Exit Function
				End If
				' Any positive minutes or seconds narrow the bound to -179 <= degrees <= 179.
				' Negative minutes or seconds are not > 0, so they leave the wider bound in force.
				If (dMgms > 0 Or dSgms > 0) And (dLgms < -179 Or dLgms > 179) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degree value out of range." & ControlChars.NewLine & "-179° <= degrees < 179° "
					FGLgms_Test = False
					Exit Function
				End If
				' Minutes must lie from 0 up to but not including 60.
				If dMgms < 0 Or dMgms >= 60 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Minutes value out of range." & ControlChars.NewLine & "0' <= minutes < 60' "
					FGLgms_Test = False
					Exit Function
				End If
				' Seconds are range-checked when minutes are below 60.
				If dMgms < 60 And (dSgms >= 60 Or dSgms < 0) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Seconds value out of range." & ControlChars.NewLine & " 0""  <= seconds < 60""  in this case."
					FGLgms_Test = False
					Exit Function
				End If
			End If
			' Degrees and Minutes with decimal separators:
			If iGradstellen > 0 And iMgradstellen > 0 And iSgradstellen = 0 Then
				' In this form a ' before ° is refused outright with its own message.
				If iGradstellen > iMgradstellen Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degrees and minutes in the wrong order."
					FGLgms_Test = False
					Exit Function
				End If
				If iGradstellen < iMgradstellen Then
					If iTrennstellen = 0 Then
					Else
						' For 10°50.328' the positions are ° 3, separator 6 and ' 10. Because 6
						' lies above 4 and below 9, the minutes convert as 50.328.
						If iTrennstellen > 0 And iTrennstellen < (iMgradstellen - 1) And iTrennstellen > iGradstellen + 1 Then
							' OK.
						ElseIf iTrennstellen > 0 And iTrennstellen < (iMgradstellen - 1) And iTrennstellen < (iGradstellen - 1) Then
							' This branch refuses a separator lying well inside the degrees, as in
							' 1.5°30', where it sits at 2 and ° at 4. A separator directly beside
							' ° matches neither branch and goes on to conversion.
							txtFGL.Text = ""
							txtFGLgms.BackColor = ColRed.BackColor
							If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular degrees."
							FGLgms_Test = False
							Exit Function
						End If
					End If
				End If
				If iGradstellen > 0 Then
					dLgms = CDbl(Mid(sFGLgms, 1, iGradstellen - 1))
				End If
				If iMgradstellen > 0 Then
					dMgms = CDbl(Mid(sFGLgms, iGradstellen + 1, (iMgradstellen - iGradstellen - 1)))
				End If
				' Here, with zero minutes, the degrees run -180 <= degrees < 180. So -180°0'
				' passes and 180°0' is refused, which is the reverse of the full D M S form.
				If dMgms = 0 And (dLgms < -180 Or dLgms >= 180) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degrees value out of range." & ControlChars.NewLine & "-180° <= Lon < 180° in this case."
					FGLgms_Test = False
					Exit Function
				End If
				' Positive minutes narrow the degrees to -179 through 179, both ends included. So
				' 179°30' passes and 180°30' is refused.
				If dMgms > 0 And (dLgms < -179 Or dLgms > 179) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degrees value out of range." & ControlChars.NewLine & "-179° <= Lon < 179° in this case."
					FGLgms_Test = False
					Exit Function
				End If
				' Minutes must lie from 0 up to but not including 60.
				If dMgms < 0 Or dMgms >= 60 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Minutes value out of range." & ControlChars.NewLine & "0' <= Lon < 60' "
					FGLgms_Test = False
					Exit Function
				End If
			End If
			' Degrees only:
			If iGradstellen > 0 And iMgradstellen = 0 And iSgradstellen = 0 Then
				If iTrennstellen = 0 Then
				Else
					' The separator must sit at least two places before °. So 10.5° passes with
					' the separator at 3 and ° at 5, while 10.° is refused because 3 is not below
					' 3.
					If iTrennstellen > 0 And iTrennstellen < (iGradstellen - 1) Then
						' OK.
					Else
						txtFGL.Text = ""
						txtFGLgms.BackColor = ColRed.BackColor
						If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular degrees."
						FGLgms_Test = False
						Exit Function
					End If
				End If
				iTrennstellen = InStr(sFGLgms, sDT)
				iGradstellen = InStr(sFGLgms, "°")
				If iGradstellen > 0 Then
					dLgms = CDbl(Mid(sFGLgms, 1, iGradstellen - 1))
				End If
				' Degrees alone are accepted from -180 through 180, both ends included.
				If dLgms < -180 Or dLgms > 180 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degree value out of range." & ControlChars.NewLine & "-180° <= Degree value < 180° in this case"
					FGLgms_Test = False
					Exit Function
				End If
			End If
			' Degrees and seconds with decimal separators:
			If iGradstellen > 0 And iMgradstellen = 0 And iSgradstellen > 0 Then
				' ° must come before ". A separator must lie inside the seconds with at least one
				' character on each side, as in 10°30.5", where it sits at 6 between ° at 3 and "
				' at 8.
				If iGradstellen < iSgradstellen Then
					If iTrennstellen = 0 Then
					Else
						If iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) And iTrennstellen > iGradstellen + 1 Then
							' OK.
						Else
							' A separator in the degrees, as in 10.5°30", fails the lower bound
							' here and is refused with the seconds message.
							txtFGL.Text = ""
							txtFGLgms.BackColor = ColRed.BackColor
							If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular seconds."
							FGLgms_Test = False
							Exit Function
						End If
					End If
				Else
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degrees and seconds in the wrong order."
					FGLgms_Test = False
					Exit Function
				End If
				iTrennstellen = InStr(sFGLgms, sDT)
				iGradstellen = InStr(sFGLgms, "°")
				iSgradstellen = InStr(sFGLgms, """")
				If iGradstellen < iSgradstellen Then
					If iTrennstellen = 0 Then
					Else
						If iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) And iTrennstellen > iGradstellen + 1 Then
							' OK.
						Else
							txtFGL.Text = ""
							txtFGLgms.BackColor = ColRed.BackColor
							If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular degrees."
							FGLgms_Test = False
							Exit Function
						End If
					End If
				Else
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degrees and seconds in the wrong order."
					FGLgms_Test = False
					Exit Function
				End If
				If iGradstellen > 0 Then
					dLgms = CDbl(Mid(sFGLgms, 1, iGradstellen - 1))
				End If
				If iSgradstellen > 0 Then
					' There is no minutes mark, so the seconds are read from just after ° up to ".
					' For example, 10°30" gives 10 degrees and 30 seconds, and dMgms keeps its 0.
					dSgms = CDbl(Mid(sFGLgms, iGradstellen + 1, (iSgradstellen - iGradstellen - 1)))
				End If
				' With zero seconds degrees may be -180 to 180 inclusive. With positive seconds
				' the bound is -179 <= degrees <= 179.
				If dSgms = 0 And (dLgms < -180 Or dLgms > 180) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degree value out of range." & ControlChars.NewLine & "-180° <= Degree value < 180° in this case"
					FGLgms_Test = False
					Exit Function
				End If
				If dSgms > 0 And (dLgms < -179 Or dLgms > 179) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Degree value out of range." & ControlChars.NewLine & "-179° <= Degree value < 179° in this case."
					FGLgms_Test = False
					Exit Function
				End If
				' Seconds must lie from 0 up to but not including 60.
				If dSgms < 0 Or dSgms >= 60 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Seconds value out of range." & ControlChars.NewLine & " 0""  < seconds < 60""  in this case."
					FGLgms_Test = False
					Exit Function
				End If
			End If
			' Minutes and Seconds with decimal separator:
			If iGradstellen = 0 And iMgradstellen > 0 And iSgradstellen > 0 Then
				' Without degrees, ' must come before ". A separator is allowed only inside the
				' seconds.
				If iMgradstellen < iSgradstellen Then
					If iTrennstellen = 0 Then
					Else
						If iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) And iTrennstellen > iMgradstellen + 1 Then
							' OK.
						Else
							txtFGL.Text = ""
							txtFGLgms.BackColor = ColRed.BackColor
							If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular seconds."
							FGLgms_Test = False
							Exit Function
						End If
					End If
				Else
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Minutes seconds in the wrong order."
					FGLgms_Test = False
					Exit Function
				End If
				iTrennstellen = InStr(sFGLgms, sDT)
				iMgradstellen = InStr(sFGLgms, "'")
				iSgradstellen = InStr(sFGLgms, """")
				If iMgradstellen < iSgradstellen Then
					If iTrennstellen = 0 Then
					Else
						If iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) And iTrennstellen > iMgradstellen + 1 Then
							' OK.
						Else
							txtFGL.Text = ""
							txtFGLgms.BackColor = ColRed.BackColor
							If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular seconds."
							FGLgms_Test = False
							Exit Function
						End If
					End If
				Else
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Minutes seconds in the wrong order."
					FGLgms_Test = False
					Exit Function
				End If
				If iMgradstellen > 0 Then
					' Minutes start at the first character here and may carry a sign. So 30'15.5"
					' gives 30 and 15.5, with the separator at 6 between 4 and 7.
					dMgms = CDbl(Mid(sFGLgms, 1, iMgradstellen - 1))
				End If
				If iSgradstellen > 0 Then
					dSgms = CDbl(Mid(sFGLgms, iMgradstellen + 1, (iSgradstellen - iMgradstellen - 1)))
				End If
				' With zero seconds the minutes may run from -59 to 59 inclusive. With positive
				' seconds the bound becomes -60 < minutes < 60. So 59.5'0" is refused while
				' 59.5'1" passes.
				If dSgms = 0 And (dMgms < -59 Or dMgms > 59) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Minutes value out of range." & ControlChars.NewLine & " -60' < minutes < 60' in this case."
					FGLgms_Test = False
					Exit Function
				End If
				' Negative seconds meet neither this test nor the one above, so they are refused
				' only by the seconds check that follows.
				If dSgms > 0 And (dMgms <= -60 Or dMgms >= 60) Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Minutes value out of range." & ControlChars.NewLine & " -59' <= minutes <= 59' in this case."
					FGLgms_Test = False
					Exit Function
				End If
				' Seconds must lie from 0 up to but not including 60.
				If dSgms < 0 Or dSgms >= 60 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Seconds value out of range." & ControlChars.NewLine & " 0"" < seconds < 60"" in this case"
					FGLgms_Test = False
					Exit Function
				End If
			End If
			' Minutes only:
			If iGradstellen = 0 And iMgradstellen > 0 And iSgradstellen = 0 Then
				If iTrennstellen = 0 Then
				Else
					' The separator must sit at least two places before ', so 50.3' passes and
					' 50.' is refused.
					If iTrennstellen > 0 And iTrennstellen < (iMgradstellen - 1) Then
						' OK.
					Else
						txtFGL.Text = ""
						txtFGLgms.BackColor = ColRed.BackColor
						If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular minutes."
						FGLgms_Test = False
						Exit Function
					End If
				End If
				iTrennstellen = InStr(sFGLgms, sDT)
				iGradstellen = InStr(sFGLgms, "°")
				If iTrennstellen = 0 Then
				Else
					If iTrennstellen > 0 And iTrennstellen < (iMgradstellen - 1) Then
						' OK.
					Else
						txtFGL.Text = ""
						txtFGLgms.BackColor = ColRed.BackColor
						If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular minutes."
						FGLgms_Test = False
						Exit Function
					End If
				End If
				If iMgradstellen > 0 Then
					dMgms = CDbl(Mid(sFGLgms, 1, iMgradstellen - 1))
				End If
				' Minutes alone, signed or not, must lie strictly between -60 and 60. So -59.9'
				' passes and 60' is refused.
				If dMgms <= -60 Or dMgms >= 60 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Minutes value out of range." & ControlChars.NewLine & " -60' < minutes < 60' in this case."
					FGLgms_Test = False
					Exit Function
				End If
			End If
			' Seconds but neither degrees nor minutes:
			If iGradstellen = 0 And iMgradstellen = 0 And iSgradstellen > 0 Then
				If iTrennstellen = 0 Then
				Else
					' The separator must sit at least two places before ", so 12.5" passes and
					' 12." is refused.
					If iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) Then
						' OK.
					Else
						txtFGL.Text = ""
						txtFGLgms.BackColor = ColRed.BackColor
						If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular seconds."
						FGLgms_Test = False
						Exit Function
					End If
				End If
				iTrennstellen = InStr(sFGLgms, sDT)
				iSgradstellen = InStr(sFGLgms, """")
				If iTrennstellen = 0 Then
				Else
					If iTrennstellen > 0 And iTrennstellen < (iSgradstellen - 1) Then
						' OK.
					Else
						txtFGL.Text = ""
						txtFGLgms.BackColor = ColRed.BackColor
						If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "decimal separator faulty at angular seconds."
						FGLgms_Test = False
						Exit Function
					End If
				End If
				If iSgradstellen > 0 Then
					dSgms = CDbl(Mid(sFGLgms, 1, iSgradstellen - 1))
				End If
				' Seconds alone may be negative but must lie strictly between -60 and 60. So
				' -59.9" passes and 60" is refused.
				If dSgms <= -60 Or dSgms >= 60 Then
					txtFGL.Text = ""
					txtFGLgms.BackColor = ColRed.BackColor
					If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "Seconds value out of range." & ControlChars.NewLine & " -60"" < seconds < 60"" in this case."
					FGLgms_Test = False
					Exit Function
				End If
			End If

			' Reached when no branch rejected the text.
			txtFGLgms.BackColor = ColWin.BackColor
			' Acceptance clears any earlier message even when bolSEM is False. It leaves txtFGL as
			' it was.
			LblError.Text = ""
			FGLgms_Test = True
			Exit Function
		End If
		' Only the empty-text branch reaches this line. Without it, control would fall into Fehler
		' and turn the accepted empty text into a refusal.
		Exit Function
Fehler:
		' A piece that is empty or no number, such as the degrees in °30' or in 1-2°, or marks in
		' the wrong order, fail their conversion and end here.
		txtFGL.Text = ""
		txtFGLgms.BackColor = ColRed.BackColor
		' One handler serves every conversion in all seven blocks, so its message cannot name the
		' piece that failed. It also leaves the error unhandled state to end with the function.
		If bolSEM = True Then LblError.Text = "Error in longitude in ° ' "" :" & ControlChars.NewLine & "a value is missing or the marks are in the wrong order."
		FGLgms_Test = False
	End Function

End Class
