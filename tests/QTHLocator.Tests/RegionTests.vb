''' <summary>
''' Checks the regional locator system. The chosen region sets the allowed letters and how an old
''' locator becomes coordinates, it follows the position typed in the main window, and it stays in
''' step with the region buttons on the map window.
''' </summary>
Public Class RegionTests
    Inherits ProgramTest

    <Fact>
    Public Sub MapChecksRegionOfLocatorAndOfChosenButton()
        Start()
        Type(Main.txtFL, "KI00")
        Main.btRegion.PerformClick()
        Assert.True(Map.rb29.Checked)

        Map.rb53.Checked = True
        Map.Close()
        Main.btRegion.PerformClick()
        ' A button chosen on the map is kept after the map is closed and opened again.
        Assert.True(Map.rb53.Checked)
    End Sub

    <Fact>
    Public Sub OldLocatorInChosenRegionGivesCoordinates()
        Start(region:="13")
        Type(Main.txtQTHLoc, "CD34")

        ' Fourth character 4 is the fourth 0.2° band: 4° + 3 * 0.2° + 0.1° = 4.7°.
        Assert.Equal("4" & DT & "7", Main.txtFGL.Text)
        Assert.Equal("43" & DT & "5625", Main.txtFGB.Text)
        Assert.Equal("JN23IN", Main.txtFL.Text)
        Assert.NotEqual("", Main.txtDistanceKM.Text)

        ' Digit 0 is the tenth 0.2° band: 4° + 9 * 0.2° + 0.1°.
        Main.txtQTHLoc.Text = ""
        Type(Main.txtQTHLoc, "CD30")
        Assert.Equal("5" & DT & "9", Main.txtFGL.Text)
        ' A pasted letter in the fourth place is refused.
        Main.txtQTHLoc.Text = "CD3X"
        Assert.Equal(Main.ColRed.BackColor, Main.txtQTHLoc.BackColor)
    End Sub

    <Fact>
    Public Sub WestEdgeRegionCountsFirstLetterFromO()
        Start(region:="9")
        ' A is not among the region's first letters, and i is no fifth letter.
        Type(Main.txtQTHLoc, "APA01ih")

        Assert.Equal("PA01h", Main.txtQTHLoc.Text)
        ' Cell P A, bands 0 and 1, north-west third h: 178° W + 1/30°, 40° + 7/8° + 5/48°.
        Assert.Equal(-177.966667, Num(Main.txtFGL.Text), 6)
        Assert.Equal(40.979167, Num(Main.txtFGB.Text), 6)
    End Sub

    <Fact>
    Public Sub RegionFollowsPositionWithLowerEdgeInside()
        Start()
        Type(Main.txtFGL, "156")
        Type(Main.txtFGB, "66")
        ' At 156° E, 66° N the eighth list entry is chosen, with a twelve-letter first alphabet.
        Assert.Equal(Main.cbRegion.Items(7), Main.cbRegion.Text)
        Assert.Equal("ABCDEFGHIJKL", Main.lbl1Digit.Text)
        Assert.Equal("ABCDEFGHIJKLMNOPQRSTUVWX", Main.lbl2Digit.Text)
        Assert.Equal("AA", Left(Main.txtQTHLoc.Text, 2))

        Type(Main.txtFGB, ChrW(8))
        ' Backspace leaves latitude 6, and the region moves to the 32nd entry, whose second
        ' alphabet has all 26 letters.
        Assert.Equal(Main.cbRegion.Items(31), Main.cbRegion.Text)
        Assert.Equal("ABCDEFGHIJKLMNOPQRSTUVWXYZ", Main.lbl2Digit.Text)
    End Sub

    <Fact>
    Public Sub RegionListSetsLettersAndMapButton()
        Start()
        Main.cbRegion.SelectedIndex = 0

        ' Choosing the first list entry also ticks the first map button.
        Assert.Equal("OPQRSTUVWXYZ", Main.lbl1Digit.Text)
        Assert.Equal("ABCDEFGHIJKLMNOPQRSTUVWX", Main.lbl2Digit.Text)
        Assert.True(Map.rb1.Checked)
    End Sub

    <Fact>
    Public Sub MapShowsStationsAndItsButtonsChangeRegion()
        Start(ownLocator:="JO62QM", region:="13")
        Type(Main.txtQTHLoc, "CD34")
        Main.btRegion.PerformClick()

        Assert.True(Map.rb13.Checked)
        ' Whole degrees on the 972 x 489 map: 13° E 53° N and 5° E 44° N, less 5 pixels.
        Assert.Equal(New Point(516, 96), Map.lblUserQTH.Location)
        Assert.Equal(New Point(494, 120), Map.lblOtherQTH.Location)
        Assert.True(Map.lblOtherQTH.Visible)

        Map.rb1.Checked = True
        ' A map button changes the list and clears the old locator, the locator and the other
        ' station's mark.
        Assert.Equal(Main.cbRegion.Items(0), Main.cbRegion.Text)
        Assert.Equal("", Main.txtQTHLoc.Text)
        Assert.Equal("", Main.txtFL.Text)
        Assert.False(Map.lblOtherQTH.Visible)
    End Sub
End Class
