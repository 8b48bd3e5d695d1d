Public Class OlcTests
    Inherits ProgramTest

    <Fact>
    Public Sub OpenLocationCodeGivesCoordinatesAndLocator()
        Start()
        Type(Main.txtOLC, "9f4mgc22")

        Assert.Equal("9F4MGC22", Main.txtOLC.Text)
        Assert.Equal("13" & DT & "4", Main.txtFGL.Text)
        Assert.Equal("52" & DT & "5", Main.txtFGB.Text)
        Assert.Equal("JO62QM80", Main.txtFL.Text)
        Assert.Equal("13°24'00""", Main.txtFGLgms.Text)
    End Sub

    <Fact>
    Public Sub LocatorFollowsPrecisionOfCode()
        Start()
        Type(Main.txtOLC, "9F4MGC22+")
        Assert.Equal("", Main.txtFL.Text)

        Type(Main.txtOLC, "2X")
        Assert.Equal("JO62QM80GA", Main.txtFL.Text)
        Type(Main.txtOLC, "2")
        Assert.Equal("JO62QM80GA80", Main.txtFL.Text)
    End Sub
End Class
