<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash1))
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblNO = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.lblAccept = New System.Windows.Forms.Label()
        Me.rbYes = New System.Windows.Forms.RadioButton()
        Me.txtRules = New System.Windows.Forms.TextBox()
        Me.lblCall = New System.Windows.Forms.Label()
        Me.txtCall = New System.Windows.Forms.TextBox()
        Me.rbNO = New System.Windows.Forms.RadioButton()
        Me.ApplicationTitle = New System.Windows.Forms.Label()
        Me.Copyright = New System.Windows.Forms.Label()
        Me.Version = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Timer3
        '
        Me.Timer3.Interval = 2000
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'lblNO
        '
        Me.lblNO.AutoSize = True
        Me.lblNO.BackColor = System.Drawing.Color.Transparent
        Me.lblNO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNO.ForeColor = System.Drawing.Color.AliceBlue
        Me.lblNO.Location = New System.Drawing.Point(169, 285)
        Me.lblNO.Name = "lblNO"
        Me.lblNO.Size = New System.Drawing.Size(22, 14)
        Me.lblNO.TabIndex = 27
        Me.lblNO.Text = "NO"
        Me.lblNO.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer4
        '
        Me.Timer4.Interval = 3000
        '
        'lblAccept
        '
        Me.lblAccept.AutoSize = True
        Me.lblAccept.BackColor = System.Drawing.Color.Transparent
        Me.lblAccept.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccept.ForeColor = System.Drawing.Color.AliceBlue
        Me.lblAccept.Location = New System.Drawing.Point(7, 284)
        Me.lblAccept.Name = "lblAccept"
        Me.lblAccept.Size = New System.Drawing.Size(131, 14)
        Me.lblAccept.TabIndex = 26
        Me.lblAccept.Text = "I accept the rules:  YES"
        Me.lblAccept.Visible = False
        '
        'rbYes
        '
        Me.rbYes.AutoSize = True
        Me.rbYes.BackColor = System.Drawing.Color.Transparent
        Me.rbYes.Location = New System.Drawing.Point(138, 285)
        Me.rbYes.Name = "rbYes"
        Me.rbYes.Size = New System.Drawing.Size(14, 13)
        Me.rbYes.TabIndex = 25
        Me.rbYes.TabStop = True
        Me.rbYes.UseVisualStyleBackColor = False
        Me.rbYes.Visible = False
        '
        'txtRules
        '
        Me.txtRules.Location = New System.Drawing.Point(9, 47)
        Me.txtRules.Multiline = True
        Me.txtRules.Name = "txtRules"
        Me.txtRules.ReadOnly = True
        Me.txtRules.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRules.Size = New System.Drawing.Size(197, 224)
        Me.txtRules.TabIndex = 24
        Me.txtRules.Text = resources.GetString("txtRules.Text")
        Me.txtRules.Visible = False
        '
        'lblCall
        '
        Me.lblCall.BackColor = System.Drawing.Color.Transparent
        Me.lblCall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCall.Location = New System.Drawing.Point(9, 5)
        Me.lblCall.Name = "lblCall"
        Me.lblCall.Size = New System.Drawing.Size(196, 17)
        Me.lblCall.TabIndex = 23
        Me.lblCall.Text = "Please insert your call or name:"
        Me.lblCall.Visible = False
        '
        'txtCall
        '
        Me.txtCall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCall.Location = New System.Drawing.Point(8, 22)
        Me.txtCall.Name = "txtCall"
        Me.txtCall.Size = New System.Drawing.Size(197, 20)
        Me.txtCall.TabIndex = 22
        Me.txtCall.Visible = False
        '
        'rbNO
        '
        Me.rbNO.AutoSize = True
        Me.rbNO.BackColor = System.Drawing.Color.Transparent
        Me.rbNO.Location = New System.Drawing.Point(190, 286)
        Me.rbNO.Name = "rbNO"
        Me.rbNO.Size = New System.Drawing.Size(14, 13)
        Me.rbNO.TabIndex = 28
        Me.rbNO.TabStop = True
        Me.rbNO.UseVisualStyleBackColor = False
        Me.rbNO.Visible = False
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.AutoSize = True
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ApplicationTitle.Location = New System.Drawing.Point(220, 56)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(247, 44)
        Me.ApplicationTitle.TabIndex = 29
        Me.ApplicationTitle.Text = "QTH-Locator"
        '
        'Copyright
        '
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Copyright.Location = New System.Drawing.Point(293, 258)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(163, 13)
        Me.Copyright.TabIndex = 30
        Me.Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Version
        '
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Version.Location = New System.Drawing.Point(293, 285)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(163, 13)
        Me.Version.TabIndex = 31
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSplash1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(468, 305)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Copyright)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.Controls.Add(Me.rbNO)
        Me.Controls.Add(Me.lblNO)
        Me.Controls.Add(Me.lblAccept)
        Me.Controls.Add(Me.rbYes)
        Me.Controls.Add(Me.txtRules)
        Me.Controls.Add(Me.lblCall)
        Me.Controls.Add(Me.txtCall)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents lblNO As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents lblAccept As System.Windows.Forms.Label
    Friend WithEvents rbYes As System.Windows.Forms.RadioButton
    Friend WithEvents txtRules As System.Windows.Forms.TextBox
    Friend WithEvents lblCall As System.Windows.Forms.Label
    Friend WithEvents txtCall As System.Windows.Forms.TextBox
    Friend WithEvents rbNO As System.Windows.Forms.RadioButton
    Friend WithEvents ApplicationTitle As Label
    Friend WithEvents Copyright As Label
    Friend WithEvents Version As Label
End Class
