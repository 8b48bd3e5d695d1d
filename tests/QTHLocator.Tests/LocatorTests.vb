Public Class LocatorTests
    Inherits ProgramTest

    <Fact>
    Public Sub EqualLocatorsGiveZeroDistanceAndFilledCoordinates()
        Start(ownLocator:="JO62QM")
        Type(Main.txtFL, "JO62QM")

        Assert.Equal("0", Main.txtDistanceKM.Text)
        Assert.Equal("n.def.", Main.txtDirection.Text)
        Assert.Equal("n.def.", Main.TxtRDirection.Text)
        Assert.Equal("13" & DT & "375", Main.txtFGL.Text)
        Assert.NotEqual("", Main.txtFGB.Text)
        Assert.NotEqual("", Main.txtFGLgms.Text)
        Assert.NotEqual("", Main.txtQTHLoc.Text)
        Assert.NotEqual("", Main.txtOLC.Text)
    End Sub
End Class
