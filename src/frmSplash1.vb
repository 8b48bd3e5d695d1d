' Loads the saved settings at startup and hands over to the main form, or runs a first-run dialog
' when loading fails. A successful read of QTH-Locator.ini fills shared variables and controls on
' frmMain and FrmUser, then Timer4 hides the splash and shows frmMain. Any read or parse error
' jumps to a handler that shows call-sign entry and rules through Timer1. Accepting writes a new
' ini and moves on through Timer2, and declining exits through Timer3. The order of lines written
' in rbYes_CheckedChanged must match the order read in Load.
Imports System.IO
Imports System.Reflection

Public NotInheritable Class frmSplash1
    Public txtEigenLoc As String
    Private Sub frmSplash1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception in the reading jumps to error_Handler, including a missing file or a line
        ' that fails to parse. Values read before the failure stay assigned.
        On Error GoTo error_Handler
        bolSplash = True
        ' Takes the culture's decimal separator from the second character of a formatted 1.2. For
        ' example, "1.2" gives "." and "1,2" gives ",".
        sDT = Mid(CStr(1.2), 2, 1)
        frmMain.lblDT.Text = sDT
        Version.Text = String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        ' Achtung für die Release muss "QTH-Locator.ini" heißen, in der Entwicklung "Samples.txt"!
        '-------------------------------------------------------------------------------------------------'

        Using sr As New StreamReader("QTH-Locator.ini")
            Dim COLA_Eigenschaft As String
            Dim COLB_Eigenschaft As String
            Dim SEM_Eigenschaft As String

            'and the rest: read...
            sr.ReadLine()
            ' Expected layout: header, call sign, own locator, header, region, dLmin, dLmax,
            ' dBmax, dBmin, header, colour A, colour B, SEM flag, decimal separator, eight display flags.
            sUser = sr.ReadLine()
            txtCall.Text = sUser
            frmMain.lblLis.Text = sUser
            txtCall.Text = sUser
            sEL = sr.ReadLine
            frmMain.txtEL.Text = sEL
            sr.ReadLine()
            sReg = sr.ReadLine
            ' An empty region line defaults to 13, which selects index 12. A non-numeric line
            ' makes CInt throw and leads to the first-run path.
            If sReg = "" Then sReg = "13"
            frmMain.cbRegion.SelectedIndex = CInt(sReg) - 1
            dLmin = sr.ReadLine
            dLmax = sr.ReadLine
            dBmax = sr.ReadLine
            dBmin = sr.ReadLine

            ' bei Bedarf Eigenschaften initialisieren:
            sr.ReadLine()  ' z.B. [Lettering] vorher lesen

            'Item2 aus Eigenschaft1 abrufen: Schrift 1 laden
            COLA_Eigenschaft = sr.ReadLine
            Dim posA1 As Integer = InStr(COLA_Eigenschaft, "[")
            Dim posA2 As Integer = InStr(COLA_Eigenschaft, "]")
            ' Color.ToString writes a name such as "Color [Lime]". There the brackets sit at 7 and
            ' 12, so Mid(…, 8, 4) yields "Lime". A line without brackets gives a length of -1, and
            ' Mid throws.
            COLA_Eigenschaft = Mid(COLA_Eigenschaft, posA1 + 1, posA2 - posA1 - 1)
            ' Color.Empty is written as "Color [Empty]", so it is swapped for the default colour.
            If COLA_Eigenschaft = "Empty" Then COLA_Eigenschaft = "Lime"
            colA = Color.FromName(COLA_Eigenschaft)

            'Item2 aus Eigenschaft2 abrufen: Schrift 2 laden
            COLB_Eigenschaft = sr.ReadLine
            Dim posB1 As Integer = InStr(COLB_Eigenschaft, "[")
            Dim posB2 As Integer = InStr(COLB_Eigenschaft, "]")
            COLB_Eigenschaft = Mid(COLB_Eigenschaft, posB1 + 1, posB2 - posB1 - 1)
            If COLB_Eigenschaft = "Empty" Then COLB_Eigenschaft = "Red"
            colB = Color.FromName(COLB_Eigenschaft)

            SEM_Eigenschaft = sr.ReadLine


            'Item2 aus Eigenschaft3 abrufen: SEM laden
            If SEM_Eigenschaft = "True" Then
                bolSEM = True
                FrmUser.CbSEM.Checked = True
            Else
                bolSEM = False
                FrmUser.CbSEM.Checked = False
            End If

            ' Replaces the separator taken from the culture above; lblDT keeps the culture's one.
            sDT = sr.ReadLine

            ' The eight display flags in the order frmMain and FrmUser write them; FrmMain_Load
            ' applies them. A missing line fails CBool and leads to the first-run path.
            bolKM = CBool(sr.ReadLine)
            bolMI = CBool(sr.ReadLine)
            bolNM = CBool(sr.ReadLine)
            bolKM84 = CBool(sr.ReadLine)
            bolMI84 = CBool(sr.ReadLine)
            bolNM84 = CBool(sr.ReadLine)
            bolDir = CBool(sr.ReadLine)
            bolRDir = CBool(sr.ReadLine)

            sr.Close()
        End Using ' beendet und disposed automatisch
        Version.Text = "5.0" 'OHNE BUILD und REVISION
        Copyright.Text = My.Application.Info.Copyright

        ' Reached only when every line parsed, so the dialog controls stay hidden and Timer4 goes
        ' straight to frmMain.
        Timer4.Enabled = True
        Return
