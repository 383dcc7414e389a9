Imports System.Linq

Public Class SerialLinkTests

    <Fact>
    Public Sub ConnectingReachesTheModelAndDisconnectReturns()
        Using standIn As New StandInPort("iCM12")
            Dim form = OpenMain()
            Connect(form, standIn.Path)
            ' The model label fills in from the module's reply, so it is awaited rather than
            ' checked at once.
            Assert.True(Pump(Function() form.lblModel.Text = "iCM12"))
            Assert.True(form.gbPort.Enabled)
            Assert.Equal("Disconnect", form.cmdConnect.Text)
            ' For an iCM12, pins are labelled R0 onwards instead of A0.
            Assert.Equal("R0", form.lblA0.Text)
            Assert.False(form.Panel1.Visible)
            form.cmdConnect.PerformClick()
            Assert.False(form.SerialPort1.IsOpen)
            Assert.Equal("Connect", form.cmdConnect.Text)
            Assert.False(form.gbPort.Enabled)
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub ThePortListFollowsTheMachineAndKeepsWhatWasTyped()
        Dim form = OpenMain()
        form.cboPort.Text = "/tmp/typed"
        ' Waits up to 2.5 seconds for the list to refresh to the machine's serial ports, while the
        ' typed text is kept.
        Assert.True(Pump(Function() form.cboPort.Items.Count = IO.Ports.SerialPort.GetPortNames().Length, 2.5))
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), form.cboPort.Items.Cast(Of String)())
        Assert.Equal("/tmp/typed", form.cboPort.Text)
        Leave(form)
    End Sub

    <Fact>
    Public Sub AMissingPortIsRefused()
        Dim form = OpenMain()
        ' Connecting to a port that does not exist must raise an error box and leave the port
        ' closed.
        Dim messages = Answering(Sub() Connect(form, "/dev/no-such-port"))
        Assert.Contains(messages, Function(m) m.Contains("Port /dev/no-such-port is unavailable"))
        Assert.False(form.SerialPort1.IsOpen)
        Leave(form)
    End Sub

End Class
