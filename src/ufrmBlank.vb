''' <summary>The plain base of the pages that the main window shows, such as the home page.</summary>
Public Class ufrmBlank
    Inherits Form
End Class
