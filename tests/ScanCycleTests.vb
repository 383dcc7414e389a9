Imports System.IO
Imports System.Linq

Public Class ScanCycleTests

    ''' <summary>
    ''' Keeps only the port reads, which start with "(DP", and leaves out pin commands such as
    ''' (RC0o).
    ''' </summary>
    Private Shared Function Requests(ByVal standIn As StandInPort) As String()
        Return standIn.Commands().Where(Function(c) c.StartsWith("(DP")).ToArray()
    End Function

    <Fact>
    Public Sub InputPinsShowTheModuleAndFollowItsChanges()
        ' A0 at 5 and C7 at 2.5 read High while A1 at 2.4 reads Low, so 2.5 is High and 2.4 is
        ' Low.
        Using standIn As New StandInPort("iCP12", "A0 5" & vbLf & "C7 2.5" & vbLf & "A1 2.4")
            Dim form = Connected(standIn)
            Assert.True(Pump(Function() form.cmdStatusA0.Text = "High"))
            Assert.Equal(Drawing.Color.Red, form.cmdStatusA0.BackColor)
            Assert.Equal("High", form.cmdStatusC7.Text)
            Assert.Equal("Low", form.cmdStatusA1.Text)
            ' Rewriting the inputs file replaces every value: A0 is no longer listed and is
            ' expected to drop to Low.
            File.WriteAllText(standIn.Inputs, "A1 4")
            Assert.True(Pump(Function() form.cmdStatusA1.Text = "High", 1.5))
            Assert.Equal("Low", form.cmdStatusA0.Text)
            ' Lime is the colour for Low, and red the colour for High.
            Assert.Equal(Drawing.Color.Lime, form.cmdStatusA0.BackColor)
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub EachCycleRequestsPortsABAndCInTurn()
        Using standIn As New StandInPort("iCP12")
            Dim form = Connected(standIn)
            ' Six requests cover two full iCP12 cycles, showing the A, B, C order repeats.
            Assert.True(Pump(Function() Requests(standIn).Length >= 6, 3))
            Assert.Equal({"(DPA)", "(DPB)", "(DPC)", "(DPA)", "(DPB)", "(DPC)"}, Requests(standIn).Take(6))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub TheICM12CycleRequestsPortRAloneAndShowsPinsR0ToR3()
        ' On the iCM12, pin R2 shows on the A2 status button.
        Using standIn As New StandInPort("iCM12", "R2 5")
            Dim form = Connected(standIn)
            Assert.True(Pump(Function() form.cmdStatusA2.Text = "High"))
            Assert.True(Pump(Function() Requests(standIn).Length >= 2, 3))
            ' Every port read on this model asks for port R.
            Assert.All(Requests(standIn), Sub(r) Assert.Equal("(DPR)", r))
            ' A3 is switched to output and then driven High; the commands name port R, as (RR3o)
            ' and then (RR31).
            form.cmdTypeA3.PerformClick()
            form.cmdStatusA3.PerformClick()
            Assert.True(Pump(Function() standIn.Received("(RR31)")))
            ' The direction command was sent before the level command, so it needs no further
            ' wait.
            Assert.True(standIn.Received("(RR3o)"))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub TypeButtonSwitchesThePinBetweenInputAndOutput()
        Using standIn As New StandInPort()
            Dim form = Connected(standIn)
            ' Commands take the form "(R", port, pin, then o or i for the direction, or 1 or 0 for
            ' the level.
            form.cmdTypeC0.PerformClick()
            Assert.Equal("Output", form.cmdTypeC0.Text)
            Assert.True(form.cmdStatusC0.Enabled)
            Assert.True(Pump(Function() standIn.Received("(RC0o)")))
            form.cmdTypeC0.PerformClick()
            Assert.Equal("Input", form.cmdTypeC0.Text)
            Assert.True(Pump(Function() standIn.Received("(RC0i)")))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub StatusButtonDrivesAnOutputPinHighAndLow()
        Using standIn As New StandInPort()
            Dim form = Connected(standIn)
            ' B1 is made an output first, since its status button only drives an output pin.
            form.cmdTypeB1.PerformClick()
            form.cmdStatusB1.PerformClick()
            Assert.Equal("High", form.cmdStatusB1.Text)
            Assert.True(Pump(Function() standIn.Received("(RB11)")))
            form.cmdStatusB1.PerformClick()
            Assert.Equal("Low", form.cmdStatusB1.Text)
            Assert.True(Pump(Function() standIn.Received("(RB10)")))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub LedButtonsDrivePinsB4AndB5()
        Using standIn As New StandInPort()
            Dim form = Connected(standIn)
            ' The green LED maps to pin B4 and the red LED to B5; one press of each drives its pin
            ' to 1.
            form.cmdGrnLED.PerformClick()
            form.cmdRedLED.PerformClick()
            Assert.True(Pump(Function() standIn.Received("(RB41)") AndAlso standIn.Received("(RB51)")))
            form.cmdGrnLED.PerformClick()
            Assert.Equal("Off", form.cmdGrnLED.Text)
            Assert.True(Pump(Function() standIn.Received("(RB40)")))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub AModuleThatGoesAwayIsReportedAndTheWindowReturnsToConnect()
        Dim standIn As New StandInPort()
        Dim form = Connected(standIn)
        ' Three port reads make one full iCP12 cycle.
        Assert.True(Pump(Function() Requests(standIn).Length >= 3))
        ' The stand-in goes away between two cycles, once the reply to (DPC) is in.
        Pump(Function() False, 0.1)
        standIn.GoAway()
        ' Closes each error box while waiting for the window to fall back to Connect, and keeps
        ' the texts to check.
        Dim messages = Answering(Sub() Pump(Function() form.cmdConnect.Text = "Connect", 5))
        ' The disconnect message names the port path that was typed.
        Assert.Contains(messages, Function(m) m.Contains("Port " & standIn.Path & " is Disconnected"))
        Assert.False(form.gbPort.Enabled)
        Assert.True(form.cboPort.Enabled)
        Leave(form)
    End Sub

End Class
