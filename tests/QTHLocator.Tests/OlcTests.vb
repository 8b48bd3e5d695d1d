''' <summary>
''' Checks that an Open Location Code fills the coordinates and a locator whose length follows the
''' code's length, and that a pasted code is checked as a whole.
''' </summary>
Public Class OlcTests
    Inherits ProgramTest

    <Fact>
    Public Sub OpenLocationCodeGivesCoordinatesAndLocator()
        Start()
        Type(Main.txtOLC, "9f4mgc22")

        ' Lowercase input is shown in capitals.
        Assert.Equal("9F4MGC22", Main.txtOLC.Text)
        Assert.Equal("13" & DT & "4", Main.txtFGL.Text)
        Assert.Equal("52" & DT & "5", Main.txtFGB.Text)
        Assert.Equal("JO62QM80", Main.txtFL.Text)
        Assert.Equal("13°24'00""", Main.txtFGLgms.Text)
    End Sub

    <Fact>
    Public Sub LocatorFollowsPrecisionOfCode()
        Start(showErrors:=True)
        Type(Main.txtOLC, "9F4MGC22+")
        Assert.Equal("", Main.txtFL.Text)

        Type(Main.txtOLC, "2X")
        ' Two characters after the plus sign give ten locator characters, and a third gives
        ' twelve.
        Assert.Equal("JO62QM80GA", Main.txtFL.Text)
        Type(Main.txtOLC, "2")
        Assert.Equal("JO62QM80GA80", Main.txtFL.Text)

        ' A pasted code is checked whole: past twelve characters, and in its first eight.
        Main.txtOLC.Text = "9F4MGC22+2X22"
        Assert.Contains("Only the first 12 digits", Main.LblError.Text)
        Main.txtOLC.Text = "AAAAAAAA+"
        Assert.Equal(Main.ColRed.BackColor, Main.txtOLC.BackColor)
        Assert.Equal("", Main.txtFGL.Text)
    End Sub
End Class
