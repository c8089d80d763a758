Namespace Global.MicoLibrary

    ''' <summary>The plain dialog base; the dialogs declare their own pnlTop, pnlClient and pnlBottom.</summary>
    Public Class ufrmCommon
        Inherits Form

        Public Sub New()
            StartPosition = FormStartPosition.CenterScreen
        End Sub
    End Class

End Namespace
