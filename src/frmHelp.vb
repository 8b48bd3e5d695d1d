''' <summary>
''' Help window opened by the main window's Help button. Holds no code of its own; the help text is
''' set only in the designer part.
''' </summary>
Public Class frmHelp

End Class
