Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' This function checks the correct format of FIELD 3 - "Longitude in degrees".

    ' The test also returns "True" for an empty string,
    ' because for an empty string no calculation is done.

    Private Function FGL_Test(ByVal sFGL As String) As Boolean

        ' Each failed check colours txtFGL red, empties txtFGLgms and returns False at once, so
        ' only the first fault found is reported. The error text is set only when bolSEM is True;
        ' the colouring happens either way.
        Dim sZ As String = ""
        Dim i As Integer
        Dim n As Integer

        ' Empty input returns before any colour or label change, so the field keeps whatever state
        ' the previous call left.
        If (sFGL = "") Then
            FGL_Test = True
            Exit Function
        End If

        For i = 1 To Len(sFGL)

            sZ = Mid(sFGL, i, 1)

            Select Case sZ

                ' Only ASCII digits, the two sign characters and sDT pass. Spaces, letters and an
                ' exponent such as "1E2" are rejected, so CDbl below only sees plain signed
                ' decimals.
                Case "-", "+", sDT,
                    "0", "1", "2", "3", "4",
                    "5", "6", "7", "8", "9"

                Case Else
                    txtFGLgms.Text = ""
                    txtFGL.BackColor = ColRed.BackColor
                    If (bolSEM) Then LblError.Text =
                        "Longitude in degrees contains" & vbNewLine & "at least one invalid character."
                    FGL_Test = False
                    Exit Function

            End Select

        Next i

        ' Checking whether more than one decimal separator has been entered.
        For i = 1 To Len(sFGL)
            ' The test sits inside the loop, so the function exits at the second separator found.
            If (Mid(sFGL, i, 1) = sDT) Then n = n + 1
            If (n > 1) Then
                txtFGLgms.Text = ""
                txtFGL.BackColor = ColRed.BackColor
                If (bolSEM) Then LblError.Text =
                    "Longitude in degrees contains more" & vbNewLine & "than one decimal separator."
                FGL_Test = False
                Exit Function
            End If
        Next i

        ' Only the text box is rewritten; sFGL keeps the typed form, and every check below still
        ' runs on it. With sDT as ".", ".5" shows as "0.5", "-.5" as "-0.5", and "+.5" as "0.5",
        ' dropping the plus.
        If (InStr(sFGL, sDT) = 1) Then txtFGL.Text = "0" & sFGL
        If (InStr(sFGL, "-") = 1 And InStr(sFGL, sDT) = 2) Then txtFGL.Text = "-0" & Mid(sFGL, 2, Len(sFGL) - 1)
        If (InStr(sFGL, "+") = 1 And InStr(sFGL, sDT) = 2) Then txtFGL.Text = "0" & Mid(sFGL, 2, Len(sFGL) - 1)

        ' Validation of the number of + and - characters
        If (InStr(sFGL, "-") > 0 And InStr(sFGL, "+") > 0) Then
            txtFGLgms.Text = ""
            txtFGL.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Longitude in degrees contains at least one character " & vbNewLine &
                "   -    AND  at least one character   +   ."
            FGL_Test = False
            Exit Function
        End If

        If (InStr(sFGL, "-") = 1 And Mid(sFGL, 1, 1) = "-" And InStr(sFGL, "+") = 0) Then
            ' the +/- of the input Longitude value is retained;
            ' the numbers are converted below.
        End If

        If (InStr(sFGL, "+") = 1 And Mid(sFGL, 1, 1) = "+" And InStr(sFGL, "-") = 0) Then
            ' the +/- of the input Longitude value is retained;
            ' the numbers are converted below.
        End If

        n = 0
        For i = 1 To Len(sFGL)
            If (Mid(sFGL, i, 1) = "-") Then
                n = n + 1
                If (n > 1) Then
                    txtFGLgms.Text = ""
                    txtFGL.BackColor = ColRed.BackColor
                    If (bolSEM) Then LblError.Text =
                        "Longitude in degrees contains" & vbNewLine & "more than one   -   character."
                    FGL_Test = False
                    Exit Function
                End If
            End If
        Next i

        ' n is not reset before counting plus signs. This holds only because input holding both
        ' signs has already returned above: here either n counts one minus and no plus follows, or
        ' n is still 0.
        For i = 1 To Len(sFGL)
            If (Mid(sFGL, i, 1) = "+") Then
                n = n + 1
                If (n > 1) Then
                    txtFGLgms.Text = ""
                    txtFGL.BackColor = ColRed.BackColor
                    If (bolSEM) Then LblError.Text =
                        "Longitude in degrees contains" & vbNewLine & "more than one   +   character."
                    FGL_Test = False
                    Exit Function
                End If
            End If
        Next i

        ' Checking for the signs +/- not in the first position
        If (InStr(sFGL, "-") > 1) Then
            ' InStr gives the 1-based position of the first match, or 0 if none. Since at most one
            ' minus is left by now, a value above 1 means the only minus is not leading, as in
            ' "12-".
            txtFGLgms.Text = ""
            txtFGL.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Longitude in degrees contains the" & vbNewLine &
                "character  -  not as the first character."
            FGL_Test = False
            Exit Function
        End If

        If (InStr(sFGL, "+") > 1) Then
            txtFGLgms.Text = ""
            txtFGL.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Longitude in degrees contains the" & vbNewLine &
                "character  +  not as the first character."
            FGL_Test = False
            Exit Function
        End If

        ' A sign alone is no number yet; a separator alone stands for 0, as its rewrite above shows.
        If sFGL = "-" Or sFGL = "+" Then
            txtFGLgms.Text = ""
            txtFGL.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Longitude in degrees contains" & vbNewLine & "no digit."
            FGL_Test = False
            Exit Function
        End If

        ' Checking whether the longitude in degrees is less than - 180 or greater than + 180.
        If (CDbl(sFGL) = 180) Then
            ' Reached for any text equal in value to 180, such as "180", "+180" or "180.0" with
            ' sDT as ".". Only exactly 180 is turned into -180, since both name the same meridian;
            ' 180.5 is still rejected below. This path returns True before the colour and error
            ' label are reset at the end.
            txtFGL.Text = "-180"
            If (bolSEM) Then MsgBox("Longitude in degrees is out of range." & vbNewLine &
                " -180° <= Lon < 180°" & vbNewLine &
                "The input value has been corrected" & vbNewLine &
                "because  Lon +180° = Lon -180° .", vbExclamation)
            FGL_Test = True
            Exit Function
        End If

        ' Half-open range: -180 is accepted, and 180 never reaches here.
        If (CDbl(sFGL) < -180 Or CDbl(sFGL) >= 180) Then

            txtFGLgms.Text = ""
            txtFGL.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Longitude in degrees is out of range." & vbNewLine &
                " -180° <= Lon < 180°"
            FGL_Test = False
            Exit Function

        End If

        ' All tests have been passed successfully
        ' The input value is within the allowed range of values.
        FGL_Test = True
        ' The color change reflects the acceptance of the input value
        txtFGL.BackColor = ColWin.BackColor
        ' Reached only when every check passed; clears any message left by an earlier rejection.
        LblError.Text = ""

    End Function

    ' This function checks the correct format of the field "Latitude in degrees".

    ' The test also returns "True" for an empty string,
    ' because for an empty string no calculation is done.


    Private Function FGB_Test(ByVal sFGB As String) As Boolean

        ' Same steps in the same order as FGL_Test, but with the range ±90 and no correction of
        ' the upper bound.
        Dim sZ As String = ""
        Dim i As Integer
        Dim n As Integer

        If (sFGB = "") Then
            FGB_Test = True
            Exit Function
        End If

        For i = 1 To Len(sFGB)

            sZ = Mid(sFGB, i, 1)

            Select Case sZ

                ' Same character whitelist as the longitude test, so CDbl below only sees digits,
                ' signs and sDT.
                Case "-", "+", sDT,
                    "0", "1", "2", "3", "4",
                    "5", "6", "7", "8", "9"

                Case Else
                    txtFGBgms.Text = ""
                    txtFGB.BackColor = ColRed.BackColor
                    If (bolSEM) Then LblError.Text =
                        "Latitude in degrees contains" & vbNewLine & "at least one invalid character."
                    FGB_Test = False
                    Exit Function

            End Select

        Next i

        ' Checking whether more than one decimal separator has been entered.
        For i = 1 To Len(sFGB)
            If (Mid(sFGB, i, 1) = sDT) Then n = n + 1
            If (n > 1) Then
                txtFGBgms.Text = ""
                txtFGB.BackColor = ColRed.BackColor
                If (bolSEM) Then LblError.Text =
                    "Latitude in degrees contains more" & vbNewLine & "than one decimal separator."
                FGB_Test = False
                Exit Function
            End If
        Next i

        ' As for longitude, only txtFGB is rewritten, while sFGB keeps the typed form: with sDT as
        ' ".", "-.5" shows as "-0.5".
        If (InStr(sFGB, sDT) = 1) Then txtFGB.Text = "0" & sFGB
        If (InStr(sFGB, "-") = 1 And InStr(sFGB, sDT) = 2) Then txtFGB.Text = "-0" & Mid(sFGB, 2, Len(sFGB) - 1)
        If (InStr(sFGB, "+") = 1 And InStr(sFGB, sDT) = 2) Then txtFGB.Text = "0" & Mid(sFGB, 2, Len(sFGB) - 1)

        ' Validation of the number of + and - characters
        If (InStr(sFGB, "-") > 0 And InStr(sFGB, "+") > 0) Then
            txtFGBgms.Text = ""
            txtFGB.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Latitude in degrees contains at least one character " & vbNewLine &
                "   -    AND  at least one character   +   ."
            FGB_Test = False
            Exit Function
        End If

        If (InStr(sFGB, "-") = 1 And Mid(sFGB, 1, 1) = "-" And InStr(sFGB, "+") = 0) Then
            ' the +/- of the input Latitude value is retained;
            ' the numbers are converted below.
        End If

        If (InStr(sFGB, "+") = 1 And Mid(sFGB, 1, 1) = "+" And InStr(sFGB, "-") = 0) Then
            ' the +/- of the input Latitude value is retained;
            ' the numbers are converted below.
        End If

        n = 0
        For i = 1 To Len(sFGB)
            If (Mid(sFGB, i, 1) = "-") Then
                n = n + 1
                If (n > 1) Then
                    txtFGBgms.Text = ""
                    txtFGB.BackColor = ColRed.BackColor
                    If (bolSEM) Then LblError.Text =
                        "Latitude in degrees contains" & vbNewLine & "more than one   -   character."
                    FGB_Test = False
                    Exit Function
                End If
            End If
        Next i

        For i = 1 To Len(sFGB)
            If (Mid(sFGB, i, 1) = "+") Then
                n = n + 1
                If (n > 1) Then
                    txtFGBgms.Text = ""
                    txtFGB.BackColor = ColRed.BackColor
                    If (bolSEM) Then LblError.Text =
                        "Latitude in degrees contains" & vbNewLine & "more than one   +   character."
                    FGB_Test = False
                    Exit Function
                End If
            End If
        Next i

        ' Checking for the signs +/- not in the first position
        If (InStr(sFGB, "-") > 1) Then
            txtFGBgms.Text = ""
            txtFGB.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Latitude in degrees contains the" & vbNewLine &
                "character  -  not as the first character."
            FGB_Test = False
            Exit Function
        End If

        If (InStr(sFGB, "+") > 1) Then
            txtFGBgms.Text = ""
            txtFGB.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Latitude in degrees contains the" & vbNewLine &
                "character  +  not as the first character."
            FGB_Test = False
            Exit Function
        End If

        ' A sign alone is no number yet; a separator alone stands for 0, as its rewrite above shows.
        If sFGB = "-" Or sFGB = "+" Then
            txtFGBgms.Text = ""
            txtFGB.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Latitude in degrees contains" & vbNewLine & "no digit."
            FGB_Test = False
            Exit Function
        End If

        ' Checking whether the latitude in degrees is less than - 90 or greater than + 90.
        If (CDbl(sFGB) < -90 Or CDbl(sFGB) >= 90) Then

            ' Half-open range -90 <= Lat < 90: -90 is accepted, but 90 itself is rejected rather
            ' than corrected.
            txtFGBgms.Text = ""
            txtFGB.BackColor = ColRed.BackColor
            If (bolSEM) Then LblError.Text =
                "Latitude in degrees is out of range." & vbNewLine &
                " -90° <= Lon < 90°"
            FGB_Test = False
            Exit Function

        End If

        ' All tests have been passed successfully
        ' The input value is within the allowed range of values.
        FGB_Test = True
        ' The color change reflects the acceptance of the input value
        txtFGB.BackColor = ColWin.BackColor
        LblError.Text = ""

    End Function

End Class
