' Starts the program: with no arguments it shows MainForm normally, with the recognized argument
' it starts in tray mode, and otherwise it exits.
Namespace App
Module EntryModule
    Public StartMinimized As Boolean = False
    ''' <summary>
    ''' Точка входа
    ''' </summary>
    <STAThread()>
    Public Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        If args.Length = 0 Then
            Dim form As New MainForm
            form.Show()
        ElseIf args(0).ToLower = ResourceStrings.GetString(2271) Then
            StartMinimized = True
            Dim form As New MainForm
            form.Show()
            form.TrayIcon.Visible = True
        Else
            End
        End If
        ' Run without a form keeps the message loop alive after MainForm closes, until
        ' Application.Exit is called.
        Application.Run()
    End Sub

End Module
End Namespace
