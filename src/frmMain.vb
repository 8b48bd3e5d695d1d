' Fills the main window from shared settings when it loads, and writes those settings back to the
' QTH-Locator.ini file in the working directory when it closes. On load it copies shared values
' (user, region, decimal separator) into controls, shows or hides each distance and direction
' readout from shared Boolean flags, and clears the shared input-state flags. Clear routines empty
' the input and result boxes and reset the same flags that other code reads. The ini file has no
' keys, only section headings and a fixed line order, so the order of writes defines the format.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The shared variables read here (sEL, sUser, sReg and the bol display flags) must already be
    ''' set when the form loads, because their values are copied straight into controls.
    ''' </summary>
    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        bolSplash = False

        CbRegion_Fuellen()

        ' Takes the second character of 1.5 as formatted by the current culture, which is the
        ' decimal separator: "1.5" gives "." and "1,5" gives ",".
        sDT = Mid(1.5.ToString, 2, 1)

        txtEL.Text = sEL

        lblLis.Text = sUser


        cbRegion.Text = RegionZuordnen(sReg)
        BuchstabenLB(sReg)

        ' Each readout's text box and its unit label are shown or hidden as a pair by one flag, so
        ' they never get out of step.
        If bolKM = True Then
            txtDistanceKM.Visible = True
            LblKM.Visible = True
        Else
            txtDistanceKM.Visible = False
            LblKM.Visible = False
        End If

        If bolMI = True Then
            txtDistanceMI.Visible = True
            LblMI.Visible = True
        Else
            txtDistanceMI.Visible = False
            LblMI.Visible = False
        End If

        If bolNM = True Then
            txtDistanceNM.Visible = True
            LblNM.Visible = True
        Else
            txtDistanceNM.Visible = False
            LblNM.Visible = False
        End If

        If bolKM84 = True Then
            txtDistanceKM84.Visible = True
            LblKM84.Visible = True
        Else
            txtDistanceKM84.Visible = False
            LblKM84.Visible = False
        End If

        If bolMI84 = True Then
            txtDistanceMI84.Visible = True
            LblMI84.Visible = True
        Else
            txtDistanceMI84.Visible = False
            LblMI84.Visible = False
        End If

        If bolNM84 = True Then
            txtDistanceNM84.Visible = True
            LblNM84.Visible = True
        Else
            txtDistanceNM84.Visible = False
            LblNM84.Visible = False
        End If

        ' Each pair of Ifs is complementary, so exactly one of them runs: the "Dis" heading is
        ' shown only when at least one of its three unit readouts is shown. For example, KM False,
        ' MI True and NM False makes it visible.
        If bolKM = False And bolMI = False And bolNM = False Then LblDis.Visible = False

        If bolKM = True Or bolMI = True Or bolNM = True Then LblDis.Visible = True

        If bolKM84 = False And bolMI84 = False And bolNM84 = False Then LblDis84.Visible = False

        If bolKM84 = True Or bolMI84 = True Or bolNM84 = True Then LblDis84.Visible = True


        If bolDir = True Then
            LblSPath.Visible = True
            txtDirection.Visible = True
            LblDI.Visible = True
        Else
            LblSPath.Visible = False
            txtDirection.Visible = False
            LblDI.Visible = False
        End If

        If bolRDir = True Then
            lblRPath.Visible = True
            TxtRDirection.Visible = True
            LblRDI.Visible = True
        Else
            lblRPath.Visible = False
            TxtRDirection.Visible = False
            LblRDI.Visible = False
        End If

        ' If any of the three location inputs is empty, no distance or direction can belong to
        ' them, so every result box is blanked.
        If txtFL.Text = "" Or txtQTHLoc.Text = "" Or txtEL.Text = "" Then
            txtDistanceKM.Text = ""
            txtDistanceMI.Text = ""
            txtDistanceNM.Text = ""
            txtDistanceKM84.Text = ""
            txtDistanceMI84.Text = ""
            txtDistanceNM84.Text = ""
            txtDirection.Text = ""
        End If

        ' These flags are cleared only after the controls have been filled, so the load starts
        ' with no input marked as entered.
        bolQTHLoc = False
        bolFLOC = False
        bolELOC = False
        bolReg = False
        bolBreiteGrad = False
        bolLaengeGrad = False
        bolBreiteGMS = False
        bolLaengeGMS = False
        bolCBREG = False
        bolMap = False
        bolSplash = False


        lblVer.Text = "V 5.0"

        ELPositionieren(txtEL.Text)


        frmMap.lblUserQTH.Visible = True

        ToolTipText()

    End Sub

    Private Sub FrmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' A relative path, so the file lands in the current working directory and any earlier copy
        ' there is overwritten.
        Using sw As System.IO.StreamWriter = New System.IO.StreamWriter("QTH-Locator.ini")


            sw.WriteLine("[User]")
            sw.WriteLine(sUser)
            sw.WriteLine(txtEL.Text)
            sw.WriteLine("[Region]")
            sw.WriteLine(sReg)
            ' The region bounds are written in the order Lmin, Lmax, Bmax, Bmin; Bmax comes before
            ' Bmin.
            sw.WriteLine(dLmin)
            sw.WriteLine(dLmax)
            sw.WriteLine(dBmax)
            sw.WriteLine(dBmin)
            sw.WriteLine("[Color]")
            ' Colours are written as their ToString text, such as "Color [Lime]".
            sw.WriteLine(colA)
            sw.WriteLine(colB)
            ' Each flag is written as the literal text "True" or "False", one per line, in the
            ' same order as the readouts are handled on load.
            If bolSEM = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            ' Stores the decimal separator worked out on load, so the file records the culture it
            ' was written under.
            sw.WriteLine(sDT)
            If bolKM = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If bolMI = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If bolNM = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If bolKM84 = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If bolMI84 = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If bolNM84 = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If bolDir = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If bolRDir = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            ' Marks the end of the fixed sequence of lines.
            sw.WriteLine("[End of file]")


            sw.Close()

        End Using

        ' The other forms are disposed through their default instances before this form disposes
        ' itself.
        frmMap.Dispose()

        frmSplash1.Dispose()

        FrmUser.Dispose()

        frmHelp.Dispose()

        Me.Dispose()

    End Sub
    Private Sub BtUser_Click(sender As Object, e As EventArgs) Handles btUser.Click

        FrmUser.Show()

    End Sub

    ''' <summary>
    ''' Returns the window to its empty state: all input and result boxes are cleared, the ten
    ''' input-state flags are reset, and each input box's colour is set back to ColWin's background.
    ''' </summary>
    Private Sub BtC_Click(sender As Object, e As EventArgs) Handles btC.Click

        txtFGB.Text = ""
        txtFGL.Text = ""

        txtFGBgms.Text = ""
        txtFGLgms.Text = ""

        txtQTHLoc.Text = ""
        txtFL.Text = ""
        txtOLC.Text = ""

        txtDistanceKM.Text = ""
        txtDistanceMI.Text = ""
        txtDistanceNM.Text = ""
        txtDistanceKM84.Text = ""
        txtDistanceMI84.Text = ""
        txtDistanceNM84.Text = ""
        txtDirection.Text = ""
        TxtRDirection.Text = ""
        LblError.Text = ""

        bolQTHLoc = False
        bolFLOC = False
        bolELOC = False
        bolReg = False
        bolCBREG = False
        bolOLC = False
        bolBreiteGrad = False
        bolLaengeGrad = False
        bolBreiteGMS = False
        bolLaengeGMS = False

        txtFGB.BackColor = ColWin.BackColor
        txtFGL.BackColor = ColWin.BackColor

        txtFGBgms.BackColor = ColWin.BackColor
        txtFGLgms.BackColor = ColWin.BackColor

        txtQTHLoc.BackColor = ColWin.BackColor
        txtFL.BackColor = ColWin.BackColor
        txtOLC.BackColor = ColWin.BackColor

        ' The second location marker on the map is hidden, and the map is redrawn so the cleared
        ' state appears at once.
        frmMap.lblOtherQTH.Visible = False

        frmMap.Refresh()

    End Sub
    ''' <summary>
    ''' Resets the same ten flags as the clear button, but leaves every control unchanged.
    ''' </summary>
    Private Sub BolC()


        bolQTHLoc = False
        bolFLOC = False
        bolELOC = False
        bolReg = False
        bolCBREG = False
        bolOLC = False
        bolBreiteGrad = False
        bolLaengeGrad = False
        bolBreiteGMS = False
        bolLaengeGMS = False

    End Sub
    Private Sub LblConversions_Click(sender As Object, e As EventArgs) Handles LblConversions.Click

        FrmTest.Show()

    End Sub
    ''' <summary>
    ''' Clears the computed results. The locator boxes are kept only while bolFLOC is True;
    ''' otherwise they are blanked as well. The reverse-direction box is not cleared here.
    ''' </summary>
    Private Sub CResults()

        If bolFLOC = False Then
            txtFL.Text = ""
            txtQTHLoc.Text = ""
            txtOLC.Text = ""
        End If

        txtDistanceKM.Text = ""
        txtDistanceMI.Text = ""
        txtDistanceNM.Text = ""
        txtDistanceKM84.Text = ""
        txtDistanceMI84.Text = ""
        txtDistanceNM84.Text = ""
        txtDirection.Text = ""

    End Sub
    Private Sub BtHelp_Click(sender As Object, e As EventArgs) Handles btHelp.Click

        frmHelp.Show()

    End Sub
End Class
