' Edits the program's user settings on a form that reads them from shared variables on load and
' writes them back on save. Load copies the user name, locator, date text, two marker colours and
' nine display flags into the controls. The save button copies them back, writes every setting to
' QTH-Locator.ini, including region values this form does not edit, and shows or hides the
' matching controls on frmMain. The locator box filters each keystroke by position against a fixed
' letter and digit pattern. The colour labels open a colour dialog and apply the choice to this
' form and frmMap at once.
Imports System.IO
Public Class FrmUser

    ''' <summary>
    ''' Accepts a key only if it fits the locator pattern at the next position, judged by the
    ''' current text length: characters 1–2 are letters A–R, 3–4 digits, 5–6 letters A–X, 7–8
    ''' digits, 9–10 letters A–X, 11–12 digits, and nothing after 12. Backspace (8) passes at every
    ''' length. For example, with "JO" typed, "6" (54) is kept, while "a" becomes "A" (65), exceeds
    ''' 57 and is dropped.
    ''' </summary>
    Private Sub TxtEL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEL.KeyPress
        ' Any runtime error jumps to L0 and ends the handler, leaving the key as typed.
        On Error GoTo L0
        Dim st1, st2 As String
        Dim m As Integer

        st1 = e.KeyChar
        m = Asc(st1)

        ' First gate: backspace, digits, and the letters A–X in either case. Anything else, such
        ' as Y, Z or punctuation, is swallowed by setting KeyChar to Chr(0).
        If Asc(st1) = 8 Or (Asc(st1) > 47 And Asc(st1) < 58) Or (Asc(st1) > 64 And Asc(st1) < 89) Or (Asc(st1) > 96 And Asc(st1) < 121) Then
            st2 = UCase$(st1)
        Else
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        ' Letters are already upper-cased, so each length check compares only uppercase codes. The
        ' "<> 8" term keeps backspace from failing the lower bound.
        If txtEL.Text = "" And (Asc(st2) > 82 Or (Asc(st2) <> 8 And Asc(st2) < 65)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 1 And (Asc(st2) > 82 Or (Asc(st2) <> 8 And Asc(st2) < 65)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 2 And (Asc(st2) > 57 Or (Asc(st2) <> 8 And Asc(st2) < 48)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 3 And (Asc(st2) > 57 Or (Asc(st2) <> 8 And Asc(st2) < 48)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 4 And (Asc(st2) > 88 Or (Asc(st2) <> 8 And Asc(st2) < 65)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 5 And (Asc(st2) > 88 Or (Asc(st2) <> 8 And Asc(st2) < 65)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 6 And (Asc(st2) > 57 Or (Asc(st2) <> 8 And Asc(st2) < 48)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 7 And (Asc(st2) > 57 Or (Asc(st2) <> 8 And Asc(st2) < 48)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 8 And (Asc(st2) > 88 Or (Asc(st2) <> 8 And Asc(st2) < 65)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 9 And (Asc(st2) > 88 Or (Asc(st2) <> 8 And Asc(st2) < 65)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 10 And (Asc(st2) > 57 Or (Asc(st2) <> 8 And Asc(st2) < 48)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        If Len(txtEL.Text) = 11 And (Asc(st2) > 57 Or (Asc(st2) <> 8 And Asc(st2) < 48)) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If
        ' At 12 characters only backspace is accepted, which caps the locator length.
        If Len(txtEL.Text) = 12 And Asc(st2) <> 8 Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        ' The uppercase form replaces the typed key, so lowercase input appears in uppercase.
        e.KeyChar = st2
L0:
    End Sub

    ''' <summary>
    ''' Fills the controls from the shared settings, so the form shows the last loaded or saved
    ''' values each time it opens.
    ''' </summary>
    Private Sub FrmUser_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtEL.Text = sEL
        txtUser.Text = sUser
        lblDT.Text = sDT
        ' An unset colour defaults to red and is stored back into colA, so a later save writes
        ' red.
        If IsNothing(colA) Then
            colA = Color.Red
            lblColUserQTH.BackColor = colA
        Else
            lblColUserQTH.BackColor = colA
        End If
        If IsNothing(colB) Then
            colB = Color.Red
            lblColOtherQTH.BackColor = colB
        Else
            lblColOtherQTH.BackColor = colB
        End If
        ' Each of the nine flags maps to one checkbox; the save handler reverses this mapping.
        If bolSEM = True Then
            CbSEM.Checked = True
        Else
            CbSEM.Checked = False
        End If
        If bolKM = True Then
            CbKM.Checked = True
        Else
            CbKM.Checked = False
        End If
        If bolMI = True Then
            CbMI.Checked = True
        Else
            CbMI.Checked = False
        End If
        If bolNM = True Then
            CbNM.Checked = True
        Else
            CbNM.Checked = False
        End If

        If bolKM84 = True Then
            CbKM84.Checked = True
        Else
            CbKM84.Checked = False
        End If
        If bolMI84 = True Then
            CbMI84.Checked = True
        Else
            CbMI84.Checked = False
        End If
        If bolNM84 = True Then
            CbNM84.Checked = True
        Else
            CbNM84.Checked = False
        End If

        If bolDir = True Then
            CbDI.Checked = True
        Else
            CbDI.Checked = False
        End If
        If bolRDir = True Then
            CbRDI.Checked = True
        Else
            CbRDI.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the settings file and applies the changes to frmMain in the same pass.
    ''' </summary>
    Private Sub BSpeichern_Click(sender As Object, e As EventArgs) Handles bSpeichern.Click

        ' The relative file name resolves against the current working directory, and this
        ' StreamWriter constructor overwrites any existing file.
        Using writer As StreamWriter = New StreamWriter("QTH-Locator.ini")
            writer.WriteLine("[User]")
            sUser = txtUser.Text
            sEL = txtEL.Text
            ' An empty name is replaced by BenutzerName() in the text box, which is what gets written
            ' to the file, and in sUser.
            If sUser = "" Then
                txtUser.Text = BenutzerName()
                sUser = txtUser.Text
            End If
            ' frmMain shows the new name and locator at once, before any setting is written.
            frmMain.lblLis.Text = sUser
            frmMain.txtEL.Text = txtEL.Text
            frmMain.Refresh()

            ' The file is positional: bracketed section lines, each followed by one value per line
            ' in this fixed order, so inserting or moving a line shifts every value after it. The
            ' region values come unchanged from the shared variables, since this form has no
            ' controls for them.
            writer.WriteLine(txtUser.Text)
            writer.WriteLine(txtEL.Text)
            writer.WriteLine("[Region]")
            writer.WriteLine(sReg)
            writer.WriteLine(dLmin)
            writer.WriteLine(dLmax)
            writer.WriteLine(dBmax)
            writer.WriteLine(dBmin)
            writer.WriteLine("[Color]")
            writer.WriteLine(colA)
            writer.WriteLine(colB)
            ' The SEM flag only updates the shared variable; unlike the distance and direction
            ' flags, it toggles no control on frmMain.
            If CbSEM.Checked = True Then
                writer.WriteLine("True")
                bolSEM = True
            Else
                writer.WriteLine("False")
                bolSEM = False
            End If
            writer.WriteLine(lblDT.Text)

            ' Each distance flag writes True or False and also shows or hides both the value box
            ' and its label on frmMain.
            If CbKM.Checked = True Then
                writer.WriteLine("True")
                bolKM = True
                frmMain.txtDistanceKM.Visible = True
                frmMain.LblKM.Visible = True
            Else
                writer.WriteLine("False")
                bolKM = False
                frmMain.txtDistanceKM.Visible = False
                frmMain.LblKM.Visible = False
            End If
            If CbMI.Checked = True Then
                writer.WriteLine("True")
                bolMI = True
                frmMain.txtDistanceMI.Visible = True
                frmMain.LblMI.Visible = True
            Else
                writer.WriteLine("False")
                bolMI = False
                frmMain.txtDistanceMI.Visible = False
                frmMain.LblMI.Visible = False
            End If
            If CbNM.Checked = True Then
                writer.WriteLine("True")
                bolNM = True
                frmMain.txtDistanceNM.Visible = True
                frmMain.LblNM.Visible = True
            Else
                writer.WriteLine("False")
                bolNM = False
                frmMain.txtDistanceNM.Visible = False
                frmMain.LblNM.Visible = False
            End If

            If CbKM84.Checked = True Then
                writer.WriteLine("True")
                bolKM84 = True
                frmMain.txtDistanceKM84.Visible = True
                frmMain.LblKM84.Visible = True
            Else
                writer.WriteLine("False")
                bolKM84 = False
                frmMain.txtDistanceKM84.Visible = False
                frmMain.LblKM84.Visible = False
            End If
            If CbMI84.Checked = True Then
                writer.WriteLine("True")
                bolMI84 = True
                frmMain.txtDistanceMI84.Visible = True
                frmMain.LblMI84.Visible = True
            Else
                writer.WriteLine("False")
                bolMI84 = False
                frmMain.txtDistanceMI84.Visible = False
                frmMain.LblMI84.Visible = False
            End If
            If CbNM84.Checked = True Then
                writer.WriteLine("True")
                bolNM84 = True
                frmMain.txtDistanceNM84.Visible = True
                frmMain.LblNM84.Visible = True
            Else
                writer.WriteLine("False")
                bolNM84 = False
                frmMain.txtDistanceNM84.Visible = False
                frmMain.LblNM84.Visible = False
            End If

            ' The direction flags also toggle a path label, so each one controls three controls on
            ' frmMain.
            If CbDI.Checked = True Then
                writer.WriteLine("True")
                bolDir = True
                frmMain.LblSPath.Visible = True
                frmMain.txtDirection.Visible = True
                frmMain.LblDI.Visible = True
            Else
                writer.WriteLine("False")
                bolDir = False
                frmMain.LblSPath.Visible = False
                frmMain.txtDirection.Visible = False
                frmMain.LblDI.Visible = False
            End If

            If CbRDI.Checked = True Then
                writer.WriteLine("True")
                bolRDir = True
                frmMain.lblRPath.Visible = True
                frmMain.TxtRDirection.Visible = True
                frmMain.LblRDI.Visible = True
            Else
                writer.WriteLine("False")
                bolRDir = False
                frmMain.lblRPath.Visible = False
                frmMain.TxtRDirection.Visible = False
                frmMain.LblRDI.Visible = False
            End If
            writer.WriteLine("[End of file]")
            ' sDT and frmMain's date label take the value that was just written to the file.
            sDT = lblDT.Text
            frmMain.lblDT.Text = sDT

            writer.Close()
        End Using
        ' A group heading is hidden only when all three units in its group are off. For example,
        ' with KM and MI off but NM on, LblDis stays visible.
        If bolKM = False And bolMI = False And bolNM = False Then
            frmMain.LblDis.Visible = False
        Else
            frmMain.LblDis.Visible = True
        End If
        If bolKM84 = False And bolMI84 = False And bolNM84 = False Then
            frmMain.LblDis84.Visible = False
        Else
            frmMain.LblDis84.Visible = True
        End If
        ' If either locator field is empty, all eight result boxes are blanked. Otherwise they
        ' keep their current text.
        If frmMain.txtQTHLoc.Text = "" Or frmMain.txtFL.Text = "" Then
            frmMain.txtDistanceKM.Text = ""
            frmMain.txtDistanceMI.Text = ""
            frmMain.txtDistanceNM.Text = ""
            frmMain.txtDistanceKM84.Text = ""
            frmMain.txtDistanceMI84.Text = ""
            frmMain.txtDistanceNM84.Text = ""
            frmMain.txtDirection.Text = ""
            frmMain.TxtRDirection.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The dialog starts from the marker colour currently on frmMap. colA is then read from the
    ''' dialog even after Cancel; the dialog still holds the preloaded colour, so Cancel just
    ''' reapplies the map's colour.
    ''' </summary>
    Private Sub LblColUserQTH_Click(sender As Object, e As EventArgs) Handles lblColUserQTH.Click
        ColorDialog1.Color = frmMap.lblUserQTH.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            colA = ColorDialog1.Color
        End If
        ' The new colour shows on both labels immediately but reaches QTH-Locator.ini only on the
        ' next save.
        colA = ColorDialog1.Color
        lblColUserQTH.BackColor = colA
        frmMap.lblUserQTH.BackColor = colA
    End Sub

    ''' <summary>
    ''' Same flow as the user marker, for colB and frmMap.lblOtherQTH.
    ''' </summary>
    Private Sub LblColOtherQTH_Click(sender As Object, e As EventArgs) Handles lblColOtherQTH.Click
        ColorDialog1.Color = frmMap.lblOtherQTH.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            colB = ColorDialog1.Color
        End If
        colB = ColorDialog1.Color
        lblColOtherQTH.BackColor = colB
        frmMap.lblOtherQTH.BackColor = colB
    End Sub
End Class
