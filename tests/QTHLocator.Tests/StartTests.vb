Imports System.IO

Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub FirstStartAsksForCallAndWritesIni()
        Splash.Show()
        ' The working folder is empty, so there is no settings file and the splash asks for a call
        ' sign.
        WaitFor(Function() Splash.txtCall.Visible)
        Type(Splash.txtCall, "DK7XY")
        Splash.rbYes.Checked = True
        WaitFor(Function() Main.Visible)

        Dim ini As String() = File.ReadAllLines("QTH-Locator.ini")
        Assert.Equal("DK7XY", ini(1))
        ' The whole layout that the next start reads, with the first-run colours.
        Assert.Equal({"[Color]", "Color [Lime]", "Color [Red]"}, ini.Skip(9).Take(3))
        ' Twenty-three lines: fourteen leading lines, eight flags and the end marker, the same
        ' layout Start writes.
        Assert.Equal(23, ini.Length)
        Assert.Equal("[End of file]", ini(22))
        Assert.Equal("This program is licensed to ", Main.Label13.Text)
        Assert.Equal("DK7XY", Main.lblLis.Text)
    End Sub

    <Fact>
    Public Sub DecliningRulesHidesChoiceAndEndsProgram()
        Splash.Show()
        WaitFor(Function() Splash.txtCall.Visible)
        Splash.rbNO.Checked = True

        ' Refusing the rules writes no settings file.
        Assert.False(Splash.txtRules.Visible)
        Assert.False(Splash.rbYes.Visible)
        Assert.True(Splash.Timer3.Enabled)
        Assert.False(File.Exists("QTH-Locator.ini"))
    End Sub

    <Fact>
    Public Sub ExistingIniRestoresMainWindow()
        Start(ownLocator:="JN58TD", region:="21", showErrors:=True, flags:="TTTTTTFT")

        Assert.Equal("DL1ABC", Main.lblLis.Text)
        Assert.Equal("JN58TD", Main.txtEL.Text)
        Assert.Equal(Main.cbRegion.Items(20), Main.cbRegion.Text)
        ' With flags TTTTTTFT only the seventh flag is off, and it hides the direction field; the
        ' reverse direction stays visible.
        Assert.False(Main.txtDirection.Visible)
        Assert.True(Main.TxtRDirection.Visible)
        Main.btUser.PerformClick()
        ' showErrors True comes back as the ticked box in the settings window, and the two colour
        ' names come back as the station colours.
        Assert.True(Settings.CbSEM.Checked)
        Assert.Equal(Color.Blue.ToArgb(), Settings.lblColUserQTH.BackColor.ToArgb())
        Assert.Equal(Color.Yellow.ToArgb(), Settings.lblColOtherQTH.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub ClosingMainWindowWritesIniInSplashOrder()
        Start(ownLocator:="JN58TD", region:="21", flags:="TTFTTTTT")
        Main.Close()

        Dim ini As String() = File.ReadAllLines("QTH-Locator.ini")
        Assert.Equal({"[User]", "DL1ABC", "JN58TD", "[Region]", "21"}, ini.Take(5))
        ' Closing writes the values back in the order Start laid them out, so the flags TTFTTTTT
        ' come back as True/False lines.
        Assert.Equal({"[Color]", "Color [Blue]", "Color [Yellow]", "False", DT}, ini.Skip(9).Take(5))
        Assert.Equal({"True", "True", "False", "True", "True", "True", "True", "True", "[End of file]"}, ini.Skip(14))
    End Sub
End Class
