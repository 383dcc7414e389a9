' Stand-in for Process.Start with a web address, which Mono fails on Linux ("Cannot find the
' specified file", even where the desktop has xdg-open): under Mono the address goes to the
' desktop's xdg-open; elsewhere Process.Start opens it as usual.
Partial Class main

    Private Shared Sub ShellOpen(ByVal address As String)
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Process.Start(address)
        Else
            Process.Start("xdg-open", address)
        End If
    End Sub

End Class
