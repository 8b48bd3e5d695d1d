Imports System.IO
Imports QTH_Locator

Public Class SettingsTests
    Inherits ProgramTest

    <Fact>
    Public Sub HiddenUnitStaysHiddenAfterRestart()
        Start()
        Main.btUser.PerformClick()
        Settings.CbMI.Checked = False
        Settings.bSpeichern.PerformClick()
        Main.Close()
        ' A new process starts with the module's default, which shows the field.
        modMain.bolMI = True
        ' Launch reads the saved file again, so the miles field must stay hidden.
        Launch()

        Assert.False(Main.txtDistanceMI.Visible)
        Assert.True(Main.txtDistanceKM.Visible)
    End Sub

    <Fact>
    Public Sub SaveWritesIniAndAppliesSettings()
        Start()
        Type(Main.txtFGL, "12-")
        ' With error display off, a misplaced minus gives no message.
        Assert.Equal("", Main.LblError.Text)

        Main.btUser.PerformClick()
        Settings.CbKM84.Checked = False
        Settings.CbSEM.Checked = True
        Settings.bSpeichern.PerformClick()

        Dim ini As String() = File.ReadAllLines("QTH-Locator.ini")
        ' Index 12 of the file holds the error-display flag, and index 17 the fourth display flag,
        ' which hides the ellipsoid kilometre field but not its label.
        Assert.Equal("True", ini(12))
        Assert.Equal("False", ini(17))
        Assert.False(Main.txtDistanceKM84.Visible)
        Assert.True(Main.LblDis84.Visible)
        Main.txtFGL.Text = ""
        Type(Main.txtFGL, "12-")
        ' The same keys now give a message and a red field.
        Assert.Contains("not as the first character", Main.LblError.Text)
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGL.BackColor)
    End Sub
End Class
