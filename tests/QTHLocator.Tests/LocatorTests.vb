''' <summary>
''' Checks the two locator fields: a complete other locator fills coordinates, distances, bearings,
''' the other codes and the region, and an incomplete one clears them. The own locator is the start
''' of every distance and bearing. The tests also cover the key filter, the twelve-character boxes
''' and the swap and clear buttons.
''' </summary>
Public Class LocatorTests
    Inherits ProgramTest

    <Fact>
    Public Sub OtherLocatorFillsAllResults()
        Start(ownLocator:="JO62QM")
        Type(Main.txtFL, "FN31PR")

        ' Centre of FN31PR: 72° 42' 30" W, 41° 43' 45" N; sphere of radius 6378.137 km.
        Assert.Equal(-72.708333, Num(Main.txtFGL.Text), 6)
        Assert.Equal(41.729167, Num(Main.txtFGB.Text), 6)
        Assert.Equal("-72°42'30""", Main.txtFGLgms.Text)
        Assert.Equal("41°43'45""", Main.txtFGBgms.Text)
        ' Miles and nautical miles are the kilometres divided by 1.609344 and 1.852: 6233.612 /
        ' 1.609344 = 3873.387.
        Assert.Equal(6233.612, Num(Main.txtDistanceKM.Text), 3)
        Assert.Equal(3873.387, Num(Main.txtDistanceMI.Text), 3)
        Assert.Equal(3365.881, Num(Main.txtDistanceNM.Text), 3)
        ' The ellipsoid distance is checked only within a range, and its mile fields against its
        ' own kilometres.
        Assert.InRange(Num(Main.txtDistanceKM84.Text), 6243.5, 6244.5)
        Assert.Equal(Num(Main.txtDistanceKM84.Text) / 1.609344, Num(Main.txtDistanceMI84.Text), 3)
        Assert.Equal(Num(Main.txtDistanceKM84.Text) / 1.852, Num(Main.txtDistanceNM84.Text), 3)
        Assert.Equal(296.09, Num(Main.txtDirection.Text))
        Assert.Equal(47.08, Num(Main.TxtRDirection.Text))
        ' 296.09° is nearest WNW (292.5°) on a sixteen-point compass.
        Assert.Equal("WNW", Main.LblHR.Text)
        Assert.Equal("87H9P7", Main.txtOLC.Text)
        Assert.Equal(Main.cbRegion.Items(10), Main.cbRegion.Text)
        Assert.Equal(5, Len(Main.txtQTHLoc.Text))

        ' A seventh character makes the locator incomplete, and every derived field is emptied.
        Type(Main.txtFL, "1")
        Assert.Equal("", Main.txtFGL.Text)
        Assert.Equal("", Main.txtQTHLoc.Text)
        Assert.Equal("", Main.txtDistanceKM.Text)
        Assert.Equal("", Main.txtDirection.Text)
    End Sub

    <Fact>
    Public Sub OwnLocatorMovesDistanceAndDirection()
        Start(ownLocator:="")
        ' Typed while the other station is empty, the own locator leaves the other inputs free.
        Type(Main.txtEL, "RJ50")
        Type(Main.txtOLC, "9F4MGC22")
        Assert.Equal("13" & DT & "4", Main.txtFGL.Text)

        Main.txtFL.Text = ""
        Type(Main.txtFL, "AJ40")
        ' 171° E to 171° W, both at 0.5° N: east across the 180th meridian and back west.
        Assert.Equal(89.92, Num(Main.txtDirection.Text))
        Assert.Equal(270.08, Num(Main.TxtRDirection.Text))
        Assert.Equal("E", Main.LblHR.Text)

        Main.txtFL.Text = ""
        Type(Main.txtFL, "FN31PR")
        ' Type appends, so the own locator is emptied before the new one is typed.
        Main.txtEL.Text = ""
        Type(Main.txtEL, "IO91")

        ' From the centre of IO91, 1° W 51.5° N.
        Assert.Equal(5363.967, Num(Main.txtDistanceKM.Text), 3)
        Assert.Equal(288.06, Num(Main.txtDirection.Text))
    End Sub

    <Fact>
    Public Sub EqualLocatorsGiveZeroDistanceAndFilledCoordinates()
        Start(ownLocator:="JO62QM")
        Type(Main.txtFL, "JO62QM")

        Assert.Equal("0", Main.txtDistanceKM.Text)
        ' With zero distance there is no bearing, so both directions show n.def. and the compass
        ' label is blank.
        Assert.Equal("n.def.", Main.txtDirection.Text)
        Assert.Equal("n.def.", Main.TxtRDirection.Text)
        Assert.Equal("", Main.LblHR.Text)
        ' Centre of JO62QM: J and 6 give 0° + 12°, Q adds 16 * 5' = 1.3333°, and half a 5' cell
        ' adds 0.0417°, giving 13.375°; latitude is 50° + 2° + 12 * 2.5' + 1.25' = 52.520833°.
        Assert.Equal(13.375, Num(Main.txtFGL.Text))
        Assert.Equal(52.520833, Num(Main.txtFGB.Text), 6)
        Assert.Equal("13°22'30""", Main.txtFGLgms.Text)
        Assert.NotEqual("", Main.txtQTHLoc.Text)
        Assert.NotEqual("", Main.txtOLC.Text)
    End Sub

    <Fact>
    Public Sub KeyFilterTakesOnlyTheLetterOrDigitOfEachPosition()
        Start()
        ' S is past R, Z and A are no digit, Y is past X, and the seventh character must be a digit.
        Type(Main.txtFL, "SjZoA62YqmA")

        ' Rejected keys are turned into Chr(0) and dropped, and lowercase letters come out as
        ' capitals.
        Assert.Equal("JO62QM", Main.txtFL.Text)
    End Sub

    <Fact>
    Public Sub TwelveCharactersOnlyWithBoxTicked()
        Start()
        Main.CbEL12.Checked = False
        ' The two twelve-character boxes are linked: clearing the own box clears the other one,
        ' and ticking the other box ticks the own.
        Assert.False(Main.CbFL12.Checked)
        Type(Main.txtFL, "JO62QM80AB12")
        Assert.Equal("JO62QM80AB", Main.txtFL.Text)

        Main.CbFL12.Checked = True
        Assert.True(Main.CbEL12.Checked)
        Type(Main.txtFL, "12")
        Assert.Equal("JO62QM80AB12", Main.txtFL.Text)
        ' JO62QM80 gives 13.4°, A adds nothing, digit 1 adds 1/28800°, and the centre of that last
        ' cell adds 1/57600°, giving 13.400052°.
        Assert.Equal(13.400052, Num(Main.txtFGL.Text), 6)
    End Sub

    <Fact>
    Public Sub SwapExchangesOwnAndOtherLocator()
        Start(ownLocator:="JO62QM")
        Type(Main.txtFL, "FN31PR")
        ClickOn(Main.Controls.Find("lblSwapLoc", True)(0))

        Assert.Equal("FN31PR", Main.txtEL.Text)
        Assert.Equal("JO62QM", Main.txtFL.Text)
        Assert.Equal(13.375, Num(Main.txtFGL.Text))
        ' After the swap the old reverse bearing becomes the direction, and the distance stays the
        ' same.
        Assert.Equal(47.08, Num(Main.txtDirection.Text))
        Assert.Equal(6233.612, Num(Main.txtDistanceKM.Text), 3)
    End Sub

    <Fact>
    Public Sub ClearEmptiesInputsAndResults()
        Start()
        Type(Main.txtFL, "FN31PR")
        Main.btC.PerformClick()

        For Each box As TextBox In {Main.txtFL, Main.txtQTHLoc, Main.txtFGL, Main.txtFGB, Main.txtFGLgms,
                                    Main.txtFGBgms, Main.txtDistanceKM, Main.txtDistanceKM84, Main.txtDirection, Main.TxtRDirection}
            Assert.Equal("", box.Text)
        Next
        Assert.False(Map.lblOtherQTH.Visible)
    End Sub
End Class
