''' <summary>
''' Checks that the decimal-degree fields, the degree-minute-second fields, the locators and the
''' Open Location Code stay in step, and that malformed or out-of-range coordinates are refused.
''' Type runs each box's key filter before appending a key, while assigning Text acts like a paste
''' and checks the whole string at once. Because Type appends, a box is emptied before it is typed
''' into again. Backgrounds are compared with the program's own colour sample controls.
''' </summary>
Public Class CoordinateTests
    Inherits ProgramTest

    <Fact>
    Public Sub DecimalDegreesGiveLocatorsAndDistance()
        Start(ownLocator:="JO62QM")
        Type(Main.txtFGL, "13.5")
        Type(Main.txtFGB, "52.5")

        ' Longitude 13.5 and latitude 52.5 give all twelve locator characters, and the old locator
        ' follows from region 13, the Start default.
        Assert.Equal("JO62SM00AA00", Main.txtFL.Text)
        Assert.Equal("GM38e", Main.txtQTHLoc.Text)
        Assert.Equal("9F4MGG", Left(Main.txtOLC.Text, 6))
        Assert.Equal("13°30'00""", Main.txtFGLgms.Text)
        Assert.Equal("52°30'00""", Main.txtFGBgms.Text)
        ' From the centre of JO62QM to the centre of the 12-character locator.
        Assert.Equal(8.7816, Num(Main.txtDistanceKM.Text), 4)
    End Sub

    <Fact>
    Public Sub DegreesMinutesSecondsGiveDecimalsAndLocator()
        Start()
        Type(Main.txtFGLgms, "13°30'")
        Type(Main.txtFGBgms, "52°30'")

        ' 30 minutes become 0.5 degree in the culture's format, hence DT rather than a literal
        ' point.
        Assert.Equal("13" & DT & "5", Main.txtFGL.Text)
        Assert.Equal("52" & DT & "5", Main.txtFGB.Text)
        Assert.Equal("JO62SM00AA00", Main.txtFL.Text)
    End Sub

    <Fact>
    Public Sub SwapExchangesLongitudeAndLatitude()
        Start()
        Type(Main.txtFGL, "13.5")
        Type(Main.txtFGB, "52.5")
        ' The decimal swap moves the point to 52.5° E, 13.5° N, with its own locator; the
        ' minute-second swap then restores the first order.
        ClickOn(Main.LblSwapp)

        Assert.Equal("52" & DT & "5", Main.txtFGL.Text)
        Assert.Equal("13°30'00""", Main.txtFGBgms.Text)
        Assert.Equal("LK63GM", Left(Main.txtFL.Text, 6))

        ClickOn(Main.LblSwappgms)
        Assert.Equal("13" & DT & "5", Main.txtFGL.Text)
        Assert.Equal("JO62SM", Left(Main.txtFL.Text, 6))
    End Sub

    <Fact>
    Public Sub DegreeMinuteSecondTextReadsEachForm()
        Start(showErrors:=True)
        Type(Main.txtFGLgms, "30'")
        Assert.Equal("0" & DT & "5", Main.txtFGL.Text)

        Main.txtFGLgms.Text = ""
        Type(Main.txtFGLgms, "-13°30'45""")
        ' Seconds count as 1/3600 degree: 13 + 30/60 + 45/3600 = 13.5125, and the leading minus
        ' applies to the whole value.
        Assert.Equal("-13" & DT & "5125", Main.txtFGL.Text)

        Main.txtFGLgms.Text = ""
        Type(Main.txtFGLgms, "13°75'")
        Assert.Contains("Minutes value out of range", Main.LblError.Text)
        ' A refused entry leaves the decimal field empty rather than keeping an old value.
        Assert.Equal("", Main.txtFGL.Text)
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGLgms.BackColor)

        Main.txtFGLgms.Text = "0°75'0"""
        Assert.Contains("Minutes value out of range", Main.LblError.Text)
        Main.txtFGLgms.Text = "-179°30'0"""
        Assert.Equal("-179" & DT & "5", Main.txtFGL.Text)
        ' A missing piece, and text that does not end with a mark, are refused.
        Main.txtFGLgms.Text = "°30'"
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGLgms.BackColor)
        Main.txtFGLgms.Text = "500"
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGLgms.BackColor)
        Assert.Equal("", Main.txtFGL.Text)
    End Sub

    <Fact>
    Public Sub LatitudeInDegreesMinutesSecondsKeepsItsOwnRules()
        Start(showErrors:=True)
        Type(Main.txtFGL, "13.5")
        Main.txtFGBgms.Text = "120°30'10"""
        ' 120 degrees is refused as a latitude, and no locator is produced while the entry is bad.
        Assert.Contains("Degree value out of range", Main.LblError.Text)
        Assert.Equal("", Main.txtFL.Text)
        Main.txtFGBgms.Text = "45°75'0"""
        Assert.Contains("Minutes value out of range", Main.LblError.Text)
        Main.txtFGBgms.Text = "30'13°10"""
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGBgms.BackColor)
        Main.txtFGBgms.Text = "45°30"
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGBgms.BackColor)
        Assert.Equal("", Main.txtFGB.Text)
    End Sub

    <Fact>
    Public Sub DecimalDegreesCheckRangeAndForm()
        Start(showErrors:=True)
        ' Latitude is half-open, -90 <= Lat < 90.
        Type(Main.txtFGB, "90")
        Assert.Contains("out of range", Main.LblError.Text)
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGB.BackColor)

        ' A sign alone is no number yet.
        Main.txtFGB.Text = ""
        Type(Main.txtFGB, "-")
        Assert.Contains("no digit", Main.LblError.Text)
        Assert.Equal(Main.ColRed.BackColor, Main.txtFGB.BackColor)

        Main.txtFGB.Text = ""
        Type(Main.txtFGL, "-")
        Assert.Contains("no digit", Main.LblError.Text)
        ' The minus typed before stays, so the field reads -180, the lower longitude edge, and
        ' returns to the window colour.
        Type(Main.txtFGL, "180")
        Type(Main.txtFGB, ".5")
        Assert.Equal("0" & DT & "5", Main.txtFGB.Text)
        Assert.Equal(Main.ColWin.BackColor, Main.txtFGL.BackColor)
        Assert.Equal("AJ00AM", Left(Main.txtFL.Text, 6))
        ' -180 is the lower edge of region 25, which it belongs to.
        Assert.Equal(Main.cbRegion.Items(24), Main.cbRegion.Text)
    End Sub
End Class
