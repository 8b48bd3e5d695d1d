<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMap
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMap))
    Me.lblOtherQTH = New System.Windows.Forms.Label()
    Me.lblUserQTH = New System.Windows.Forms.Label()
    Me.rb32 = New System.Windows.Forms.RadioButton()
    Me.rb31 = New System.Windows.Forms.RadioButton()
    Me.rb30 = New System.Windows.Forms.RadioButton()
    Me.rb27 = New System.Windows.Forms.RadioButton()
    Me.rb28 = New System.Windows.Forms.RadioButton()
    Me.rb29 = New System.Windows.Forms.RadioButton()
    Me.rb26 = New System.Windows.Forms.RadioButton()
    Me.rb25 = New System.Windows.Forms.RadioButton()
    Me.rb56 = New System.Windows.Forms.RadioButton()
    Me.rb55 = New System.Windows.Forms.RadioButton()
    Me.rb54 = New System.Windows.Forms.RadioButton()
    Me.rb51 = New System.Windows.Forms.RadioButton()
    Me.rb52 = New System.Windows.Forms.RadioButton()
    Me.rb53 = New System.Windows.Forms.RadioButton()
    Me.rb50 = New System.Windows.Forms.RadioButton()
    Me.rb49 = New System.Windows.Forms.RadioButton()
    Me.rb48 = New System.Windows.Forms.RadioButton()
    Me.rb47 = New System.Windows.Forms.RadioButton()
    Me.rb46 = New System.Windows.Forms.RadioButton()
    Me.rb43 = New System.Windows.Forms.RadioButton()
    Me.rb44 = New System.Windows.Forms.RadioButton()
    Me.rb45 = New System.Windows.Forms.RadioButton()
    Me.rb42 = New System.Windows.Forms.RadioButton()
    Me.rb41 = New System.Windows.Forms.RadioButton()
    Me.rb40 = New System.Windows.Forms.RadioButton()
    Me.rb39 = New System.Windows.Forms.RadioButton()
    Me.rb38 = New System.Windows.Forms.RadioButton()
    Me.rb35 = New System.Windows.Forms.RadioButton()
    Me.rb36 = New System.Windows.Forms.RadioButton()
    Me.rb37 = New System.Windows.Forms.RadioButton()
    Me.rb34 = New System.Windows.Forms.RadioButton()
    Me.rb33 = New System.Windows.Forms.RadioButton()
    Me.rb24 = New System.Windows.Forms.RadioButton()
    Me.rb23 = New System.Windows.Forms.RadioButton()
    Me.rb22 = New System.Windows.Forms.RadioButton()
    Me.rb19 = New System.Windows.Forms.RadioButton()
    Me.rb20 = New System.Windows.Forms.RadioButton()
    Me.rb21 = New System.Windows.Forms.RadioButton()
    Me.rb18 = New System.Windows.Forms.RadioButton()
    Me.rb17 = New System.Windows.Forms.RadioButton()
    Me.rb16 = New System.Windows.Forms.RadioButton()
    Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.rb15 = New System.Windows.Forms.RadioButton()
    Me.rb14 = New System.Windows.Forms.RadioButton()
    Me.rb11 = New System.Windows.Forms.RadioButton()
    Me.rb12 = New System.Windows.Forms.RadioButton()
    Me.rb13 = New System.Windows.Forms.RadioButton()
    Me.rb10 = New System.Windows.Forms.RadioButton()
    Me.rb9 = New System.Windows.Forms.RadioButton()
    Me.rb8 = New System.Windows.Forms.RadioButton()
    Me.rb7 = New System.Windows.Forms.RadioButton()
    Me.rb6 = New System.Windows.Forms.RadioButton()
    Me.rb3 = New System.Windows.Forms.RadioButton()
    Me.rb4 = New System.Windows.Forms.RadioButton()
    Me.rb5 = New System.Windows.Forms.RadioButton()
    Me.rb2 = New System.Windows.Forms.RadioButton()
    Me.rb1 = New System.Windows.Forms.RadioButton()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lblL0 = New System.Windows.Forms.Label()
    Me.lblB0 = New System.Windows.Forms.Label()
    Me.pbWorldMap = New System.Windows.Forms.PictureBox()
    CType(Me.pbWorldMap, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblOtherQTH
    '
    Me.lblOtherQTH.BackColor = System.Drawing.Color.Red
    Me.lblOtherQTH.Location = New System.Drawing.Point(179, 77)
    Me.lblOtherQTH.Name = "lblOtherQTH"
    Me.lblOtherQTH.Size = New System.Drawing.Size(10, 10)
    Me.lblOtherQTH.TabIndex = 146
    Me.ToolTip.SetToolTip(Me.lblOtherQTH, "the other QTH")
    '
    'lblUserQTH
    '
    Me.lblUserQTH.BackColor = System.Drawing.Color.Lime
    Me.lblUserQTH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblUserQTH.Location = New System.Drawing.Point(506, 320)
    Me.lblUserQTH.Name = "lblUserQTH"
    Me.lblUserQTH.Size = New System.Drawing.Size(10, 10)
    Me.lblUserQTH.TabIndex = 145
    Me.ToolTip.SetToolTip(Me.lblUserQTH, "my QTH")
    '
    'rb32
    '
    Me.rb32.AutoSize = True
    Me.rb32.BackColor = System.Drawing.Color.MediumBlue
    Me.rb32.Location = New System.Drawing.Point(938, 232)
    Me.rb32.Name = "rb32"
    Me.rb32.Size = New System.Drawing.Size(14, 13)
    Me.rb32.TabIndex = 120
    Me.rb32.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb32, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb32.UseVisualStyleBackColor = False
    '
    'rb31
    '
    Me.rb31.AutoSize = True
    Me.rb31.BackColor = System.Drawing.Color.Blue
    Me.rb31.Location = New System.Drawing.Point(826, 232)
    Me.rb31.Name = "rb31"
    Me.rb31.Size = New System.Drawing.Size(14, 13)
    Me.rb31.TabIndex = 119
    Me.rb31.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb31, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb31.UseVisualStyleBackColor = False
    '
    'rb30
    '
    Me.rb30.AutoSize = True
    Me.rb30.BackColor = System.Drawing.SystemColors.HotTrack
    Me.rb30.Location = New System.Drawing.Point(685, 232)
    Me.rb30.Name = "rb30"
    Me.rb30.Size = New System.Drawing.Size(14, 13)
    Me.rb30.TabIndex = 118
    Me.rb30.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb30, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb30.UseVisualStyleBackColor = False
    '
    'rb27
    '
    Me.rb27.AutoSize = True
    Me.rb27.BackColor = System.Drawing.Color.DarkKhaki
    Me.rb27.Location = New System.Drawing.Point(270, 232)
    Me.rb27.Name = "rb27"
    Me.rb27.Size = New System.Drawing.Size(14, 13)
    Me.rb27.TabIndex = 117
    Me.rb27.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb27, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb27.UseVisualStyleBackColor = False
    '
    'rb28
    '
    Me.rb28.AutoSize = True
    Me.rb28.BackColor = System.Drawing.Color.MediumBlue
    Me.rb28.Location = New System.Drawing.Point(405, 232)
    Me.rb28.Name = "rb28"
    Me.rb28.Size = New System.Drawing.Size(14, 13)
    Me.rb28.TabIndex = 116
    Me.rb28.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb28, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb28.UseVisualStyleBackColor = False
    '
    'rb29
    '
    Me.rb29.AutoSize = True
    Me.rb29.BackColor = System.Drawing.Color.DarkGoldenrod
    Me.rb29.Location = New System.Drawing.Point(551, 232)
    Me.rb29.Name = "rb29"
    Me.rb29.Size = New System.Drawing.Size(14, 13)
    Me.rb29.TabIndex = 115
    Me.rb29.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb29, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb29.UseVisualStyleBackColor = False
    '
    'rb26
    '
    Me.rb26.AutoSize = True
    Me.rb26.BackColor = System.Drawing.Color.Blue
    Me.rb26.Location = New System.Drawing.Point(126, 232)
    Me.rb26.Name = "rb26"
    Me.rb26.Size = New System.Drawing.Size(14, 13)
    Me.rb26.TabIndex = 114
    Me.rb26.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb26, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb26.UseVisualStyleBackColor = False
    '
    'rb25
    '
    Me.rb25.AutoSize = True
    Me.rb25.BackColor = System.Drawing.Color.Blue
    Me.rb25.Location = New System.Drawing.Point(21, 232)
    Me.rb25.Name = "rb25"
    Me.rb25.Size = New System.Drawing.Size(14, 13)
    Me.rb25.TabIndex = 113
    Me.rb25.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb25, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb25.UseVisualStyleBackColor = False
    '
    'rb56
    '
    Me.rb56.AutoSize = True
    Me.rb56.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb56.Location = New System.Drawing.Point(938, 455)
    Me.rb56.Name = "rb56"
    Me.rb56.Size = New System.Drawing.Size(14, 13)
    Me.rb56.TabIndex = 144
    Me.rb56.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb56, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb56.UseVisualStyleBackColor = False
    '
    'rb55
    '
    Me.rb55.AutoSize = True
    Me.rb55.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb55.Location = New System.Drawing.Point(826, 455)
    Me.rb55.Name = "rb55"
    Me.rb55.Size = New System.Drawing.Size(14, 13)
    Me.rb55.TabIndex = 143
    Me.rb55.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb55, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb55.UseVisualStyleBackColor = False
    '
    'rb54
    '
    Me.rb54.AutoSize = True
    Me.rb54.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb54.Location = New System.Drawing.Point(685, 455)
    Me.rb54.Name = "rb54"
    Me.rb54.Size = New System.Drawing.Size(14, 13)
    Me.rb54.TabIndex = 142
    Me.rb54.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb54, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb54.UseVisualStyleBackColor = False
    '
    'rb51
    '
    Me.rb51.AutoSize = True
    Me.rb51.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb51.Location = New System.Drawing.Point(270, 455)
    Me.rb51.Name = "rb51"
    Me.rb51.Size = New System.Drawing.Size(14, 13)
    Me.rb51.TabIndex = 141
    Me.rb51.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb51, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb51.UseVisualStyleBackColor = False
    '
    'rb52
    '
    Me.rb52.AutoSize = True
    Me.rb52.BackColor = System.Drawing.Color.Khaki
    Me.rb52.Location = New System.Drawing.Point(405, 455)
    Me.rb52.Name = "rb52"
    Me.rb52.Size = New System.Drawing.Size(14, 13)
    Me.rb52.TabIndex = 140
    Me.rb52.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb52, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb52.UseVisualStyleBackColor = False
    '
    'rb53
    '
    Me.rb53.AutoSize = True
    Me.rb53.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb53.Location = New System.Drawing.Point(551, 455)
    Me.rb53.Name = "rb53"
    Me.rb53.Size = New System.Drawing.Size(14, 13)
    Me.rb53.TabIndex = 139
    Me.rb53.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb53, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb53.UseVisualStyleBackColor = False
    '
    'rb50
    '
    Me.rb50.AutoSize = True
    Me.rb50.BackColor = System.Drawing.Color.Khaki
    Me.rb50.Location = New System.Drawing.Point(126, 455)
    Me.rb50.Name = "rb50"
    Me.rb50.Size = New System.Drawing.Size(14, 13)
    Me.rb50.TabIndex = 138
    Me.rb50.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb50, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb50.UseVisualStyleBackColor = False
    '
    'rb49
    '
    Me.rb49.AutoSize = True
    Me.rb49.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb49.Location = New System.Drawing.Point(21, 456)
    Me.rb49.Name = "rb49"
    Me.rb49.Size = New System.Drawing.Size(14, 13)
    Me.rb49.TabIndex = 137
    Me.rb49.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb49, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb49.UseVisualStyleBackColor = False
    '
    'rb48
    '
    Me.rb48.AutoSize = True
    Me.rb48.BackColor = System.Drawing.Color.DarkBlue
    Me.rb48.Location = New System.Drawing.Point(938, 376)
    Me.rb48.Name = "rb48"
    Me.rb48.Size = New System.Drawing.Size(14, 13)
    Me.rb48.TabIndex = 136
    Me.rb48.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb48, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb48.UseVisualStyleBackColor = False
    '
    'rb47
    '
    Me.rb47.AutoSize = True
    Me.rb47.BackColor = System.Drawing.Color.Navy
    Me.rb47.Location = New System.Drawing.Point(826, 376)
    Me.rb47.Name = "rb47"
    Me.rb47.Size = New System.Drawing.Size(14, 13)
    Me.rb47.TabIndex = 135
    Me.rb47.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb47, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb47.UseVisualStyleBackColor = False
    '
    'rb46
    '
    Me.rb46.AutoSize = True
    Me.rb46.BackColor = System.Drawing.Color.DarkBlue
    Me.rb46.Location = New System.Drawing.Point(685, 376)
    Me.rb46.Name = "rb46"
    Me.rb46.Size = New System.Drawing.Size(14, 13)
    Me.rb46.TabIndex = 134
    Me.rb46.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb46, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb46.UseVisualStyleBackColor = False
    '
    'rb43
    '
    Me.rb43.AutoSize = True
    Me.rb43.BackColor = System.Drawing.Color.Navy
    Me.rb43.Location = New System.Drawing.Point(270, 376)
    Me.rb43.Name = "rb43"
    Me.rb43.Size = New System.Drawing.Size(14, 13)
    Me.rb43.TabIndex = 133
    Me.rb43.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb43, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb43.UseVisualStyleBackColor = False
    '
    'rb44
    '
    Me.rb44.AutoSize = True
    Me.rb44.BackColor = System.Drawing.Color.Navy
    Me.rb44.Location = New System.Drawing.Point(405, 376)
    Me.rb44.Name = "rb44"
    Me.rb44.Size = New System.Drawing.Size(14, 13)
    Me.rb44.TabIndex = 132
    Me.rb44.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb44, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb44.UseVisualStyleBackColor = False
    '
    'rb45
    '
    Me.rb45.AutoSize = True
    Me.rb45.BackColor = System.Drawing.Color.Navy
    Me.rb45.Location = New System.Drawing.Point(551, 376)
    Me.rb45.Name = "rb45"
    Me.rb45.Size = New System.Drawing.Size(14, 13)
    Me.rb45.TabIndex = 131
    Me.rb45.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb45, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb45.UseVisualStyleBackColor = False
    '
    'rb42
    '
    Me.rb42.AutoSize = True
    Me.rb42.BackColor = System.Drawing.Color.Navy
    Me.rb42.Location = New System.Drawing.Point(126, 376)
    Me.rb42.Name = "rb42"
    Me.rb42.Size = New System.Drawing.Size(14, 13)
    Me.rb42.TabIndex = 130
    Me.rb42.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb42, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb42.UseVisualStyleBackColor = False
    '
    'rb41
    '
    Me.rb41.AutoSize = True
    Me.rb41.BackColor = System.Drawing.Color.Blue
    Me.rb41.Location = New System.Drawing.Point(21, 376)
    Me.rb41.Name = "rb41"
    Me.rb41.Size = New System.Drawing.Size(14, 13)
    Me.rb41.TabIndex = 129
    Me.rb41.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb41, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb41.UseVisualStyleBackColor = False
    '
    'rb40
    '
    Me.rb40.AutoSize = True
    Me.rb40.BackColor = System.Drawing.Color.MediumBlue
    Me.rb40.Location = New System.Drawing.Point(938, 303)
    Me.rb40.Name = "rb40"
    Me.rb40.Size = New System.Drawing.Size(14, 13)
    Me.rb40.TabIndex = 128
    Me.rb40.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb40, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb40.UseVisualStyleBackColor = False
    '
    'rb39
    '
    Me.rb39.AutoSize = True
    Me.rb39.BackColor = System.Drawing.Color.YellowGreen
    Me.rb39.Location = New System.Drawing.Point(826, 303)
    Me.rb39.Name = "rb39"
    Me.rb39.Size = New System.Drawing.Size(14, 13)
    Me.rb39.TabIndex = 127
    Me.rb39.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb39, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb39.UseVisualStyleBackColor = False
    '
    'rb38
    '
    Me.rb38.AutoSize = True
    Me.rb38.BackColor = System.Drawing.Color.MediumBlue
    Me.rb38.Location = New System.Drawing.Point(685, 303)
    Me.rb38.Name = "rb38"
    Me.rb38.Size = New System.Drawing.Size(14, 13)
    Me.rb38.TabIndex = 126
    Me.rb38.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb38, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb38.UseVisualStyleBackColor = False
    '
    'rb35
    '
    Me.rb35.AutoSize = True
    Me.rb35.BackColor = System.Drawing.Color.MediumBlue
    Me.rb35.Location = New System.Drawing.Point(270, 303)
    Me.rb35.Name = "rb35"
    Me.rb35.Size = New System.Drawing.Size(14, 13)
    Me.rb35.TabIndex = 125
    Me.rb35.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb35, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb35.UseVisualStyleBackColor = False
    '
    'rb36
    '
    Me.rb36.AutoSize = True
    Me.rb36.BackColor = System.Drawing.Color.MediumBlue
    Me.rb36.Location = New System.Drawing.Point(405, 303)
    Me.rb36.Name = "rb36"
    Me.rb36.Size = New System.Drawing.Size(14, 13)
    Me.rb36.TabIndex = 124
    Me.rb36.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb36, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb36.UseVisualStyleBackColor = False
    '
    'rb37
    '
    Me.rb37.AutoSize = True
    Me.rb37.BackColor = System.Drawing.Color.SandyBrown
    Me.rb37.Location = New System.Drawing.Point(551, 303)
    Me.rb37.Name = "rb37"
    Me.rb37.Size = New System.Drawing.Size(14, 13)
    Me.rb37.TabIndex = 123
    Me.rb37.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb37, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb37.UseVisualStyleBackColor = False
    '
    'rb34
    '
    Me.rb34.AutoSize = True
    Me.rb34.BackColor = System.Drawing.Color.MediumBlue
    Me.rb34.Location = New System.Drawing.Point(126, 303)
    Me.rb34.Name = "rb34"
    Me.rb34.Size = New System.Drawing.Size(14, 13)
    Me.rb34.TabIndex = 122
    Me.rb34.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb34, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb34.UseVisualStyleBackColor = False
    '
    'rb33
    '
    Me.rb33.AutoSize = True
    Me.rb33.BackColor = System.Drawing.Color.Blue
    Me.rb33.Location = New System.Drawing.Point(21, 303)
    Me.rb33.Name = "rb33"
    Me.rb33.Size = New System.Drawing.Size(14, 13)
    Me.rb33.TabIndex = 121
    Me.rb33.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb33, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb33.UseVisualStyleBackColor = False
    '
    'rb24
    '
    Me.rb24.AutoSize = True
    Me.rb24.BackColor = System.Drawing.Color.DarkBlue
    Me.rb24.Location = New System.Drawing.Point(938, 167)
    Me.rb24.Name = "rb24"
    Me.rb24.Size = New System.Drawing.Size(14, 13)
    Me.rb24.TabIndex = 112
    Me.rb24.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb24, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb24.UseVisualStyleBackColor = False
    '
    'rb23
    '
    Me.rb23.AutoSize = True
    Me.rb23.BackColor = System.Drawing.Color.MediumBlue
    Me.rb23.Location = New System.Drawing.Point(826, 167)
    Me.rb23.Name = "rb23"
    Me.rb23.Size = New System.Drawing.Size(14, 13)
    Me.rb23.TabIndex = 111
    Me.rb23.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb23, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb23.UseVisualStyleBackColor = False
    '
    'rb22
    '
    Me.rb22.AutoSize = True
    Me.rb22.BackColor = System.Drawing.Color.Peru
    Me.rb22.Location = New System.Drawing.Point(685, 167)
    Me.rb22.Name = "rb22"
    Me.rb22.Size = New System.Drawing.Size(14, 13)
    Me.rb22.TabIndex = 110
    Me.rb22.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb22, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb22.UseVisualStyleBackColor = False
    '
    'rb19
    '
    Me.rb19.AutoSize = True
    Me.rb19.BackColor = System.Drawing.Color.Blue
    Me.rb19.Location = New System.Drawing.Point(270, 167)
    Me.rb19.Name = "rb19"
    Me.rb19.Size = New System.Drawing.Size(14, 13)
    Me.rb19.TabIndex = 109
    Me.rb19.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb19, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb19.UseVisualStyleBackColor = False
    '
    'rb20
    '
    Me.rb20.AutoSize = True
    Me.rb20.BackColor = System.Drawing.Color.DarkBlue
    Me.rb20.Location = New System.Drawing.Point(405, 167)
    Me.rb20.Name = "rb20"
    Me.rb20.Size = New System.Drawing.Size(14, 13)
    Me.rb20.TabIndex = 108
    Me.rb20.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb20, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb20.UseVisualStyleBackColor = False
    '
    'rb21
    '
    Me.rb21.AutoSize = True
    Me.rb21.BackColor = System.Drawing.Color.YellowGreen
    Me.rb21.Location = New System.Drawing.Point(551, 167)
    Me.rb21.Name = "rb21"
    Me.rb21.Size = New System.Drawing.Size(14, 13)
    Me.rb21.TabIndex = 107
    Me.rb21.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb21, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb21.UseVisualStyleBackColor = False
    '
    'rb18
    '
    Me.rb18.AutoSize = True
    Me.rb18.BackColor = System.Drawing.Color.DarkBlue
    Me.rb18.Location = New System.Drawing.Point(126, 167)
    Me.rb18.Name = "rb18"
    Me.rb18.Size = New System.Drawing.Size(14, 13)
    Me.rb18.TabIndex = 106
    Me.rb18.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb18, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb18.UseVisualStyleBackColor = False
    '
    'rb17
    '
    Me.rb17.AutoSize = True
    Me.rb17.BackColor = System.Drawing.Color.Blue
    Me.rb17.Location = New System.Drawing.Point(21, 167)
    Me.rb17.Name = "rb17"
    Me.rb17.Size = New System.Drawing.Size(14, 13)
    Me.rb17.TabIndex = 105
    Me.rb17.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb17, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb17.UseVisualStyleBackColor = False
    '
    'rb16
    '
    Me.rb16.AutoSize = True
    Me.rb16.BackColor = System.Drawing.Color.MidnightBlue
    Me.rb16.Location = New System.Drawing.Point(938, 98)
    Me.rb16.Name = "rb16"
    Me.rb16.Size = New System.Drawing.Size(14, 13)
    Me.rb16.TabIndex = 104
    Me.rb16.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb16, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb16.UseVisualStyleBackColor = False
    '
    'rb15
    '
    Me.rb15.AutoSize = True
    Me.rb15.BackColor = System.Drawing.Color.Olive
    Me.rb15.Location = New System.Drawing.Point(826, 98)
    Me.rb15.Name = "rb15"
    Me.rb15.Size = New System.Drawing.Size(14, 13)
    Me.rb15.TabIndex = 103
    Me.rb15.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb15, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb15.UseVisualStyleBackColor = False
    '
    'rb14
    '
    Me.rb14.AutoSize = True
    Me.rb14.BackColor = System.Drawing.Color.Olive
    Me.rb14.Location = New System.Drawing.Point(685, 98)
    Me.rb14.Name = "rb14"
    Me.rb14.Size = New System.Drawing.Size(14, 13)
    Me.rb14.TabIndex = 102
    Me.rb14.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb14, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb14.UseVisualStyleBackColor = False
    '
    'rb11
    '
    Me.rb11.AutoSize = True
    Me.rb11.BackColor = System.Drawing.Color.Olive
    Me.rb11.Location = New System.Drawing.Point(270, 98)
    Me.rb11.Name = "rb11"
    Me.rb11.Size = New System.Drawing.Size(14, 13)
    Me.rb11.TabIndex = 101
    Me.rb11.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb11, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb11.UseVisualStyleBackColor = False
    '
    'rb12
    '
    Me.rb12.AutoSize = True
    Me.rb12.BackColor = System.Drawing.Color.Navy
    Me.rb12.Location = New System.Drawing.Point(405, 98)
    Me.rb12.Name = "rb12"
    Me.rb12.Size = New System.Drawing.Size(14, 13)
    Me.rb12.TabIndex = 100
    Me.rb12.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb12, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb12.UseVisualStyleBackColor = False
    '
    'rb13
    '
    Me.rb13.AutoSize = True
    Me.rb13.BackColor = System.Drawing.Color.Olive
    Me.rb13.Location = New System.Drawing.Point(551, 98)
    Me.rb13.Name = "rb13"
    Me.rb13.Size = New System.Drawing.Size(14, 13)
    Me.rb13.TabIndex = 99
    Me.rb13.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb13, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb13.UseVisualStyleBackColor = False
    '
    'rb10
    '
    Me.rb10.AutoSize = True
    Me.rb10.BackColor = System.Drawing.Color.MidnightBlue
    Me.rb10.Location = New System.Drawing.Point(126, 98)
    Me.rb10.Name = "rb10"
    Me.rb10.Size = New System.Drawing.Size(14, 13)
    Me.rb10.TabIndex = 98
    Me.rb10.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb10, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb10.UseVisualStyleBackColor = False
    '
    'rb9
    '
    Me.rb9.AutoSize = True
    Me.rb9.BackColor = System.Drawing.Color.Blue
    Me.rb9.Location = New System.Drawing.Point(21, 98)
    Me.rb9.Name = "rb9"
    Me.rb9.Size = New System.Drawing.Size(14, 13)
    Me.rb9.TabIndex = 97
    Me.rb9.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb9, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb9.UseVisualStyleBackColor = False
    '
    'rb8
    '
    Me.rb8.AutoSize = True
    Me.rb8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb8.Location = New System.Drawing.Point(938, 28)
    Me.rb8.Name = "rb8"
    Me.rb8.Size = New System.Drawing.Size(14, 13)
    Me.rb8.TabIndex = 96
    Me.rb8.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb8, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb8.UseVisualStyleBackColor = False
    '
    'rb7
    '
    Me.rb7.AutoSize = True
    Me.rb7.BackColor = System.Drawing.Color.Silver
    Me.rb7.Location = New System.Drawing.Point(826, 26)
    Me.rb7.Name = "rb7"
    Me.rb7.Size = New System.Drawing.Size(14, 13)
    Me.rb7.TabIndex = 95
    Me.rb7.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb7, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb7.UseVisualStyleBackColor = False
    '
    'rb6
    '
    Me.rb6.AutoSize = True
    Me.rb6.BackColor = System.Drawing.Color.Navy
    Me.rb6.Location = New System.Drawing.Point(685, 26)
    Me.rb6.Name = "rb6"
    Me.rb6.Size = New System.Drawing.Size(14, 13)
    Me.rb6.TabIndex = 94
    Me.rb6.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb6, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb6.UseVisualStyleBackColor = False
    '
    'rb3
    '
    Me.rb3.AutoSize = True
    Me.rb3.BackColor = System.Drawing.Color.DarkKhaki
    Me.rb3.Location = New System.Drawing.Point(270, 26)
    Me.rb3.Name = "rb3"
    Me.rb3.Size = New System.Drawing.Size(14, 13)
    Me.rb3.TabIndex = 93
    Me.rb3.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb3, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb3.UseVisualStyleBackColor = False
    '
    'rb4
    '
    Me.rb4.AutoSize = True
    Me.rb4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb4.Location = New System.Drawing.Point(405, 26)
    Me.rb4.Name = "rb4"
    Me.rb4.Size = New System.Drawing.Size(14, 13)
    Me.rb4.TabIndex = 92
    Me.rb4.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb4, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb4.UseVisualStyleBackColor = False
    '
    'rb5
    '
    Me.rb5.AutoSize = True
    Me.rb5.BackColor = System.Drawing.Color.Navy
    Me.rb5.Location = New System.Drawing.Point(551, 26)
    Me.rb5.Name = "rb5"
    Me.rb5.Size = New System.Drawing.Size(14, 13)
    Me.rb5.TabIndex = 91
    Me.rb5.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb5, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb5.UseVisualStyleBackColor = False
    '
    'rb2
    '
    Me.rb2.AutoSize = True
    Me.rb2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb2.Location = New System.Drawing.Point(126, 26)
    Me.rb2.Name = "rb2"
    Me.rb2.Size = New System.Drawing.Size(14, 13)
    Me.rb2.TabIndex = 90
    Me.rb2.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb2, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb2.UseVisualStyleBackColor = False
    '
    'rb1
    '
    Me.rb1.AutoSize = True
    Me.rb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.rb1.Location = New System.Drawing.Point(21, 26)
    Me.rb1.Name = "rb1"
    Me.rb1.Size = New System.Drawing.Size(14, 13)
    Me.rb1.TabIndex = 89
    Me.rb1.TabStop = True
    Me.ToolTip.SetToolTip(Me.rb1, "Click activates the desired region" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the QTH-locator (old)")
    Me.rb1.UseVisualStyleBackColor = False
    '
    'Label13
    '
    Me.Label13.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label13.Location = New System.Drawing.Point(64, 0)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(2, 489)
    Me.Label13.TabIndex = 88
    '
    'Label12
    '
    Me.Label12.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label12.Location = New System.Drawing.Point(204, 0)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(2, 489)
    Me.Label12.TabIndex = 87
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label11.Location = New System.Drawing.Point(345, 0)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(2, 489)
    Me.Label11.TabIndex = 86
    '
    'Label10
    '
    Me.Label10.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label10.Location = New System.Drawing.Point(906, 1)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(2, 489)
    Me.Label10.TabIndex = 85
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label9.Location = New System.Drawing.Point(766, 1)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(2, 489)
    Me.Label9.TabIndex = 84
    '
    'Label8
    '
    Me.Label8.BackColor = System.Drawing.Color.Red
    Me.Label8.Location = New System.Drawing.Point(483, 0)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(2, 489)
    Me.Label8.TabIndex = 83
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label7.Location = New System.Drawing.Point(-1, 418)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(972, 2)
    Me.Label7.TabIndex = 82
    '
    'Label6
    '
    Me.Label6.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label6.Location = New System.Drawing.Point(-1, 347)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(972, 2)
    Me.Label6.TabIndex = 81
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label5.Location = New System.Drawing.Point(-1, 277)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(972, 2)
    Me.Label5.TabIndex = 80
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label3.Location = New System.Drawing.Point(-1, 206)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(972, 2)
    Me.Label3.TabIndex = 79
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label2.Location = New System.Drawing.Point(-1, 65)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(972, 2)
    Me.Label2.TabIndex = 78
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.Label1.Location = New System.Drawing.Point(-1, 136)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(972, 2)
    Me.Label1.TabIndex = 77
    '
    'lblL0
    '
    Me.lblL0.BackColor = System.Drawing.Color.DeepSkyBlue
    Me.lblL0.Location = New System.Drawing.Point(625, 0)
    Me.lblL0.Name = "lblL0"
    Me.lblL0.Size = New System.Drawing.Size(2, 489)
    Me.lblL0.TabIndex = 76
    '
    'lblB0
    '
    Me.lblB0.BackColor = System.Drawing.Color.Red
    Me.lblB0.Location = New System.Drawing.Point(1, 245)
    Me.lblB0.Name = "lblB0"
    Me.lblB0.Size = New System.Drawing.Size(972, 2)
    Me.lblB0.TabIndex = 75
    '
    'pbWorldMap
    '
    Me.pbWorldMap.BackColor = System.Drawing.Color.RoyalBlue
    Me.pbWorldMap.Image = CType(resources.GetObject("pbWorldMap.Image"), System.Drawing.Image)
    Me.pbWorldMap.Location = New System.Drawing.Point(0, 1)
    Me.pbWorldMap.Name = "pbWorldMap"
    Me.pbWorldMap.Size = New System.Drawing.Size(972, 489)
    Me.pbWorldMap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.pbWorldMap.TabIndex = 74
    Me.pbWorldMap.TabStop = False
    '
    'frmMap
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(972, 491)
    Me.Controls.Add(Me.lblOtherQTH)
    Me.Controls.Add(Me.lblUserQTH)
    Me.Controls.Add(Me.rb32)
    Me.Controls.Add(Me.rb31)
    Me.Controls.Add(Me.rb30)
    Me.Controls.Add(Me.rb27)
    Me.Controls.Add(Me.rb28)
    Me.Controls.Add(Me.rb29)
    Me.Controls.Add(Me.rb26)
    Me.Controls.Add(Me.rb25)
    Me.Controls.Add(Me.rb56)
    Me.Controls.Add(Me.rb55)
    Me.Controls.Add(Me.rb54)
    Me.Controls.Add(Me.rb51)
    Me.Controls.Add(Me.rb52)
    Me.Controls.Add(Me.rb53)
    Me.Controls.Add(Me.rb50)
    Me.Controls.Add(Me.rb49)
    Me.Controls.Add(Me.rb48)
    Me.Controls.Add(Me.rb47)
    Me.Controls.Add(Me.rb46)
    Me.Controls.Add(Me.rb43)
    Me.Controls.Add(Me.rb44)
    Me.Controls.Add(Me.rb45)
    Me.Controls.Add(Me.rb42)
    Me.Controls.Add(Me.rb41)
    Me.Controls.Add(Me.rb40)
    Me.Controls.Add(Me.rb39)
    Me.Controls.Add(Me.rb38)
    Me.Controls.Add(Me.rb35)
    Me.Controls.Add(Me.rb36)
    Me.Controls.Add(Me.rb37)
    Me.Controls.Add(Me.rb34)
    Me.Controls.Add(Me.rb33)
    Me.Controls.Add(Me.rb24)
    Me.Controls.Add(Me.rb23)
    Me.Controls.Add(Me.rb22)
    Me.Controls.Add(Me.rb19)
    Me.Controls.Add(Me.rb20)
    Me.Controls.Add(Me.rb21)
    Me.Controls.Add(Me.rb18)
    Me.Controls.Add(Me.rb17)
    Me.Controls.Add(Me.rb16)
    Me.Controls.Add(Me.rb15)
    Me.Controls.Add(Me.rb14)
    Me.Controls.Add(Me.rb11)
    Me.Controls.Add(Me.rb12)
    Me.Controls.Add(Me.rb13)
    Me.Controls.Add(Me.rb10)
    Me.Controls.Add(Me.rb9)
    Me.Controls.Add(Me.rb8)
    Me.Controls.Add(Me.rb7)
    Me.Controls.Add(Me.rb6)
    Me.Controls.Add(Me.rb3)
    Me.Controls.Add(Me.rb4)
    Me.Controls.Add(Me.rb5)
    Me.Controls.Add(Me.rb2)
    Me.Controls.Add(Me.rb1)
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lblL0)
    Me.Controls.Add(Me.lblB0)
    Me.Controls.Add(Me.pbWorldMap)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximumSize = New System.Drawing.Size(988, 530)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(988, 530)
    Me.Name = "FrmMap"
    Me.Text = "   QTH-Locator old (Regions)"
    CType(Me.pbWorldMap, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents lblOtherQTH As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblUserQTH As System.Windows.Forms.Label
    Friend WithEvents rb32 As System.Windows.Forms.RadioButton
    Friend WithEvents rb31 As System.Windows.Forms.RadioButton
    Friend WithEvents rb30 As System.Windows.Forms.RadioButton
    Friend WithEvents rb27 As System.Windows.Forms.RadioButton
    Friend WithEvents rb28 As System.Windows.Forms.RadioButton
    Friend WithEvents rb29 As System.Windows.Forms.RadioButton
    Friend WithEvents rb26 As System.Windows.Forms.RadioButton
    Friend WithEvents rb25 As System.Windows.Forms.RadioButton
    Friend WithEvents rb56 As System.Windows.Forms.RadioButton
    Friend WithEvents rb55 As System.Windows.Forms.RadioButton
    Friend WithEvents rb54 As System.Windows.Forms.RadioButton
    Friend WithEvents rb51 As System.Windows.Forms.RadioButton
    Friend WithEvents rb52 As System.Windows.Forms.RadioButton
    Friend WithEvents rb53 As System.Windows.Forms.RadioButton
    Friend WithEvents rb50 As System.Windows.Forms.RadioButton
    Friend WithEvents rb49 As System.Windows.Forms.RadioButton
    Friend WithEvents rb48 As System.Windows.Forms.RadioButton
    Friend WithEvents rb47 As System.Windows.Forms.RadioButton
    Friend WithEvents rb46 As System.Windows.Forms.RadioButton
    Friend WithEvents rb43 As System.Windows.Forms.RadioButton
    Friend WithEvents rb44 As System.Windows.Forms.RadioButton
    Friend WithEvents rb45 As System.Windows.Forms.RadioButton
    Friend WithEvents rb42 As System.Windows.Forms.RadioButton
    Friend WithEvents rb41 As System.Windows.Forms.RadioButton
    Friend WithEvents rb40 As System.Windows.Forms.RadioButton
    Friend WithEvents rb39 As System.Windows.Forms.RadioButton
    Friend WithEvents rb38 As System.Windows.Forms.RadioButton
    Friend WithEvents rb35 As System.Windows.Forms.RadioButton
    Friend WithEvents rb36 As System.Windows.Forms.RadioButton
    Friend WithEvents rb37 As System.Windows.Forms.RadioButton
    Friend WithEvents rb34 As System.Windows.Forms.RadioButton
    Friend WithEvents rb33 As System.Windows.Forms.RadioButton
    Friend WithEvents rb24 As System.Windows.Forms.RadioButton
    Friend WithEvents rb23 As System.Windows.Forms.RadioButton
    Friend WithEvents rb22 As System.Windows.Forms.RadioButton
    Friend WithEvents rb19 As System.Windows.Forms.RadioButton
    Friend WithEvents rb20 As System.Windows.Forms.RadioButton
    Friend WithEvents rb21 As System.Windows.Forms.RadioButton
    Friend WithEvents rb18 As System.Windows.Forms.RadioButton
    Friend WithEvents rb17 As System.Windows.Forms.RadioButton
    Friend WithEvents rb16 As System.Windows.Forms.RadioButton
    Friend WithEvents rb15 As System.Windows.Forms.RadioButton
    Friend WithEvents rb14 As System.Windows.Forms.RadioButton
    Friend WithEvents rb11 As System.Windows.Forms.RadioButton
    Friend WithEvents rb12 As System.Windows.Forms.RadioButton
    Friend WithEvents rb13 As System.Windows.Forms.RadioButton
    Friend WithEvents rb10 As System.Windows.Forms.RadioButton
    Friend WithEvents rb9 As System.Windows.Forms.RadioButton
    Friend WithEvents rb8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblL0 As System.Windows.Forms.Label
    Friend WithEvents lblB0 As System.Windows.Forms.Label
    Friend WithEvents pbWorldMap As System.Windows.Forms.PictureBox
End Class
