Imports MicoLibrary.sysUtils

''' <summary>The main window: an MDI container that the home page and the forms it opens live in.</summary>
Public Class ufrmMain
    Inherits Form

    Public Sub New()
        Text = "RALBETRA - " & pubEmpNam
        IsMdiContainer = True
        WindowState = FormWindowState.Maximized
    End Sub
End Class
