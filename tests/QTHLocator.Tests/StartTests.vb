Imports System.IO

Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub FirstStartAsksForCallAndWritesIni()
        Splash.Show()
        WaitFor(Function() Splash.txtCall.Visible)
        Type(Splash.txtCall, "DK7XY")
        Splash.rbYes.Checked = True
        WaitFor(Function() Main.Visible)

        Assert.Equal("DK7XY", File.ReadAllLines("QTH-Locator.ini")(1))
        Assert.Equal("This program is licensed to ", Main.Label13.Text)
        Assert.Equal("DK7XY", Main.lblLis.Text)
    End Sub
End Class
