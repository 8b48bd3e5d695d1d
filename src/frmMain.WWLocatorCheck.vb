Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "WW_Locator"
    ''' <summary>
    ''' Checks the locator by its exact length. A length of 2, 4, 6, 8, 10 or 12 selects one block,
    ''' and that block checks every pair from the first up to its own length. No trimming or case
    ''' change is done here, so the string is tested exactly as passed in. On the first pair that
    ''' fails, the reason is written to LblError and False is returned.
    ''' </summary>
    Private Function WWLoc_BitweiseTesten(ByVal sWWLocator As String) As Boolean

        'sWWLocator (Eingabe) : Der zu testende WW-Locator als String
        '------------------------------------------------------------
        'WWLoc_BitweiseTesten (Rückgabewert) : TRUE = Der WW-Locator ist korrekt zusammengestellt
        '                                    : FALSE = Der WW-Locator ist NICHT korrekt zusammengestellt
        '------------------------------------------------------------

        'Voreinstellung der Variablen
        Dim sWLoc As String = sWWLocator
        ' The blocks below compare lLWLoc for equality, so at most one of them runs per call.
        Dim lLWLoc As Integer = Len(sWLoc)
        ' The result starts as True, and only an explicit Return (False) changes it.
        WWLoc_BitweiseTesten = True
        ' Cleared first so that a message from an earlier call does not stay on screen after a
        ' later check passes.
        Me.LblError.Text = ""

        'Länge 2: nur die ersten beiden Ziffern überprüfen
        'Länge 4: die ersten vier Ziffern überprüfen
        'Länge 6: die ersten sechs Ziffern überprüfen

        'Überprüfung der Anzahl der Zeichen
        If Len(sWLoc) > 10 And Me.CbFL12.Checked = False Then
            ' With CbFL12 unchecked, 10 characters is the longest accepted form, so an 11- or
            ' 12-character locator stops here.
            If bolSEM = True Then
                Me.LblError.Text = "WW-Locator has too many characters." & vbCrLf & "More than 10 characters are not allowed."
                Return (False)
            End If
        End If

        'Überprüfung der Anzahl der Zeichen
        If Len(sWLoc) > 12 And Me.CbFL12.Checked = True Then
            ' With CbFL12 checked, the limit rises to 12. The two length checks test opposite
            ' states of the same box, so only one of them can apply.
            If bolSEM = True Then
                Me.LblError.Text = "WW-Locator has too many characters." & vbCrLf & "More than 12 characters are not allowed."
                Return (False)
            End If
        End If

        'Überprüfung der ersten zwei Zeichen im String -------------------------------------------------
        If lLWLoc = 2 Then 'Überprüfung der ersten beiden Zeichen

            ' Length 2: only the field pair is present, e.g. "AA".
            Dim iZeichen As Integer

            'Durchlaufe alle Zeichen und teste ob der Buchstabe im Bereich liegt
            For iZeichen = 1 To 2
                Dim sBuchstabe As String
                ' Mid is 1-based, so iZeichen 1 and 2 are the first two characters. Because the
                ' length matched exactly, both characters exist.
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben
                Select Case sBuchstabe
                    ' The first pair is the field, with 18 letters A to R per axis.
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R"
                        '1. und 2. Stelle
                    Case Else
                        ' Any character outside A to R ends the check here, e.g. "S" or a digit in
                        ' the first position.
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to R are" & vbCrLf & "allowed for the first two digits" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen

        End If 'Ende der Überprüfung der ersten zwei Zeichen im String --------------------------------

        'Überprüfung der ersten vier Zeichen im String -------------------------------------------------
        'Überprüfung der Zeichen 3 und 4 ---------------------------------------------------------------
        If lLWLoc = 4 Then  'Überprüfung der Zeichen 1 bis 4

            'Überprüfung der ersten beiden Zeichen im String -------------------------------------------
            Dim iZeichen As Integer

            'Durchlaufe alle Zeichen und teste ob der Buchstabe im Bereich liegt
            For iZeichen = 1 To 2
                ' Length 4: field letters followed by square digits, e.g. "AA00". Each block
                ' repeats the lower pair checks instead of sharing them, so a change to one pair
                ' rule has to be made in every block that contains that pair.
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R"
                        '1. und 2. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to R are" & vbCrLf & "allowed for the first two digits" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der ersten beiden Zeichen im String ----------------------------------

            'Überprüfung der Zeichen 3 und 4 ----------------------------------------------------------
            For iZeichen = 3 To 4
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 3 und 4
                Select Case sBuchstabe
                    ' Characters 3 and 4 are the square digits, 0 to 9 each.
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '3. und 4. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 2 and 3" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                ' Runs once, after both digits of the pair have passed, so CInt only ever sees two
                ' digit characters, e.g. "07" gives 7.
                If iZeichen = 4 Then
                    'Die Zahl aus den Ziffern 3 und 4 überprüfen
                    If CInt(Mid(sWLoc, 3, 2)) < 0 Or CInt(Mid(sWLoc, 3, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 3rd and 4th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 3 und 4 -------------------------------------------------
        End If 'Ende der Überprüfung der Zeichen 1 bis 4

        'Überprüfung der ersten sechs Zeichen im String -------------------------------------------------
        If lLWLoc = 6 Then  'Überprüfung der Zeichen 1 bis 6

            'Überprüfung der ersten beiden Zeichen im String -------------------------------------------
            Dim iZeichen As Integer

            'Durchlaufe alle Zeichen und teste ob der Buchstabe im Bereich liegt
            For iZeichen = 1 To 2
                ' Length 6: adds the subsquare letters, e.g. "AA00AA" passes because A and A lie
                ' in A to R, 0 and 0 are digits, and A and A lie in A to X.
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R"
                        '1. und 2. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to R are" & vbCrLf & "allowed for the first two digits" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der ersten beiden Zeichen im String ----------------------------------

            'Überprüfung der Zeichen 3 und 4 ----------------------------------------------------------
            For iZeichen = 3 To 4
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 3 und 4
                Select Case sBuchstabe
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '3. und 4. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 2 and 3" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                If iZeichen = 4 Then
                    'Die Zahl aus den Ziffern 3 und 4 überprüfen
                    If CInt(Mid(sWLoc, 3, 2)) < 0 Or CInt(Mid(sWLoc, 3, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 3rd and 4th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 3 und 4 -------------------------------------------------

            'Überprüfung der Zeichen 5 und 6 ----------------------------------------------------------
            For iZeichen = 5 To 6
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 5 und 6
                Select Case sBuchstabe
                    ' Characters 5 and 6 are the subsquare letters. This range goes up to X (24
                    ' letters), unlike the A to R range of the first pair, so "S" to "X" pass here
                    ' but not in positions 1 and 2.
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X"
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to X are" & vbCrLf & "allowed for the digits 5 and 6" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der Zeichen 5 und 6 -------------------------------------------------
        End If 'Ende der Überprüfung der Zeichen 1 bis 6

        'Überprüfung der ersten acht Zeichen im String --------------------------------------------------
        If lLWLoc = 8 Then  'Überprüfung der Zeichen 1 bis 8

            'Überprüfung der ersten beiden Zeichen im String -------------------------------------------
            Dim iZeichen As Integer

            'Durchlaufe alle Zeichen und teste ob der Buchstabe im Bereich liegt
            For iZeichen = 1 To 2
                ' Length 8: adds a second digit pair after the subsquare, e.g. "AA00AA00".
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R"
                        '1. und 2. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to R are" & vbCrLf & "allowed for the first two digits" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der ersten beiden Zeichen im String ----------------------------------

            'Überprüfung der Zeichen 3 und 4 ----------------------------------------------------------
            For iZeichen = 3 To 4
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 3 und 4
                Select Case sBuchstabe
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '3. und 4. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 3 and 4" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                If iZeichen = 4 Then
                    'Die Zahl aus den Ziffern 3 und 4 überprüfen
                    If CInt(Mid(sWLoc, 3, 2)) < 0 Or CInt(Mid(sWLoc, 3, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 3rd and 4th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 3 und 4 -------------------------------------------------

            'Überprüfung der Zeichen 5 und 6 ----------------------------------------------------------
            For iZeichen = 5 To 6
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 5 und 6
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X"
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to X are" & vbCrLf & "allowed for the digits 5 and 6" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der Zeichen 5 und 6 -------------------------------------------------

            'Überprüfung der Zeichen 7 und 8 ----------------------------------------------------------
            For iZeichen = 7 To 8
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 7 und 8
                Select Case sBuchstabe
                    ' Characters 7 and 8 follow the same digit rule as characters 3 and 4.
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '7. und 8. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 7 and 8" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                ' Same two-digit combination as for characters 3 and 4, e.g. "45" gives 45.
                If iZeichen = 8 Then
                    'Die Zahl aus den Ziffern 7 und 8 überprüfen
                    If CInt(Mid(sWLoc, 7, 2)) < 0 Or CInt(Mid(sWLoc, 7, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 7th and 8th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 7 und 8 -------------------------------------------------
        End If 'Ende der Überprüfung der Zeichen 1 bis 8

        'Überprüfung der ersten zehn Zeichen im String --------------------------------------------------
        If lLWLoc = 10 Then  'Überprüfung der Zeichen 1 bis 10

            'Überprüfung der ersten beiden Zeichen im String -------------------------------------------
            Dim iZeichen As Integer

            'Durchlaufe alle Zeichen und teste ob der Buchstabe im Bereich liegt
            For iZeichen = 1 To 2
                ' Length 10: adds a second A to X pair, e.g. "AA00AA00AA".
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R"
                        '1. und 2. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to R are" & vbCrLf & "allowed for the first two digits" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der ersten beiden Zeichen im String ----------------------------------

            'Überprüfung der Zeichen 3 und 4 ----------------------------------------------------------
            For iZeichen = 3 To 4
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 3 und 4
                Select Case sBuchstabe
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '3. und 4. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 3 and 4" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                If iZeichen = 4 Then
                    'Die Zahl aus den Ziffern 3 und 4 überprüfen
                    If CInt(Mid(sWLoc, 3, 2)) < 0 Or CInt(Mid(sWLoc, 3, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 3rd and 4th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 3 und 4 -------------------------------------------------

            'Überprüfung der Zeichen 5 und 6 ----------------------------------------------------------
            For iZeichen = 5 To 6
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 5 und 6
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X"
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to X are" & vbCrLf & "allowed for the digits 5 and 6" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der Zeichen 5 und 6 -------------------------------------------------

            'Überprüfung der Zeichen 7 und 8 ----------------------------------------------------------
            For iZeichen = 7 To 8
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 7 und 8
                Select Case sBuchstabe
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '7. und 8. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 7 and 8" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                If iZeichen = 8 Then
                    'Die Zahl aus den Ziffern 7 und 8 überprüfen
                    If CInt(Mid(sWLoc, 7, 2)) < 0 Or CInt(Mid(sWLoc, 7, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 7th and 8th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 7 und 8 -------------------------------------------------

            'Überprüfung der Zeichen 9 und 10 ---------------------------------------------------------
            For iZeichen = 9 To 10
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 9 und 10
                Select Case sBuchstabe
                    ' Characters 9 and 10 use the A to X rule again.
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X"
                        ' 9. und 10. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to X are" & vbCrLf & "allowed for the digits 9 and 10" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der Zeichen 9 und 10 ------------------------------------------------
        End If 'Ende der Überprüfung der Zeichen 1 bis 10

        'Überprüfung der ersten zwölf Zeichen im String --------------------------------------------------
        If lLWLoc = 12 Then  'Überprüfung der Zeichen 1 bis 12

            'Überprüfung der ersten beiden Zeichen im String -------------------------------------------
            Dim iZeichen As Integer

            'Durchlaufe alle Zeichen und teste ob der Buchstabe im Bereich liegt
            For iZeichen = 1 To 2
                ' Length 12: adds a third digit pair, e.g. "AA00AA00AA00".
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R"
                        '1. und 2. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to R are" & vbCrLf & "allowed for the first two digits" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der ersten beiden Zeichen im String ----------------------------------

            'Überprüfung der Zeichen 3 und 4 ----------------------------------------------------------
            For iZeichen = 3 To 4
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 3 und 4
                Select Case sBuchstabe
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '3. und 4. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 3 and 4" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                If iZeichen = 4 Then
                    'Die Zahl aus den Ziffern 3 und 4 überprüfen
                    If CInt(Mid(sWLoc, 3, 2)) < 0 Or CInt(Mid(sWLoc, 3, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 3rd and 4th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 3 und 4 -------------------------------------------------

            'Überprüfung der Zeichen 5 und 6 ----------------------------------------------------------
            For iZeichen = 5 To 6
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 5 und 6
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X"
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to X are" & vbCrLf & "allowed for the digits 5 and 6" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der Zeichen 5 und 6 -------------------------------------------------

            'Überprüfung der Zeichen 7 und 8 ----------------------------------------------------------
            For iZeichen = 7 To 8
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 7 und 8
                Select Case sBuchstabe
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '7. und 8. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 7 and 8" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                If iZeichen = 8 Then
                    'Die Zahl aus den Ziffern 7 und 8 überprüfen
                    If CInt(Mid(sWLoc, 7, 2)) < 0 Or CInt(Mid(sWLoc, 7, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 7th and 8th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 7 und 8 -------------------------------------------------

            'Überprüfung der Zeichen 9 und 10 ---------------------------------------------------------
            For iZeichen = 9 To 10
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 9 und 10
                Select Case sBuchstabe
                    Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X"
                        ' 9. und 10. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the characters A to X are" & vbCrLf & "allowed for the digits 9 and 10" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
            Next iZeichen
            'Ende der Überprüfung der Zeichen 9 und 10 ------------------------------------------------

            'Überprüfung der Zeichen 11 und 12 --------------------------------------------------------
            For iZeichen = 11 To 12
                Dim sBuchstabe As String
                sBuchstabe = Mid(sWLoc, iZeichen, 1)
                'Testen der Buchstaben 11 und 12
                Select Case sBuchstabe
                    ' Characters 11 and 12 are the third digit pair and follow the same rule as
                    ' characters 3, 4, 7 and 8.
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        '11. und 12. Stelle
                    Case Else
                        If bolSEM = True Then
                            Me.LblError.Text = "Only the numbers 0 to 9 are" & vbCrLf & "allowed for the digits 11 and 12" & vbCrLf & "of the WW-Locator."
                            Return (False)
                        End If
                End Select
                ' Runs once, after both digits have passed, e.g. "99" gives 99.
                If iZeichen = 12 Then
                    'Die Zahl aus den Ziffern 11 und 12 überprüfen
                    If CInt(Mid(sWLoc, 11, 2)) < 0 Or CInt(Mid(sWLoc, 11, 2)) > 99 Then
                        If bolSEM = True Then
                            Me.LblError.Text = "The number formed from the 11th and 12th digits" & vbCrLf & "can only assume values from 00 to 99" & vbCrLf & "for the WW-Locator."
                            Return (False)
                        End If
                    End If
                End If
            Next iZeichen
            'Ende der Überprüfung der Zeichen 11 und 12 -----------------------------------------------
        End If 'Ende der Überprüfung der Zeichen 1 bis 12

    End Function
#End Region


End Class
