''' <summary>
''' The Debug window: the main window keeps five counters here, their names in counterNames and
''' their values in counterValues, and the window shows each name with its current value while it
''' is open.
''' </summary>
Public Class Debug
    Inherits System.Windows.Forms.Form

    Public counterNames(4) As String
    Public counterValues(4) As Double

    Private lblCounters As New Label With {.Dock = DockStyle.Fill}
    Private WithEvents tmrRefresh As New Timer With {.Interval = 200}

    Public Sub New()
        Text = "Debug"
        ClientSize = New Size(300, 100)
        Controls.Add(lblCounters)
    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        Dim lines As String = ""
        For i As Integer = 0 To 4
            lines = lines & counterNames(i) & ": " & counterValues(i) & vbCrLf
        Next
        lblCounters.Text = lines
    End Sub

    Private Sub Debug_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        tmrRefresh.Enabled = Visible
        If Visible Then tmrRefresh_Tick(Me, e)
    End Sub

    ' Closing only hides the window, so that the counters and their names stay for the next dbg.
    Private Sub Debug_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
