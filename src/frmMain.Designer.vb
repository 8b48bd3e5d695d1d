Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TxtRDirection = New System.Windows.Forms.TextBox()
        Me.LblRDI = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtPathMap = New System.Windows.Forms.Button()
        Me.LblSwappgms = New System.Windows.Forms.Label()
        Me.txtDistanceNM84 = New System.Windows.Forms.TextBox()
        Me.LblNM84 = New System.Windows.Forms.Label()
        Me.txtDistanceNM = New System.Windows.Forms.TextBox()
        Me.LblNM = New System.Windows.Forms.Label()
        Me.txtDistanceMI84 = New System.Windows.Forms.TextBox()
        Me.txtDistanceKM84 = New System.Windows.Forms.TextBox()
        Me.LblMI84 = New System.Windows.Forms.Label()
        Me.btRegion = New System.Windows.Forms.Button()
        Me.txtFGBgms = New System.Windows.Forms.TextBox()
        Me.txtFGLgms = New System.Windows.Forms.TextBox()
        Me.txtDirection = New System.Windows.Forms.TextBox()
        Me.txtDistanceMI = New System.Windows.Forms.TextBox()
        Me.txtDistanceKM = New System.Windows.Forms.TextBox()
        Me.txtEL = New System.Windows.Forms.TextBox()
        Me.txtFGB = New System.Windows.Forms.TextBox()
        Me.txtFGL = New System.Windows.Forms.TextBox()
        Me.txtFL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtQTHLoc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblMI = New System.Windows.Forms.Label()
        Me.lbl2Digit = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbl1Digit = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblSwapp = New System.Windows.Forms.Label()
        Me.lblSwapLoc = New System.Windows.Forms.PictureBox()
        Me.txtOLC = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CbFL12 = New System.Windows.Forms.CheckBox()
        Me.CbEL12 = New System.Windows.Forms.CheckBox()
        Me.BtWWLoc = New System.Windows.Forms.Button()
        Me.LblHR = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.LblError = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ColRed = New System.Windows.Forms.Label()
        Me.ColWin = New System.Windows.Forms.Label()
        Me.LblConversions = New System.Windows.Forms.Label()
        Me.LblDis84 = New System.Windows.Forms.Label()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.btUser = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblLis = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblSPath = New System.Windows.Forms.Label()
        Me.LblDis = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btC = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbRegion = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblDI = New System.Windows.Forms.Label()
        Me.lblDT = New System.Windows.Forms.Label()
        Me.LblKM84 = New System.Windows.Forms.Label()
        Me.LblKM = New System.Windows.Forms.Label()
        Me.lblRPath = New System.Windows.Forms.Label()
        CType(Me.lblSwapLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtRDirection
        '
        Me.TxtRDirection.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRDirection.Location = New System.Drawing.Point(487, 223)
        Me.TxtRDirection.Name = "TxtRDirection"
        Me.TxtRDirection.Size = New System.Drawing.Size(73, 22)
        Me.TxtRDirection.TabIndex = 136
        Me.TxtRDirection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.TxtRDirection, "short path from the other to your locator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N = 0°, E = 90°, S = 180° and W = 270°")
        '
        'LblRDI
        '
        Me.LblRDI.AutoSize = True
        Me.LblRDI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRDI.Location = New System.Drawing.Point(560, 224)
        Me.LblRDI.Name = "LblRDI"
        Me.LblRDI.Size = New System.Drawing.Size(12, 16)
        Me.LblRDI.TabIndex = 137
        Me.LblRDI.Text = "°"
        '
        'BtPathMap
        '
        Me.BtPathMap.BackColor = System.Drawing.Color.LightGreen
        Me.BtPathMap.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtPathMap.Location = New System.Drawing.Point(487, 119)
        Me.BtPathMap.Name = "BtPathMap"
        Me.BtPathMap.Size = New System.Drawing.Size(90, 25)
        Me.BtPathMap.TabIndex = 134
        Me.BtPathMap.Text = "Shows WW-Loc"
        Me.ToolTip.SetToolTip(Me.BtPathMap, "Click shows the mid-point of WW-Locator in www.fun-funk.net using standard browse" &
        "r" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.BtPathMap.UseVisualStyleBackColor = False
        '
        'LblSwappgms
        '
        Me.LblSwappgms.AutoSize = True
        Me.LblSwappgms.Font = New System.Drawing.Font("Wingdings", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LblSwappgms.Location = New System.Drawing.Point(264, 123)
        Me.LblSwappgms.Name = "LblSwappgms"
        Me.LblSwappgms.Size = New System.Drawing.Size(31, 21)
        Me.LblSwappgms.TabIndex = 133
        Me.LblSwappgms.Text = "ó"
        Me.ToolTip.SetToolTip(Me.LblSwappgms, "Swapps longitude with latitude in ° ' """)
        '
        'txtDistanceNM84
        '
        Me.txtDistanceNM84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistanceNM84.Location = New System.Drawing.Point(580, 177)
        Me.txtDistanceNM84.Name = "txtDistanceNM84"
        Me.txtDistanceNM84.Size = New System.Drawing.Size(71, 22)
        Me.txtDistanceNM84.TabIndex = 125
        Me.txtDistanceNM84.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtDistanceNM84, "Earth as WGS84-ellipsoid with r = 6378.137 km " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and flattening f = 1 / 298.257223563" &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 NM = 1852 m = 1 sm")
        '
        'LblNM84
        '
        Me.LblNM84.AutoSize = True
        Me.LblNM84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNM84.Location = New System.Drawing.Point(650, 180)
        Me.LblNM84.Name = "LblNM84"
        Me.LblNM84.Size = New System.Drawing.Size(27, 16)
        Me.LblNM84.TabIndex = 126
        Me.LblNM84.Text = "NM"
        Me.ToolTip.SetToolTip(Me.LblNM84, "international nautical mile")
        '
        'txtDistanceNM
        '
        Me.txtDistanceNM.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistanceNM.Location = New System.Drawing.Point(580, 154)
        Me.txtDistanceNM.Name = "txtDistanceNM"
        Me.txtDistanceNM.Size = New System.Drawing.Size(71, 22)
        Me.txtDistanceNM.TabIndex = 123
        Me.txtDistanceNM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtDistanceNM, "Earth as an ideal sphere with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r = 6378.137 km (WGS84)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 NM = 1852 m = 1 sm")
        '
        'LblNM
        '
        Me.LblNM.AutoSize = True
        Me.LblNM.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNM.Location = New System.Drawing.Point(650, 157)
        Me.LblNM.Name = "LblNM"
        Me.LblNM.Size = New System.Drawing.Size(27, 16)
        Me.LblNM.TabIndex = 124
        Me.LblNM.Text = "NM"
        Me.ToolTip.SetToolTip(Me.LblNM, "international nautical mile")
        '
        'txtDistanceMI84
        '
        Me.txtDistanceMI84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistanceMI84.Location = New System.Drawing.Point(398, 177)
        Me.txtDistanceMI84.Name = "txtDistanceMI84"
        Me.txtDistanceMI84.Size = New System.Drawing.Size(71, 22)
        Me.txtDistanceMI84.TabIndex = 119
        Me.txtDistanceMI84.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtDistanceMI84, "Earth as WGS84-ellipsoid with r = 6378.137 km " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and flattening f = 1 / 298.257223563 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 mi = 1609,344 m (since 1th Jul 1952)")
        '
        'txtDistanceKM84
        '
        Me.txtDistanceKM84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistanceKM84.Location = New System.Drawing.Point(487, 177)
        Me.txtDistanceKM84.Name = "txtDistanceKM84"
        Me.txtDistanceKM84.Size = New System.Drawing.Size(73, 22)
        Me.txtDistanceKM84.TabIndex = 118
        Me.txtDistanceKM84.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtDistanceKM84, "Earth as WGS84-ellipsoid with r = 6378.137 km " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and flattening f = 1 / 298.257223563 ")
        '
        'LblMI84
        '
        Me.LblMI84.AutoSize = True
        Me.LblMI84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMI84.Location = New System.Drawing.Point(467, 180)
        Me.LblMI84.Name = "LblMI84"
        Me.LblMI84.Size = New System.Drawing.Size(23, 16)
        Me.LblMI84.TabIndex = 121
        Me.LblMI84.Text = "mi"
        Me.ToolTip.SetToolTip(Me.LblMI84, "mi = statute mile = Englische Meile")
        '
        'btRegion
        '
        Me.btRegion.BackColor = System.Drawing.Color.Lime
        Me.btRegion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRegion.Location = New System.Drawing.Point(582, 31)
        Me.btRegion.Name = "btRegion"
        Me.btRegion.Size = New System.Drawing.Size(92, 25)
        Me.btRegion.TabIndex = 101
        Me.btRegion.Text = "Show map"
        Me.ToolTip.SetToolTip(Me.btRegion, "Choose region and show both WW-locators on map")
        Me.btRegion.UseVisualStyleBackColor = False
        '
        'txtFGBgms
        '
        Me.txtFGBgms.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFGBgms.Location = New System.Drawing.Point(351, 126)
        Me.txtFGBgms.Name = "txtFGBgms"
        Me.txtFGBgms.Size = New System.Drawing.Size(102, 22)
        Me.txtFGBgms.TabIndex = 87
        Me.txtFGBgms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtFGBgms, "in xxx°yy'zz,zzz"" or in xxx°yy,yyy' or xxx,xxx°" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-90 <= Lat < 90")
        '
        'txtFGLgms
        '
        Me.txtFGLgms.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFGLgms.Location = New System.Drawing.Point(129, 126)
        Me.txtFGLgms.Name = "txtFGLgms"
        Me.txtFGLgms.Size = New System.Drawing.Size(102, 22)
        Me.txtFGLgms.TabIndex = 86
        Me.txtFGLgms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtFGLgms, "in xxx°yy'zz,zzz"" or in xxx°yy,yyy' or xxx,xxx°" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-180 <= Lon < 180")
        '
        'txtDirection
        '
        Me.txtDirection.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirection.Location = New System.Drawing.Point(487, 200)
        Me.txtDirection.Name = "txtDirection"
        Me.txtDirection.Size = New System.Drawing.Size(73, 22)
        Me.txtDirection.TabIndex = 97
        Me.txtDirection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtDirection, "short path from your to the other locator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N = 0°, E = 90°, S = 180° and W = 270°")
        '
        'txtDistanceMI
        '
        Me.txtDistanceMI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistanceMI.Location = New System.Drawing.Point(398, 154)
        Me.txtDistanceMI.Name = "txtDistanceMI"
        Me.txtDistanceMI.Size = New System.Drawing.Size(71, 22)
        Me.txtDistanceMI.TabIndex = 95
        Me.txtDistanceMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtDistanceMI, "Earth as an ideal sphere with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r = 6378.137 km (WGS84)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 mi = 1609,344 m (since 1th Jul 1952)")
        '
        'txtDistanceKM
        '
        Me.txtDistanceKM.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistanceKM.Location = New System.Drawing.Point(487, 154)
        Me.txtDistanceKM.Name = "txtDistanceKM"
        Me.txtDistanceKM.Size = New System.Drawing.Size(73, 22)
        Me.txtDistanceKM.TabIndex = 94
        Me.txtDistanceKM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtDistanceKM, "Earth as an ideal sphere with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r = 6378.137 km (WGS84)")
        '
        'txtEL
        '
        Me.txtEL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEL.Location = New System.Drawing.Point(129, 154)
        Me.txtEL.Name = "txtEL"
        Me.txtEL.Size = New System.Drawing.Size(124, 22)
        Me.txtEL.TabIndex = 88
        Me.txtEL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtEL, "2, 4, 6, 8 or 10 digits" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for example EM85AX99HD")
        '
        'txtFGB
        '
        Me.txtFGB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFGB.Location = New System.Drawing.Point(351, 102)
        Me.txtFGB.Name = "txtFGB"
        Me.txtFGB.Size = New System.Drawing.Size(130, 22)
        Me.txtFGB.TabIndex = 85
        Me.txtFGB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtFGB, "in xx,yyyyyyyyy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-90 <= Lat < 90")
        '
        'txtFGL
        '
        Me.txtFGL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFGL.Location = New System.Drawing.Point(129, 102)
        Me.txtFGL.Name = "txtFGL"
        Me.txtFGL.Size = New System.Drawing.Size(127, 22)
        Me.txtFGL.TabIndex = 84
        Me.txtFGL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtFGL, "in xxx,yyyyyyyyy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-180 <= Lon < 180")
        '
        'txtFL
        '
        Me.txtFL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFL.Location = New System.Drawing.Point(129, 54)
        Me.txtFL.Name = "txtFL"
        Me.txtFL.Size = New System.Drawing.Size(127, 22)
        Me.txtFL.TabIndex = 82
        Me.txtFL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtFL, "2, 4, 6, 8 or 10 digits" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for example EM85AW69KM")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "WW-Locator (new):"
        Me.ToolTip.SetToolTip(Me.Label2, "also named Maidenhead-Locator")
        '
        'txtQTHLoc
        '
        Me.txtQTHLoc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQTHLoc.Location = New System.Drawing.Point(129, 4)
        Me.txtQTHLoc.Name = "txtQTHLoc"
        Me.txtQTHLoc.Size = New System.Drawing.Size(102, 22)
        Me.txtQTHLoc.TabIndex = 79
        Me.txtQTHLoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtQTHLoc, "2, 4 or 5 digits" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for example FM69f")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 16)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "QTH-Locator (old):"
        Me.ToolTip.SetToolTip(Me.Label1, "also named QRA-Locator")
        '
        'LblMI
        '
        Me.LblMI.AutoSize = True
        Me.LblMI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMI.Location = New System.Drawing.Point(467, 157)
        Me.LblMI.Name = "LblMI"
        Me.LblMI.Size = New System.Drawing.Size(23, 16)
        Me.LblMI.TabIndex = 99
        Me.LblMI.Text = "mi"
        Me.ToolTip.SetToolTip(Me.LblMI, "mi = statute mile = Englische Meile")
        '
        'lbl2Digit
        '
        Me.lbl2Digit.ForeColor = System.Drawing.Color.Gray
        Me.lbl2Digit.Location = New System.Drawing.Point(55, 39)
        Me.lbl2Digit.Name = "lbl2Digit"
        Me.lbl2Digit.Size = New System.Drawing.Size(201, 16)
        Me.lbl2Digit.TabIndex = 114
        Me.ToolTip.SetToolTip(Me.lbl2Digit, "These letters are allowed for QTH-Locator (old).")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(2, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 113
        Me.Label20.Text = "2. Digit:"
        Me.ToolTip.SetToolTip(Me.Label20, "for latitude")
        '
        'lbl1Digit
        '
        Me.lbl1Digit.ForeColor = System.Drawing.Color.Gray
        Me.lbl1Digit.Location = New System.Drawing.Point(55, 26)
        Me.lbl1Digit.Name = "lbl1Digit"
        Me.lbl1Digit.Size = New System.Drawing.Size(201, 16)
        Me.lbl1Digit.TabIndex = 112
        Me.ToolTip.SetToolTip(Me.lbl1Digit, "These letters are allowed for QTH-Locator (old).")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(2, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 111
        Me.Label19.Text = "1. Digit:"
        Me.ToolTip.SetToolTip(Me.Label19, "for longitude")
        '
        'LblSwapp
        '
        Me.LblSwapp.AutoSize = True
        Me.LblSwapp.Font = New System.Drawing.Font("Wingdings", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LblSwapp.Location = New System.Drawing.Point(264, 103)
        Me.LblSwapp.Name = "LblSwapp"
        Me.LblSwapp.Size = New System.Drawing.Size(31, 21)
        Me.LblSwapp.TabIndex = 132
        Me.LblSwapp.Text = "ó"
        Me.ToolTip.SetToolTip(Me.LblSwapp, "Swapps longitude with latitude in °")
        '
        'lblSwapLoc
        '
        Me.lblSwapLoc.Image = CType(resources.GetObject("lblSwapLoc.Image"), System.Drawing.Image)
        Me.lblSwapLoc.Location = New System.Drawing.Point(268, 55)
        Me.lblSwapLoc.Name = "lblSwapLoc"
        Me.lblSwapLoc.Size = New System.Drawing.Size(16, 20)
        Me.lblSwapLoc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblSwapLoc.TabIndex = 138
        Me.lblSwapLoc.TabStop = False
        Me.ToolTip.SetToolTip(Me.lblSwapLoc, "Click swap WW-Locator (new) with Your WW-Locator and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "recalculate all results, including the QTH-Locator (old).")
        '
        'txtOLC
        '
        Me.txtOLC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOLC.Location = New System.Drawing.Point(129, 78)
        Me.txtOLC.Name = "txtOLC"
        Me.txtOLC.Size = New System.Drawing.Size(127, 22)
        Me.txtOLC.TabIndex = 140
        Me.txtOLC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtOLC, "2, 4, 6 or 8 digits +1, 2 or 3 digits" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for example 9F28WXR4+FW2")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 16)
        Me.Label7.TabIndex = 139
        Me.Label7.Text = "OpenLocationCode:"
        Me.ToolTip.SetToolTip(Me.Label7, "Open Location Code (OLC)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used by Google in Google Maps")
        '
        'CbFL12
        '
        Me.CbFL12.AutoSize = True
        Me.CbFL12.Checked = True
        Me.CbFL12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbFL12.Location = New System.Drawing.Point(52, 132)
        Me.CbFL12.Name = "CbFL12"
        Me.CbFL12.Size = New System.Drawing.Size(15, 14)
        Me.CbFL12.TabIndex = 141
        Me.ToolTip.SetToolTip(Me.CbFL12, "If ticked, the locator is extended by a pico field")
        Me.CbFL12.UseVisualStyleBackColor = True
        Me.CbFL12.Visible = False
        '
        'CbEL12
        '
        Me.CbEL12.AutoSize = True
        Me.CbEL12.Checked = True
        Me.CbEL12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbEL12.Location = New System.Drawing.Point(73, 131)
        Me.CbEL12.Name = "CbEL12"
        Me.CbEL12.Size = New System.Drawing.Size(15, 14)
        Me.CbEL12.TabIndex = 142
        Me.ToolTip.SetToolTip(Me.CbEL12, "If ticked, the locator is extended by a pico field")
        Me.CbEL12.UseVisualStyleBackColor = True
        Me.CbEL12.Visible = False
        '
        'BtWWLoc
        '
        Me.BtWWLoc.BackColor = System.Drawing.Color.GreenYellow
        Me.BtWWLoc.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtWWLoc.Location = New System.Drawing.Point(582, 119)
        Me.BtWWLoc.Name = "BtWWLoc"
        Me.BtWWLoc.Size = New System.Drawing.Size(92, 25)
        Me.BtWWLoc.TabIndex = 143
        Me.BtWWLoc.Text = "Shows WW-Loc"
        Me.ToolTip.SetToolTip(Me.BtWWLoc, "Click  shows  the  mid-point  of  WW-Locator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on  https://k7fry.com using standard browser")
        Me.BtWWLoc.UseVisualStyleBackColor = False
        '
        'LblHR
        '
        Me.LblHR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHR.Location = New System.Drawing.Point(577, 202)
        Me.LblHR.Name = "LblHR"
        Me.LblHR.Size = New System.Drawing.Size(55, 16)
        Me.LblHR.TabIndex = 144
        Me.ToolTip.SetToolTip(Me.LblHR, "Bearing")
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton1.Location = New System.Drawing.Point(254, 203)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(99, 17)
        Me.RadioButton1.TabIndex = 145
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "SW or MidPoint"
        Me.ToolTip.SetToolTip(Me.RadioButton1, "If on, distance and direction are " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "calculated from SW corner to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SW corner of WW locators, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "otherwise from" &
        " center to center.")
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'LblError
        '
        Me.LblError.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.ForeColor = System.Drawing.Color.Red
        Me.LblError.Location = New System.Drawing.Point(287, 29)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(289, 71)
        Me.LblError.TabIndex = 131
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(563, 103)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 16)
        Me.Label27.TabIndex = 129
        Me.Label27.Text = "Decimal separator:"
        '
        'ColRed
        '
        Me.ColRed.AutoSize = True
        Me.ColRed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ColRed.Location = New System.Drawing.Point(4, 131)
        Me.ColRed.Name = "ColRed"
        Me.ColRed.Size = New System.Drawing.Size(42, 13)
        Me.ColRed.TabIndex = 128
        Me.ColRed.Text = "ColRed"
        Me.ColRed.Visible = False
        '
        'ColWin
        '
        Me.ColWin.AutoSize = True
        Me.ColWin.BackColor = System.Drawing.SystemColors.Window
        Me.ColWin.Location = New System.Drawing.Point(4, 120)
        Me.ColWin.Name = "ColWin"
        Me.ColWin.Size = New System.Drawing.Size(41, 13)
        Me.ColWin.TabIndex = 127
        Me.ColWin.Text = "ColWin"
        Me.ColWin.Visible = False
        '
        'LblConversions
        '
        Me.LblConversions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConversions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblConversions.Location = New System.Drawing.Point(1, 176)
        Me.LblConversions.Name = "LblConversions"
        Me.LblConversions.Size = New System.Drawing.Size(270, 47)
        Me.LblConversions.TabIndex = 122
        Me.LblConversions.Text = "The WW-locator is the primary data source for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "all calculations !   Please note: The distance is" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from center to center o" &
    "f the locator fields."
        '
        'LblDis84
        '
        Me.LblDis84.AutoSize = True
        Me.LblDis84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDis84.Location = New System.Drawing.Point(268, 180)
        Me.LblDis84.Name = "LblDis84"
        Me.LblDis84.Size = New System.Drawing.Size(133, 16)
        Me.LblDis84.TabIndex = 117
        Me.LblDis84.Text = "Distance to Locator:"
        '
        'lblVer
        '
        Me.lblVer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.Gray
        Me.lblVer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVer.Location = New System.Drawing.Point(622, 214)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(55, 14)
        Me.lblVer.TabIndex = 116
        Me.lblVer.Text = "V5.0"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btHelp
        '
        Me.btHelp.BackColor = System.Drawing.Color.Cyan
        Me.btHelp.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btHelp.Location = New System.Drawing.Point(636, 56)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(38, 21)
        Me.btHelp.TabIndex = 115
        Me.btHelp.Text = "Help"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btHelp.UseVisualStyleBackColor = False
        '
        'btUser
        '
        Me.btUser.BackColor = System.Drawing.Color.Cyan
        Me.btUser.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUser.Location = New System.Drawing.Point(582, 56)
        Me.btUser.Name = "btUser"
        Me.btUser.Size = New System.Drawing.Size(50, 21)
        Me.btUser.TabIndex = 110
        Me.btUser.Text = "Settings"
        Me.btUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btUser.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(-3, 150)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(680, 2)
        Me.Label18.TabIndex = 109
        Me.Label18.Text = "Label18"
        '
        'lblLis
        '
        Me.lblLis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLis.ForeColor = System.Drawing.Color.Gray
        Me.lblLis.Location = New System.Drawing.Point(137, 228)
        Me.lblLis.Name = "lblLis"
        Me.lblLis.Size = New System.Drawing.Size(161, 14)
        Me.lblLis.TabIndex = 108
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(231, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 16)
        Me.Label17.TabIndex = 107
        Me.Label17.Text = "° ' """
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(255, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 16)
        Me.Label14.TabIndex = 104
        Me.Label14.Text = "°"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(3, 228)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(139, 14)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "This program is licensed to "
        '
        'LblSPath
        '
        Me.LblSPath.AutoSize = True
        Me.LblSPath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSPath.Location = New System.Drawing.Point(347, 203)
        Me.LblSPath.Name = "LblSPath"
        Me.LblSPath.Size = New System.Drawing.Size(143, 16)
        Me.LblSPath.TabIndex = 96
        Me.LblSPath.Text = "Direction (short path):"
        '
        'LblDis
        '
        Me.LblDis.AutoSize = True
        Me.LblDis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDis.Location = New System.Drawing.Point(268, 157)
        Me.LblDis.Name = "LblDis"
        Me.LblDis.Size = New System.Drawing.Size(133, 16)
        Me.LblDis.TabIndex = 93
        Me.LblDis.Text = "Distance to Locator:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 16)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Your WW-Locator:"
        '
        'btC
        '
        Me.btC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btC.Location = New System.Drawing.Point(582, 77)
        Me.btC.Name = "btC"
        Me.btC.Size = New System.Drawing.Size(92, 25)
        Me.btC.TabIndex = 91
        Me.btC.Text = "C"
        Me.btC.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 16)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "Longitude:"
        '
        'cbRegion
        '
        Me.cbRegion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRegion.FormattingEnabled = True
        Me.cbRegion.Items.AddRange(New Object() {"180° W <= Longitude < 156° W  |  66° N <= Latitude < 90° N", "156° W <= Longitude < 104° W  |  66° N <= Latitude < 90° N", "104° W <= Longitude < 52° W  |  66° N <= Latitude < 90° N", "52° W <= Longitude < 0°  |  66° N <= Latitude < 90° N", "0° <= Longitude < 52° E  |  66° N <= Latitude < 90° N", "52° E <= Longitude < 104° E  |  66° N <= Latitude < 90° N", "104° E <= Longitude < 156° E  |  66° N <= Latitude < 90° N", "156° E <= Longitude < 180° E  |  66° N <= Latitude < 90° N", "180° W <= Longitude < 156° W  |  40° N <= Latitude < 66° N", "156° W <= Longitude < 104° W  |  40° N <= Latitude < 66° N", "104° W <= Longitude " &
            "< 52° W  |  40° N <= Latitude < 66° N", "52° W <= Longitude < 0°  |  40° N <= Latitude < 66° N", "0° <= Longitude < 52° E  |  40° N <= Latitude < 66° N", "52° E <= Longitude < 104° E  |  40° N <= Latitude < 66° N", "104° E <= Longitude < 156° E  |  40° N <= Latitude < 66° N", "156° E <= Longitude < 180° E  |  40° N <= Latitude < 66° N", "180° W <= Longitude < 156° W  |  14° N <= Latitude < 40° N", "156° W <= Longitude < 104° W  |  14° N <= Latitude < 40° N", "104° W <= Longitude < 52° W  |  14° N <= Latitude < 40° N", "5" &
            "2° W <= Longitude < 0°  |  14° N <= Latitude < 40° N", "0° <= Longitude < 52° E  |  14° N <= Latitude < 40° N", "52° E <= Longitude < 104° E  |  14° N <= Latitude < 40° N", "104° E <= Longitude < 156° E  |  14° N <= Latitude < 40° N", "156° E <= Longitude < 180° E  |  14° N <= Latitude < 40° N", "180° W <= Longitude < 156° W  |  12° S <= Latitude < 14° N", "156° W <= Longitude < 104° W  |  12° S <= Latitude < 14° N", "104° W <= Longitude < 52° W  |  12° S <= Latitude < 14° N", "52° W <= Longitude < 0°  |  12° S <= Latitude < 14° N", "0° " &
            "<= Longitude < 52° E  |  12° S <= Latitude < 14° N", "52° E <= Longitude < 104° E  |  12° S <= Latitude < 14° N", "104° E <= Longitude < 156° E  |  12° S <= Latitude < 14° N", "156° E <= Longitude < 180° E  |  12° S <= Latitude < 14° N", "180° W <= Longitude < 156° W  |  38° S <= Latitude < 12° S", "156° W <= Longitude < 104° W  |  38° S <= Latitude < 12° S", "104° W <= Longitude < 52° W  |  38° S <= Latitude < 12° S", "52° W <= Longitude < 0°  |  38° S <= Latitude < 12° S", "0° <= Longitude < 52° E  |  38° S <=" &
            " Latitude < 12° S", "52° E <= Longitude < 104° E  |  38° S <= Latitude < 12° S", "104° E <= Longitude < 156° E  |  38° S <= Latitude < 12° S", "156° E <= Longitude < 180° E  |  38° S <= Latitude < 12° S", "180° W <= Longitude < 156° W  |  64° S <= Latitude < 38° S", "156° W <= Longitude < 104° W  |  64° S <= Latitude < 38° S", "104° W <= Longitude < 52° W  |  64° S <= Latitude < 38° S", "52° W <= Longitude < 0°  |  64° S <= Latitude < 38° S", "0° <= Longitude < 52° E  |  64° S <= Latitude < 38° S", "52° E <=" &
            " Longitude < 104° E  |  64° S <= Latitude < 38° S", "104° E <= Longitude < 156° E  |  64° S <= Latitude < 38° S", "156° E <= Longitude < 180° E  |  64° S <= Latitude < 38° S", "180° W <= Longitude < 156° W  |  90° S <= Latitude < 64° S", "156° W <= Longitude < 104° W  |  90° S <= Latitude < 64° S", "104° W <= Longitude < 52° W  |  90° S <= Latitude < 64° S", "52° W <= Longitude < 0°  |  90° S <= Latitude < 64° S", "0° <= Longitude < 52° E  |  90° S <= Latitude < 64° S", "52° E <= Longitude < 104° E " &
            " |  90° S <= Latitude < 64° S", "104° E <= Longitude < 156° E  |  90° S <= Latitude < 64° S", "156° E <= Longitude < 180° E  |  90° S <= Latitude < 64° S"})
        Me.cbRegion.Location = New System.Drawing.Point(287, 4)
        Me.cbRegion.Name = "cbRegion"
        Me.cbRegion.Size = New System.Drawing.Size(387, 24)
        Me.cbRegion.TabIndex = 80
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(233, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Region:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(289, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Latitude:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(452, 129)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 16)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "° ' """
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(484, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 16)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "°"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(565, 231)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 14)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "© SELVIRIO Mai 2025"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblDI
        '
        Me.LblDI.AutoSize = True
        Me.LblDI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDI.Location = New System.Drawing.Point(560, 201)
        Me.LblDI.Name = "LblDI"
        Me.LblDI.Size = New System.Drawing.Size(12, 16)
        Me.LblDI.TabIndex = 100
        Me.LblDI.Text = "°"
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDT.Location = New System.Drawing.Point(654, 79)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(29, 44)
        Me.lblDT.TabIndex = 130
        Me.lblDT.Text = ","
        '
        'LblKM84
        '
        Me.LblKM84.AutoSize = True
        Me.LblKM84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblKM84.Location = New System.Drawing.Point(557, 180)
        Me.LblKM84.Name = "LblKM84"
        Me.LblKM84.Size = New System.Drawing.Size(26, 16)
        Me.LblKM84.TabIndex = 120
        Me.LblKM84.Text = "km"
        '
        'LblKM
        '
        Me.LblKM.AutoSize = True
        Me.LblKM.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblKM.Location = New System.Drawing.Point(557, 157)
        Me.LblKM.Name = "LblKM"
        Me.LblKM.Size = New System.Drawing.Size(26, 16)
        Me.LblKM.TabIndex = 98
        Me.LblKM.Text = "km"
        '
        'lblRPath
        '
        Me.lblRPath.AutoSize = True
        Me.lblRPath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPath.Location = New System.Drawing.Point(294, 226)
        Me.lblRPath.Name = "lblRPath"
        Me.lblRPath.Size = New System.Drawing.Size(197, 16)
        Me.lblRPath.TabIndex = 135
        Me.lblRPath.Text = "Reverse direction (short path):"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 248)
        Me.Controls.Add(Me.LblHR)
        Me.Controls.Add(Me.BtWWLoc)
        Me.Controls.Add(Me.CbEL12)
        Me.Controls.Add(Me.CbFL12)
        Me.Controls.Add(Me.txtOLC)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblSwapLoc)
        Me.Controls.Add(Me.TxtRDirection)
        Me.Controls.Add(Me.BtPathMap)
        Me.Controls.Add(Me.LblSwappgms)
        Me.Controls.Add(Me.LblError)
        Me.Controls.Add(Me.ColRed)
        Me.Controls.Add(Me.ColWin)
        Me.Controls.Add(Me.txtDistanceNM84)
        Me.Controls.Add(Me.LblNM84)
        Me.Controls.Add(Me.txtDistanceNM)
        Me.Controls.Add(Me.LblNM)
        Me.Controls.Add(Me.txtDistanceMI84)
        Me.Controls.Add(Me.txtDistanceKM84)
        Me.Controls.Add(Me.LblDis84)
        Me.Controls.Add(Me.LblMI84)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btRegion)
        Me.Controls.Add(Me.btUser)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblLis)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtFGBgms)
        Me.Controls.Add(Me.txtFGLgms)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDirection)
        Me.Controls.Add(Me.LblSPath)
        Me.Controls.Add(Me.txtDistanceMI)
        Me.Controls.Add(Me.txtDistanceKM)
        Me.Controls.Add(Me.LblDis)
        Me.Controls.Add(Me.txtEL)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btC)
        Me.Controls.Add(Me.txtFGB)
        Me.Controls.Add(Me.txtFGL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbRegion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtQTHLoc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblMI)
        Me.Controls.Add(Me.lbl2Digit)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lbl1Digit)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LblDI)
        Me.Controls.Add(Me.lblDT)
        Me.Controls.Add(Me.LblSwapp)
        Me.Controls.Add(Me.LblKM84)
        Me.Controls.Add(Me.LblKM)
        Me.Controls.Add(Me.lblRPath)
        Me.Controls.Add(Me.LblRDI)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.LblConversions)
        Me.Controls.Add(Me.Label14)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(697, 287)
        Me.MinimumSize = New System.Drawing.Size(697, 287)
        Me.Name = "frmMain"
        Me.Text = "  QTH-Locator -> QRB & QTF"
        CType(Me.lblSwapLoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
