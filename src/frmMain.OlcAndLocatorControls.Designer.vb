Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtOLC As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents CbFL12 As CheckBox
    Friend WithEvents CbEL12 As CheckBox
    Friend WithEvents BtWWLoc As Button
    Friend WithEvents LblHR As Label
    Friend WithEvents RadioButton1 As RadioButton
End Class
