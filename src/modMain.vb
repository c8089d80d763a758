Imports MicoLibrary.sysUtils

''' <summary>The start: opens the database, asks for the sign-in, then runs the main window.</summary>
Module modMain
    <STAThread()>
    Public Sub Main()
        Application.EnableVisualStyles()
        OpenConn()
        Dim frmLogin As New ufrmLogin
        If frmLogin.ShowDialog() <> DialogResult.OK Then Exit Sub
        Application.Run(New ufrmMain)
    End Sub
End Module
