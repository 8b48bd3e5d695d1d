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
        Assert.True(Map.rb53.Checked)
    End Sub
End Class
