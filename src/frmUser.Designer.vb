<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUser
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUser))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CbNM84 = New System.Windows.Forms.CheckBox()
        Me.CbMI84 = New System.Windows.Forms.CheckBox()
        Me.CbKM84 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CbRDI = New System.Windows.Forms.CheckBox()
        Me.CbDI = New System.Windows.Forms.CheckBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CbNM = New System.Windows.Forms.CheckBox()
        Me.CbMI = New System.Windows.Forms.CheckBox()
        Me.CbKM = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CbSEM = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblColOtherQTH = New System.Windows.Forms.Label()
        Me.lblColUserQTH = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bSpeichern = New System.Windows.Forms.Button()
        Me.txtEL = New System.Windows.Forms.TextBox()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDT = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(246, 162)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 19)
        Me.Label16.TabIndex = 140
        Me.Label16.Text = "°"
        '
        'CbNM84
        '
        Me.CbNM84.AutoSize = True
        Me.CbNM84.Checked = True
        Me.CbNM84.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbNM84.Location = New System.Drawing.Point(234, 129)
        Me.CbNM84.Name = "CbNM84"
        Me.CbNM84.Size = New System.Drawing.Size(15, 14)
        Me.CbNM84.TabIndex = 137
        Me.ToolTip.SetToolTip(Me.CbNM84, "Shows distance value in NM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Earth as WGS84-ellipsoid with r = 6378.137 km " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and flattening f = " &
                "1 / 298.257223563")
        Me.CbNM84.UseVisualStyleBackColor = True
        '
        'CbMI84
        '
        Me.CbMI84.AutoSize = True
        Me.CbMI84.Checked = True
        Me.CbMI84.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbMI84.Location = New System.Drawing.Point(156, 129)
        Me.CbMI84.Name = "CbMI84"
        Me.CbMI84.Size = New System.Drawing.Size(15, 14)
        Me.CbMI84.TabIndex = 136
        Me.ToolTip.SetToolTip(Me.CbMI84, "Shows distance value in mi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Earth as WGS84-ellipsoid with r = 6378.137 km " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and flattening f = " &
                "1 / 298.257223563")
        Me.CbMI84.UseVisualStyleBackColor = True
        '
        'CbKM84
        '
        Me.CbKM84.AutoSize = True
        Me.CbKM84.Checked = True
        Me.CbKM84.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbKM84.Location = New System.Drawing.Point(195, 129)
        Me.CbKM84.Name = "CbKM84"
        Me.CbKM84.Size = New System.Drawing.Size(15, 14)
        Me.CbKM84.TabIndex = 135
        Me.ToolTip.SetToolTip(Me.CbKM84, "Shows distance value in km" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Earth as WGS84-ellipsoid with r = 6378.137 km " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and flattening f = " &
                "1 / 298.257223563 ")
        Me.CbKM84.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(247, 127)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "NM"
        Me.ToolTip.SetToolTip(Me.Label12, "international nautical mile")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(168, 127)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 16)
        Me.Label13.TabIndex = 133
        Me.Label13.Text = "mi"
        Me.ToolTip.SetToolTip(Me.Label13, "statute mile = Englische Meile")
        '
        'CbRDI
        '
        Me.CbRDI.AutoSize = True
        Me.CbRDI.Checked = True
        Me.CbRDI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbRDI.Location = New System.Drawing.Point(234, 163)
        Me.CbRDI.Name = "CbRDI"
        Me.CbRDI.Size = New System.Drawing.Size(15, 14)
        Me.CbRDI.TabIndex = 141
        Me.CbRDI.UseVisualStyleBackColor = True
        '
        'CbDI
        '
        Me.CbDI.AutoSize = True
        Me.CbDI.Checked = True
        Me.CbDI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbDI.Location = New System.Drawing.Point(234, 146)
        Me.CbDI.Name = "CbDI"
        Me.CbDI.Size = New System.Drawing.Size(15, 14)
        Me.CbDI.TabIndex = 138
        Me.CbDI.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 161)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(228, 16)
        Me.Label15.TabIndex = 139
        Me.Label15.Text = "Show direction from Locator (short path):"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(207, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 16)
        Me.Label14.TabIndex = 132
        Me.Label14.Text = "km"
        '
        'CbNM
        '
        Me.CbNM.AutoSize = True
        Me.CbNM.Checked = True
        Me.CbNM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbNM.Location = New System.Drawing.Point(234, 111)
        Me.CbNM.Name = "CbNM"
        Me.CbNM.Size = New System.Drawing.Size(15, 14)
        Me.CbNM.TabIndex = 131
        Me.ToolTip.SetToolTip(Me.CbNM, "Shows distance value in NM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Earth as an ideal sphere with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r = 6378.137 km (WGS84)")
        Me.CbNM.UseVisualStyleBackColor = True
        '
        'CbMI
        '
        Me.CbMI.AutoSize = True
        Me.CbMI.Checked = True
        Me.CbMI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbMI.Location = New System.Drawing.Point(156, 111)
        Me.CbMI.Name = "CbMI"
        Me.CbMI.Size = New System.Drawing.Size(15, 14)
        Me.CbMI.TabIndex = 130
        Me.ToolTip.SetToolTip(Me.CbMI, "Shows distance value in mi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Earth as an ideal sphere with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r = 6378.137 km (WGS84)")
        Me.CbMI.UseVisualStyleBackColor = True
        '
        'CbKM
        '
        Me.CbKM.AutoSize = True
        Me.CbKM.Checked = True
        Me.CbKM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbKM.Location = New System.Drawing.Point(195, 111)
        Me.CbKM.Name = "CbKM"
        Me.CbKM.Size = New System.Drawing.Size(15, 14)
        Me.CbKM.TabIndex = 129
        Me.ToolTip.SetToolTip(Me.CbKM, "Shows distance value in km" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Earth as an ideal sphere with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "r = 6378.137 km (WGS84)")
        Me.CbKM.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(247, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 16)
        Me.Label25.TabIndex = 128
        Me.Label25.Text = "NM"
        Me.ToolTip.SetToolTip(Me.Label25, "international nautical mile")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 127)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(147, 16)
        Me.Label21.TabIndex = 127
        Me.Label21.Text = "Show distance to Locator:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(215, 16)
        Me.Label8.TabIndex = 123
        Me.Label8.Text = "Show direction to Locator (short path):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 16)
        Me.Label7.TabIndex = 122
        Me.Label7.Text = "Show distance to Locator:"
        Me.ToolTip.SetToolTip(Me.Label7, "Show distance to Locator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with Re = km")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(168, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 16)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "mi"
        Me.ToolTip.SetToolTip(Me.Label10, "statute mile = Englische Meile")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(207, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 16)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "km"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(246, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 19)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "°"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(176, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 16)
        Me.Label6.TabIndex = 120
        Me.Label6.Text = "Decimal sep:"
        Me.ToolTip.SetToolTip(Me.Label6, "Decimal separator ")
        '
        'CbSEM
        '
        Me.CbSEM.AutoSize = True
        Me.CbSEM.Checked = True
        Me.CbSEM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbSEM.Location = New System.Drawing.Point(156, 91)
        Me.CbSEM.Name = "CbSEM"
        Me.CbSEM.Size = New System.Drawing.Size(15, 14)
        Me.CbSEM.TabIndex = 119
        Me.CbSEM.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 16)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "Show error messages:"
        '
        'lblColOtherQTH
        '
        Me.lblColOtherQTH.BackColor = System.Drawing.Color.Red
        Me.lblColOtherQTH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColOtherQTH.Location = New System.Drawing.Point(156, 73)
        Me.lblColOtherQTH.Name = "lblColOtherQTH"
        Me.lblColOtherQTH.Size = New System.Drawing.Size(13, 13)
        Me.lblColOtherQTH.TabIndex = 117
        Me.ToolTip.SetToolTip(Me.lblColOtherQTH, "Click to change the other QTH-color")
        '
        'lblColUserQTH
        '
        Me.lblColUserQTH.BackColor = System.Drawing.Color.Lime
        Me.lblColUserQTH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColUserQTH.Location = New System.Drawing.Point(156, 55)
        Me.lblColUserQTH.Name = "lblColUserQTH"
        Me.lblColUserQTH.Size = New System.Drawing.Size(13, 13)
        Me.lblColUserQTH.TabIndex = 116
        Me.ToolTip.SetToolTip(Me.lblColUserQTH, "Click to change user's QTH-color")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 16)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "Color of other WW-Loc:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 16)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "Color of users WW-Loc:"
        '
        'bSpeichern
        '
        Me.bSpeichern.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bSpeichern.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSpeichern.Image = CType(resources.GetObject("bSpeichern.Image"), System.Drawing.Image)
        Me.bSpeichern.Location = New System.Drawing.Point(241, 69)
        Me.bSpeichern.Name = "bSpeichern"
        Me.bSpeichern.Size = New System.Drawing.Size(29, 31)
        Me.bSpeichern.TabIndex = 113
        Me.ToolTip.SetToolTip(Me.bSpeichern, "Saves your settings")
        Me.bSpeichern.UseVisualStyleBackColor = False
        '
        'txtEL
        '
        Me.txtEL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEL.Location = New System.Drawing.Point(143, 30)
        Me.txtEL.Name = "txtEL"
        Me.txtEL.Size = New System.Drawing.Size(127, 22)
        Me.txtEL.TabIndex = 112
        Me.txtEL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtEL, "2, 4, 6, 8 or 10 digits" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for example EM85AX99HD")
        '
        'txtUser
        '
        Me.txtUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(143, 4)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(127, 22)
        Me.txtUser.TabIndex = 110
        Me.txtUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.txtUser, "Enter your call or your name")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 16)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "Users WW-Locator:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 16)
        Me.Label1.TabIndex = 109
        Me.Label1.Text = "Users call (or name):"
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.Font = New System.Drawing.Font("Goudy Stout", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDT.Location = New System.Drawing.Point(195, 67)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(18, 22)
        Me.lblDT.TabIndex = 142
        Me.lblDT.Text = ","
        '
        'FrmUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(274, 181)
        Me.Controls.Add(Me.lblDT)
        Me.Controls.Add(Me.CbNM84)
        Me.Controls.Add(Me.CbMI84)
        Me.Controls.Add(Me.CbKM84)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CbRDI)
        Me.Controls.Add(Me.CbDI)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.CbNM)
        Me.Controls.Add(Me.CbMI)
        Me.Controls.Add(Me.CbKM)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CbSEM)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblColOtherQTH)
        Me.Controls.Add(Me.lblColUserQTH)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bSpeichern)
        Me.Controls.Add(Me.txtEL)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUser"
        Me.Text = "FrmUser"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As Label
    Friend WithEvents CbNM84 As CheckBox
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents CbMI84 As CheckBox
    Friend WithEvents CbKM84 As CheckBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents CbRDI As CheckBox
    Friend WithEvents CbDI As CheckBox
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents CbNM As CheckBox
    Friend WithEvents CbMI As CheckBox
    Friend WithEvents CbKM As CheckBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents CbSEM As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblColOtherQTH As Label
    Friend WithEvents lblColUserQTH As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents bSpeichern As Button
    Friend WithEvents txtEL As TextBox
    Friend WithEvents txtUser As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblDT As Label
End Class
