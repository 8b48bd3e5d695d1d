<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.TabIndex = 0
        Me.txtHelp.Text = "Your WW-Locator: your own station's WW-Locator (Maidenhead), 2 to 12 characters. Distances and directions are measured from here." & vbCrLf & vbCrLf &
            "WW-Locator (new): the other station's WW-Locator. Its coordinates, old QTH-Locator, OLC, distances and directions are filled as you type. The button beside it swaps it with your WW-Locator." & vbCrLf & vbCrLf &
            "QTH-Locator (old): the old regional locator, up to 5 characters, read in the chosen region. 1. Digit and 2. Digit list the letters allowed there." & vbCrLf & vbCrLf &
            "Region: one of the 56 regions of the old locator. It follows the other station's position, or choose it in the list or on the map." & vbCrLf & vbCrLf &
            "OpenLocationCode: the Open Location Code of the other station, 8 characters, ""+"", then up to 3 more." & vbCrLf & vbCrLf &
            "Longitude and Latitude: the other station in decimal degrees (first row) or in degrees, minutes and seconds (second row). The arrows swap longitude and latitude." & vbCrLf & vbCrLf &
            "Distance to Locator: on a sphere and on the WGS84 ellipsoid, in km, mi and NM." & vbCrLf & vbCrLf &
            "Direction (short path) and reverse direction: the bearing from your station to the other one and back, in degrees, with the compass point beside it." & vbCrLf & vbCrLf &
            "Show map: the map of the regions with both stations. Shows WW-Loc: the locator on a web map." & vbCrLf & vbCrLf &
            "C: clears all inputs and results." & vbCrLf & vbCrLf &
            "Settings: your call, your locator, the marker colours, error messages, the decimal separator and which results are shown. They are saved in QTH-Locator.ini."
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Controls.Add(Me.txtHelp)
        Me.Name = "frmHelp"
        Me.Text = "QTH-Locator Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
End Class
