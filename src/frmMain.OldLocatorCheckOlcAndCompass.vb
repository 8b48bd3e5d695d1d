' Validates and converts location input on the main form, and keeps several linked controls in
' step. An old QTH locator is checked character by character before it is used. An Open Location
' Code typed into its box is validated and turned into decimal longitude and latitude. Those
' values then feed the degree-minute-second text, the new locator, the region, the old locator,
' the map position, and the distance and bearing. Form-wide Boolean flags mark which conversion is
' running; the OLC handler returns at once while another flag is up and raises bolOLC while it
' writes the other boxes.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Returns True when sBit is a valid old-locator prefix of up to five characters, checking each
  ''' position in turn; an empty string passes because the loop never runs. On any failure it turns
  ''' txtQTHLoc red and clears txtFL. Only when bolSEM is set does it also explain the rule in
  ''' LblError. Each character is upper-cased before comparing, so lower-case letters are accepted.
  ''' </summary>
  Private Function QRALoc_BitweiseTesten(ByVal sBit As String) As Boolean
    '############################################################################
    'Alte und neue QTH-Locator
    '############################################################################

    Dim sBst As String
    Dim i999 As Integer
    Dim bereichUCASE As String
    Dim iBst1 As Integer
    Dim iBst999 As Integer
    Dim nBuffer As Integer
    Dim bereichABC As String
    Dim bereich123 As String

    bereich123 = "012345678"
    bereichABC = "ABCDEFGH"

    ' Longer input is rejected before any character is examined, so the per-position checks below
    ' never see a sixth character.
    If Len(sBit) > 5 Then
      txtQTHLoc.BackColor = ColRed.BackColor
      txtFL.Text = ""
      If bolSEM = True Then
        LblError.Text = "Too many digits for QTH-Locator (old)." & vbNewLine & _
                        "Maximum is 5 characters."
      End If
      Return False
    End If

    For i999 = 1 To Len(sBit)
      If Len(sBit) >= 1 And Len(sBit) <= 5 Then
        'Abfrage ob die Bits mit Buchstaben belegt sind
        If i999 = 1 Then
          sBst = Mid$(sBit, 1, 1)
          nBuffer = Asc(sBst)
          bereichUCASE = UCase$(sBst)
          ' The allowed range for the first character comes from the codes of the first and last
          ' characters of lbl1Digit.Text. The swap below puts the larger code in iBst1, so the
          ' test works whichever order the label lists them in.
          iBst1 = Asc(Mid$(lbl1Digit.Text, 1, 1))
          iBst999 = Asc(Mid$(lbl1Digit.Text, Len(lbl1Digit.Text), 1))
          If iBst1 < iBst999 Then
            nBuffer = iBst1
            iBst1 = iBst999
            iBst999 = nBuffer
          End If
          If Asc(bereichUCASE) > iBst1 Or Asc(bereichUCASE) < iBst999 Then
            txtQTHLoc.BackColor = ColRed.BackColor
            txtFL.Text = ""
            If bolSEM = True Then
              LblError.Text = "Only letters from the 1.Digit line below input box" & vbNewLine & _
                              "are allowed for the first digit."
            End If
            Return False
          End If
        End If
        If i999 = 2 Then
          sBst = Mid$(sBit, 2, 1)
          nBuffer = Asc(sBst)
          bereichUCASE = UCase$(sBst)
          ' Same range test as the first character, but the bounds come from lbl2Digit.Text.
          iBst1 = Asc(Mid$(lbl2Digit.Text, 1, 1))
          iBst999 = Asc(Mid$(lbl2Digit.Text, Len(lbl2Digit.Text), 1))
          If iBst1 < iBst999 Then
            nBuffer = iBst1
            iBst1 = iBst999
            iBst999 = nBuffer
          End If
          If Asc(bereichUCASE) > iBst1 Or Asc(bereichUCASE) < iBst999 Then
            txtQTHLoc.BackColor = ColRed.BackColor
            txtFL.Text = ""
            If bolSEM = True Then
              LblError.Text = "Only letters from the 2.Digit line below input box" & vbNewLine & _
                              "are allowed for the second digit."
            End If
            Return False
          End If
        End If
        If i999 = 3 Then
          sBst = Mid$(sBit, 3, 1)
          nBuffer = Asc(sBst)
          bereichUCASE = UCase$(sBst)
          ' The bounds are the first and last characters of bereich123, so the third character is
          ' accepted from 0 through 8.
          iBst1 = Asc(Mid$(bereich123, 1, 1))
          iBst999 = Asc(Mid$(bereich123, Len(bereich123), 1))
          If iBst1 < iBst999 Then
            nBuffer = iBst1
            iBst1 = iBst999
            iBst999 = nBuffer
          End If
          If Asc(bereichUCASE) > iBst1 Or Asc(bereichUCASE) < iBst999 Then
            txtQTHLoc.BackColor = ColRed.BackColor
            txtFL.Text = ""
            If bolSEM = True Then
              LblError.Text = "Only digits  0  to  9  are " & vbNewLine & _
                              "allowed for the third digit."
            End If
            Return False
          End If
        End If
        If i999 = 4 Then
          sBst = Mid$(sBit, 4, 1)
          nBuffer = Asc(sBst)
          bereichUCASE = UCase$(sBst)
          ' The fourth character is one of the ten digits 0 to 9.
          iBst1 = Asc(Mid$(bereich123, 1, 1))
          iBst999 = Asc("9")
          If iBst1 < iBst999 Then
            nBuffer = iBst1
            iBst1 = iBst999
            iBst999 = nBuffer
          End If
          If Asc(bereichUCASE) > iBst1 Or Asc(bereichUCASE) < iBst999 Then
            txtQTHLoc.BackColor = ColRed.BackColor
            txtFL.Text = ""
            If bolSEM = True Then
              LblError.Text = "Only digits  0  to  9  are " & vbNewLine & _
                              "allowed for the fourth digit."
            End If
            Return False
          End If
          ' Characters three and four, read together as one number, must lie between 1 and 80.
          ' Example: "AB45" gives 45 and passes, and "AB00" gives 0 and fails. "AB85" passes both
          ' single-character checks but fails here because 85 is above 80.
          nBuffer = CInt(Mid$(sBit, 3, 2))
          If nBuffer < 1 Or nBuffer > 80 Then
            txtQTHLoc.BackColor = ColRed.BackColor
            txtFL.Text = ""
            If bolSEM = True Then
              LblError.Text = "Only values from  01  to  80  are " & vbNewLine & _
                              "allowed for the 3rd and 4th digit."
            End If
            Return False
          End If
        End If
        If i999 = 5 Then
          sBst = Mid$(sBit, 5, 1)
          nBuffer = Asc(sBst)
          bereichUCASE = UCase$(sBst)
          iBst1 = Asc(Mid$(bereichABC, 1, 1))
          iBst999 = Asc(Mid$(bereichABC, Len(bereichABC), 1))
          If iBst1 < iBst999 Then
            nBuffer = iBst1
            iBst1 = iBst999
            iBst999 = nBuffer
          End If
          'Abfrage ob der Buchstabe IN4321 so ist wie es sein soll
          If Asc(bereichUCASE) = 74 Then
            Return True
          End If
          If (Asc(bereichUCASE) > iBst1 Or Asc(bereichUCASE) < iBst999) Then
            txtQTHLoc.BackColor = ColRed.BackColor
            txtFL.Text = ""
            If bolSEM = True Then
              LblError.Text = "Only letters ABCDEFGHJ or abcdefghj are " & vbNewLine & _
                              "allowed for the 5th digit." & vbNewLine & _
                              "The letters I or i are not allowed!"
            End If
            Return False
          End If
        End If
      End If
    Next
    ' Reached only when every character present has passed its position's test.
    Return True
  End Function

  ''' <summary>
  ''' sDT is placed wherever a number's fractional part begins, so every hint shows the same
  ''' separator that sDT holds.
  ''' </summary>
  Private Sub ToolTipText()
    ToolTip.SetToolTip(Me.txtFGL, "in xxx" & sDT & "yyyyyyyyy" & vbNewLine & _
                       "-180 <= Lon < 180")

    ToolTip.SetToolTip(Me.txtFGB, "in xx" & sDT & "yyyyyyyyy" & vbNewLine & _
                       "-90 <= Lon < 90")

    ToolTip.SetToolTip(Me.txtFGLgms, "in ddd°mm'ss" & sDT & "sss" & sDT & " or in ddd°mm" & sDT & "mmm' or in ddd" & sDT & "ddd°" & vbNewLine & _
                       "or in ddd°ss" & sDT & "sss" & sDT & " or in mm'ss" & sDT & "sss" & sDT & vbNewLine & _
                       "or in mm" & sDT & "mmm' or in ss" & sDT & "sss" & sDT & vbNewLine & _
                       "-180 <= Lon < 180")

    ToolTip.SetToolTip(Me.txtFGBgms, "in dd°mm'ss" & sDT & "sss" & sDT & " or in dd°mm" & sDT & "mmm' or in dd" & sDT & "ddd°" & vbNewLine & _
                       "or in dd°ss" & sDT & "sss" & sDT & " or in mm'ss" & sDT & "sss" & sDT & vbNewLine & _
                       "or in mm" & sDT & "mmm' or in ss" & sDT & "sss" & sDT & vbNewLine & _
                       "-90 <= Lon < 90")

    ToolTip.SetToolTip(Me.txtDistanceKM, "Earth as an ideal sphere with" & vbNewLine & _
                       "r = 6378" & sDT & "137 km (WGS84)")

    ToolTip.SetToolTip(Me.txtDistanceMI, "Earth as an ideal sphere with" & vbNewLine & _
                       "r = 6378" & sDT & "137 km (WGS84)" & vbNewLine & _
                       "1 mi = 1609" & sDT & "344 m (since 1th Jul 1952)")

    ToolTip.SetToolTip(Me.txtDistanceNM, "Earth as an ideal sphere with" & vbNewLine & _
                       "r = 6378" & sDT & "137 km (WGS84)" & vbNewLine & _
                       "1 NM = 1852 m = 1 sm")

    ToolTip.SetToolTip(Me.txtDistanceKM84, "Earth as WGS84-ellipsoid  with r = 6378" & sDT & "137 km " & vbNewLine & _
                       "and flattening f = 1 / 298" & sDT & "257223563")

    ToolTip.SetToolTip(Me.txtDistanceMI84, "Earth as WGS84-ellipsoid  with r = 6378" & sDT & "137 km " & vbNewLine & _
                       "and flattening f = 1 / 298" & sDT & "257223563" & vbNewLine & _
                       "1 mi = 1609" & sDT & "344 m (since 1th Jul 1952)")

    ToolTip.SetToolTip(Me.txtDistanceNM84, "Earth as WGS84-ellipsoid  with r = 6378" & sDT & "137 km " & vbNewLine & _
                       "and flattening f = 1 / 298" & sDT & "257223563" & vbNewLine & _
                       "1 NM = 1852 m = 1 sm")
  End Sub

  Private Sub TxtOLC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOLC.TextChanged
    ' Any runtime error, such as CDbl on a box OLC2LatLon left empty or non-numeric, jumps to
    ' Fehler1. That label only lowers bolOLC, so boxes already written keep their new text.
    On Error GoTo Fehler1

    ' Each flag marks another conversion in progress. Returning here keeps this handler from
    ' reacting to text such a conversion writes into txtOLC.
    If bolSwapWW = True Then Exit Sub
    If bolSplash = True Then Exit Sub
    If bolQTHLoc = True Then Exit Sub
    If bolFLOC = True Then Exit Sub
    If bolELOC = True Then Exit Sub
    If bolCBREG = True Then Exit Sub
    If bolReg = True Then Exit Sub
    If bolLaengeGrad = True Then Exit Sub
    If bolBreiteGrad = True Then Exit Sub
    If bolLaengeGMS = True Then Exit Sub
    If bolBreiteGMS = True Then Exit Sub

    ' Stays raised for the whole run and is lowered on every exit path, including the error label.
    bolOLC = True

    If OLC_Pruefen(txtOLC.Text) = False Then
      bolOLC = False
      Exit Sub
    Else
      ' OLC2LatLon is expected to fill txtFGL and txtFGB, which are read straight afterwards as
      ' decimal longitude and latitude.
      OLC2LatLon()
      dFLd = CDbl(txtFGL.Text)
      dFBd = CDbl(txtFGB.Text)

      txtFGLgms.Text = ""
      txtFGLgms.BackColor = ColWin.BackColor
      If txtFGL.Text = "" Then
        frmMap.lblOtherQTH.Visible = False
        frmMap.Refresh()
      End If

      txtFGLgms.Text = ""
      ' Only the longitude text is tested here. On failure its box turns red and the rest of the
      ' conversion chain is skipped.
      If Not FGL_Test(txtFGL.Text) Then
        txtFGLgms.Text = ""
        txtFGL.BackColor = ColRed.BackColor
        bolOLC = False
        Exit Sub
      Else
        txtFGL.BackColor = ColWin.BackColor
        LblError.Text = ""

        If txtFGL.Text = "" Then
          dFLd = 0
        Else
          dFLd = CDbl(txtFGL.Text)
        End If

        ' **** Dezimalwert in Klartext umwandeln ***
        txtFGLgms.Text = Dezimalgrad2GradMinuteSekunde(dFLd)
        txtFGBgms.Text = Dezimalgrad2GradMinuteSekunde(dFBd)

        ' **** Berechnung der Längen- und Breitenpositionen in Buchstaben ***
        If txtFGL.Text <> vbNullString And txtFGB.Text <> vbNullString Then
          ' The locator, region, old locator and map position are updated only when both
          ' coordinate boxes hold text; otherwise both locator boxes are cleared.
          txtFL.Text = LaengeBreite2Loc(dFLd, dFBd)
          ' **** Ermittlung der WCC-Navtex-Region ***
          sReg = RegionErmitteln(dFLd, dFBd)
          BuchstabenLB(sReg)
          ' **** Umwandlung der Dezimalgrad in QTH-Locator alt ***
          txtQTHLoc.Text = DegDec2QRALoc(dFLd, dFBd)
          ' **** Position der Bildes auf Basis der QTH-Locatoren ***
          FLPositionieren(dFLd, dFBd)
        Else
          txtFL.Text = ""
          txtQTHLoc.Text = ""
          bolOLC = False
          Exit Sub
        End If
      End If
    End If
    ' Distance and bearing are recomputed only after every box holds the new position.
    DistanceDirection()

    frmMap.lblOtherQTH.Visible = True
    frmMap.Refresh()

    ' Cuts the new locator to a precision that matches the OLC length. Example: a 6-character code
    ' keeps the first 6 locator characters, and 10 or 11 keep 10. A 12-character code keeps 12,
    ' and any other length clears txtFL.
    Select Case Len(txtOLC.Text)
      Case 2, 4, 6, 8
        txtFL.Text = Mid(txtFL.Text, 1, Len(txtOLC.Text))
      Case 10, 11
        txtFL.Text = Mid(txtFL.Text, 1, 10)
      Case 12
        txtFL.Text = Mid(txtFL.Text, 1, 12)

      Case Else
        txtFL.Text = ""
    End Select
    bolOLC = False
    Exit Sub

