Imports System.IO
Imports System.Reflection
Imports QTH_Locator
Imports Program = QTH_Locator.My.MyProject

''' <summary>
''' Base of every test: the program runs in an empty working folder of its own, and its forms are
''' disposed afterwards, so the next test gets new default instances.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    ''' <summary>
    ''' The decimal separator the program takes from the current culture.
    ''' </summary>
    Protected ReadOnly DT As String = Mid(CStr(1.2), 2, 1)

    ''' <summary>
    ''' A number as the program shows it, in the current culture.
    ''' </summary>
    Protected Shared Function Num(text As String) As Double
        Return Double.Parse(text, Globalization.CultureInfo.CurrentCulture)
    End Function

    Protected Sub New()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
    End Sub

    Protected ReadOnly Property Main As frmMain
        Get
            Return Program.Forms.frmMain
        End Get
    End Property

    Protected ReadOnly Property Map As frmMap
        Get
            Return Program.Forms.frmMap
        End Get
    End Property

    Protected ReadOnly Property Settings As FrmUser
        Get
            Return Program.Forms.FrmUser
        End Get
    End Property

    Protected ReadOnly Property Splash As frmSplash1
        Get
            Return Program.Forms.frmSplash1
        End Get
    End Property

    ''' <summary>
    ''' Writes QTH-Locator.ini in the layout that the splash reads, starts the splash and waits for
    ''' the main window. flags holds the eight display flags in the file's order.
    ''' </summary>
    Protected Sub Start(Optional ownLocator As String = "JO62QM", Optional region As String = "13",
                        Optional showErrors As Boolean = False, Optional flags As String = "TTTTTTTT")
        Dim lines As New List(Of String) From {"[User]", "DL1ABC", ownLocator, "[Region]", region,
            "0", "52", "66", "40", "[Color]", "Color [Blue]", "Color [Yellow]", CStr(showErrors), DT}
        For Each f As Char In flags
            lines.Add(CStr(f = "T"c))
        Next
        lines.Add("[End of file]")
        File.WriteAllLines("QTH-Locator.ini", lines)
        Launch()
    End Sub

    ''' <summary>
    ''' Starts the splash as the program does and waits until it has opened the main window.
    ''' </summary>
    Protected Sub Launch()
        Splash.Show()
        WaitFor(Function() Main.Visible)
    End Sub

    Protected Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(15)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(condition())
    End Sub

    ''' <summary>
    ''' Types text key by key as a text box does: the box's KeyPress handlers see each key, a key
    ''' they turn into Chr(0) is dropped, backspace removes the last character.
    ''' </summary>
    Protected Shared Sub Type(box As TextBox, text As String)
        Dim onKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each key As Char In text
            Dim e As New KeyPressEventArgs(key)
            onKeyPress.Invoke(box, {e})
            If e.KeyChar = Chr(8) Then
                box.Text = Left(box.Text, Math.Max(0, Len(box.Text) - 1))
            ElseIf e.KeyChar <> Chr(0) Then
                box.Text &= e.KeyChar
            End If
        Next
    End Sub

    ''' <summary>
    ''' A mouse click on a control that has no PerformClick, such as a label or a picture box.
    ''' </summary>
    Protected Shared Sub ClickOn(target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Forms.frmHelp = Nothing
        Program.Forms.FrmTest = Nothing
        Program.Forms.FrmUser = Nothing
        Program.Forms.frmMap = Nothing
        Program.Forms.frmMain = Nothing
        Program.Forms.frmSplash1 = Nothing
    End Sub
End Class
