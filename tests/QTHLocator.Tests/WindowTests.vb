Imports Program = QTH_Locator.My.MyProject

Public Class WindowTests
    Inherits ProgramTest

    <Fact>
    Public Sub HelpAndConversionsOpenTheirWindows()
        Start()
        Main.btHelp.PerformClick()
        ' Each window is a default instance that the base class resets after the test.
        Assert.True(Program.Forms.frmHelp.Visible)
        Assert.Contains("WW-Locator (new)", Program.Forms.frmHelp.txtHelp.Text)

        ClickOn(Main.LblConversions)
        Assert.True(Program.Forms.FrmTest.Visible)
    End Sub

    <Fact>
    Public Sub WebMapButtonsWithoutLocatorAskForOne()
        Start()
        Main.BtWWLoc.PerformClick()
        Assert.StartsWith("Oops, what should I show?", Main.LblError.Text)

        ' The label is cleared between the clicks, so the second message can only come from the
        ' path map button.
        Main.LblError.Text = ""
        Main.BtPathMap.PerformClick()
        Assert.StartsWith("Oops, what should I show?", Main.LblError.Text)
    End Sub
End Class
