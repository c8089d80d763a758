''' <summary>The designers' DataSet: the forms fill their tables into it by name.</summary>
Public Class dsLibrary
    Inherits DataSet
End Class