' The handler does not resume, so the splash stays open until the user accepts or declines.
error_Handler:
        ' Keine ini vorhanden dann diese Einstellungen:
        colA = Color.Lime
        colB = Color.Red
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Copyright.Text = My.Application.Info.Copyright
        Timer1.Enabled = True
        CbRegion_Fuellen()

        ' Setting Checked raises rbYes_CheckedChanged, which rewrites the ini at once when a call
        ' sign was read before the failure.
        If txtCall.Text <> "" Then rbYes.Checked = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblCall.Visible = True
        txtCall.Visible = True
        txtRules.Visible = True
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Each of these handlers reveals the accept and decline choices as soon as the user interacts
    ''' with the rules text.
    ''' </summary>
    Private Sub txtRules_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtRules.DragOver
        lblAccept.Visible = True
        lblNO.Visible = True
        rbYes.Visible = True
        rbNO.Visible = True
    End Sub

    Private Sub txtRules_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRules.MouseMove
        lblAccept.Visible = True
        lblNO.Visible = True
        rbYes.Visible = True
        rbNO.Visible = True
    End Sub

    Private Sub txtRules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRules.Click
        lblAccept.Visible = True
        lblNO.Visible = True
        rbYes.Visible = True
        rbNO.Visible = True
    End Sub

    Private Sub txtRules_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRules.GotFocus
        lblAccept.Visible = True
        lblNO.Visible = True
        rbYes.Visible = True
        rbNO.Visible = True
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, and each call rewrites the whole file.
    ''' </summary>
    Private Sub rbYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbYes.CheckedChanged
        ' Achtung für die Release muss "QTH-Locator.ini" heißen, in der Entwicklung "Samples.txt"!
        '------------------------------------------------------------------------------------------------
        On Error GoTo Fehlerbehandlung
        Using sw As New StreamWriter("QTH-Locator.ini")
            'INI wird überschrieben
            sw.WriteLine("[User]")
            sUser = txtCall.Text
            If sUser = "" Then txtCall.Text = BenutzerName()
            sUser = txtCall.Text
            sw.WriteLine(txtCall.Text)
            sw.WriteLine(frmMain.txtEL.Text)

            sw.WriteLine("[Region]")
            sw.WriteLine(sReg)
            sw.WriteLine(dLmin)
            sw.WriteLine(dLmax)
            sw.WriteLine(dBmax)
            sw.WriteLine(dBmin)
            sw.WriteLine("[Color]")
            ' Writes Color.ToString, such as "Color [Red]", which Load cuts back to the name
            ' between the brackets.
            sw.WriteLine(colA)
            sw.WriteLine(colB)
            ' Boolean values are written as "True" or "False", which match Load's string compare
            ' and its CBool calls.
            sw.WriteLine(bolSEM)
            sw.WriteLine(sDT)
            ' Must keep Load's read order, or the flags are restored into the wrong variables.
            For Each bolAnzeige As Boolean In {bolKM, bolMI, bolNM, bolKM84, bolMI84, bolNM84, bolDir, bolRDir}
                sw.WriteLine(bolAnzeige)
            Next
            sw.WriteLine("[End of file]")

            sw.Close()
        End Using ' beendet und disposed automatisch

        ' The bounds are zeroed only after being written, so the file keeps the values they held
        ' before the reset.
        dLmin = 0
        dLmax = 0
        dBmax = 0
        dBmin = 0
        'Ausblenden:
        lblCall.Visible = False
        txtCall.Visible = False
        txtRules.Visible = False
        lblAccept.Visible = False
        lblNO.Visible = False
        rbYes.Visible = False
        rbNO.Visible = False

        ' Timer2 shows frmMain on its next tick.
        Timer2.Enabled = True
        Exit Sub
' On a write failure the dialog controls stay visible, so the user can try again.
Fehlerbehandlung:
        MsgBox("Es ist ein Fehler aufgetreten." +
            vbCrLf + "Vermutlich haben Sie keinen Vollzugriff auf den Installationsordner." +
            vbCrLf + "Bei Windows 7, 8 oder 10 sollten Sie das Programmm nicht auf C: installieren.", vbCritical, "Fehler beim Schreibzugriff auf die INI-Datei")
        'Ende Splash1
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.Hide()
        frmMain.Show()
        ' Disabled first, so the handover runs once.
        Timer2.Enabled = False
        ' Reads back only the first two lines, the header and the call sign just saved.
        Using sr As New StreamReader("QTH-Locator.ini")
            'irgendwelche überflüssigen params überlesen!
            sr.ReadLine()
            sUser = sr.ReadLine
            txtCall.Text = sUser
            frmMain.lblLis.Text = sUser
            sr.Close()
        End Using ' beendet und disposed automatisch

        frmMain.lblLis.Text = sUser
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Declining hides the dialog and leaves the exit to Timer3.
    ''' </summary>
    Private Sub rbNO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNO.CheckedChanged
        'Ausblenden:
        lblCall.Visible = False
        txtCall.Visible = False
        txtRules.Visible = False
        lblAccept.Visible = False
        lblNO.Visible = False
        rbYes.Visible = False
        rbNO.Visible = False
        Timer3.Enabled = True
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Application.Exit()
        Timer2.Enabled = False
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        frmMain.lblLis.Text = sUser
        ' Replaces the locator that Load took from the file with the one held in FrmUser.
        frmMain.txtEL.Text = FrmUser.txtEL.Text
        Me.Hide()
        frmMain.Show()
        Timer4.Enabled = False
    End Sub
End Class
