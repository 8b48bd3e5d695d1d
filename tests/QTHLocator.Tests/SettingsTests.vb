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
        Launch()

        Assert.False(Main.txtDistanceMI.Visible)
        Assert.True(Main.txtDistanceKM.Visible)
    End Sub
End Class
