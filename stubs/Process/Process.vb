' Stand-in for Process.Start(address), whose shell execute Mono 6.8 cannot do here (it finds the
' desktop's opener and never runs it): the one member the program calls, handing the address, as
' one argument, to the desktop's opener xdg-open through the framework's real process start, as
' shell execute does on a Linux desktop.
Namespace Global.System.Diagnostics

    Friend Class Process
        Public Shared Sub Start(ByVal address As String)
            Dim info As New ProcessStartInfo("xdg-open", """" & address.Replace("""", "\""") & """") With {.UseShellExecute = False}
            GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process").GetMethod("Start", {GetType(ProcessStartInfo)}).Invoke(Nothing, {info})
        End Sub
    End Class

End Namespace