Fehler1:
    bolOLC = False
  End Sub

  Private Sub CbFL12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbFL12.CheckedChanged
    ' The two checkboxes mirror each other. CheckedChanged fires only when the value really
    ' changes, so the echo from setting the partner stops after one round.
    If CbFL12.Checked = True Then
      CbEL12.Checked = True
    ElseIf CbFL12.Checked = False Then
      CbEL12.Checked = False
    End If
  End Sub

  ''' <summary>
  ''' Counterpart of the handler above; either box can start the mirroring.
  ''' </summary>
  Private Sub CbEL12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbEL12.CheckedChanged

    If CbEL12.Checked = True Then
      CbFL12.Checked = True
    ElseIf CbEL12.Checked = False Then
      CbFL12.Checked = False
    End If
  End Sub

  Private Sub BtWWLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtWWLoc.Click
    'Aufruf der WW-Locator Website

    On Error GoTo Fehler9
    ' With no new locator there is nothing to open, so only the hint about the three input options
    ' is shown.
    If txtFL.Text = "" Then
      LblError.Text = "Oops, what should I show?" & vbCrLf & _
                      "Please enter a valid WW-Locator (new)" & vbCrLf & _
                      "or enter a valid QTH-Locator (old)" & vbCrLf & _
                      "or enter a valid OLC !"
      Exit Sub
    Else
      Select Case Len(txtFL.Text)
        ' Odd lengths and lengths of 13 or more open nothing and give no message. Only the even
        ' lengths 2 to 12 build the address, with the locator escaped for the query string.
        ' Example: a 4-character locator opens the page, while a 3-character one does nothing.
        Case 1, 3, 5, 7, 9, 11, Is >= 13

        Case Else
          sWebPfad = "https://grid-map.example/grid/?qth=" & Uri.EscapeDataString(txtFL.Text) & "&t=s"
          Process.Start(sWebPfad)

      End Select
    End If
    Exit Sub

Fehler9:
    ' Reached when building the address or Process.Start raises an error.
    MsgBox("The grid map website could not be reached.")
  End Sub

  ''' <summary>
  ''' Turns the bearing into a 16-point compass name. Each sector is 22.5 degrees wide and centred
  ''' on its point. For example E covers 78.75 to 101.25, so 100 gives "E". An empty box, or a text
  ''' that is not a number such as "n.def." for two equal positions, clears the label.
  ''' </summary>
  Private Sub txtDirection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirection.TextChanged
    If Not IsNumeric(txtDirection.Text) Then
      LblHR.Text = ""
    Else
      Dim sres As Double = CDbl(txtDirection.Text)
      ' The first matching Case wins, so a shared boundary such as 11.25 gives N and 33.75 gives
      ' NNE. A number below 0 or above 364 matches no case, and the label keeps its previous text.
      Select Case sres
        Case 348.75 To 364, (11.25 * 0) To (11.25 * 1)
          LblHR.Text = "N"
        Case (11.25 * 1) To (11.25 * 3)
          LblHR.Text = "NNE"
        Case (11.25 * 3) To (11.25 * 5)
          LblHR.Text = "NE"
        Case (11.25 * 5) To (11.25 * 7)
          LblHR.Text = "ENE"

        Case (11.25 * 7) To (11.25 * 9)
          LblHR.Text = "E"
        Case (11.25 * 9) To (11.25 * 11)
          LblHR.Text = "ESE"
        Case (11.25 * 11) To (11.25 * 13)
          LblHR.Text = "SE"
        Case (11.25 * 13) To (11.25 * 15)
          LblHR.Text = "SSE"

        Case (11.25 * 15) To (11.25 * 17)
          LblHR.Text = "S"
        Case (11.25 * 17) To (11.25 * 19)
          LblHR.Text = "SSW"
        Case (11.25 * 19) To (11.25 * 21)
          LblHR.Text = "SW"
        Case (11.25 * 21) To (11.25 * 23)
          LblHR.Text = "WSW"

        Case (11.25 * 23) To (11.25 * 25)
          LblHR.Text = "W"
        Case (11.25 * 25) To (11.25 * 27)
          LblHR.Text = "WNW"
        Case (11.25 * 27) To (11.25 * 29)
          LblHR.Text = "NW"
        Case (11.25 * 29) To (11.25 * 31)
          LblHR.Text = "NNW"

      End Select
    End If


  End Sub

  'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The Finally block makes sure the base form is disposed even if disposing the components
    ' container throws. The container itself is disposed only on an explicit dispose call, when
    ' disposing is True.
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
