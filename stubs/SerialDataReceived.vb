' Stand-in for SerialPort.DataReceived, which Mono never raises on Linux: while SerialPort1 is open
' and has bytes to read, a timer calls the window's own SerialPort1_DataReceived, as the event
' would. Where the runtime isn't Mono it does nothing.
Partial Class main

    Private WithEvents monoDataReceived As New Timer With {.Interval = 5}

    Private Sub monoDataReceived_Start(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        monoDataReceived.Enabled = Type.GetType("Mono.Runtime") IsNot Nothing
    End Sub

    Private Sub monoDataReceived_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles monoDataReceived.Tick
        Try
            If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then SerialPort1_DataReceived(SerialPort1, Nothing)
        Catch ex As System.IO.IOException
            ' A port whose other end is gone raises no event; the program's next write finds it.
        End Try
    End Sub

End Class
