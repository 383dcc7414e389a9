Imports System.Drawing
Imports System.Linq

Public Class GraphTests

    ''' <summary>Whether the newest sample of the graph has a pixel near the color at that level.</summary>
    Private Shared Function Traced(ByVal form As iCP12_DAQ.main, ByVal color As Color, ByVal volts As Double, ByVal bottom As Double, ByVal top As Double) As Boolean
        Dim image As Bitmap = form.pictureBox1.Image
        ' Maps volts onto a bitmap row, with the top of the range at row 0. For example, 2.5 V on
        ' a 0 to 5 range gives half the image height.
        Dim row As Integer = CInt((1 - (volts - bottom) / (top - bottom)) * image.Height)
        ' Searches three rows above and below the level, clamped to the bitmap, so rounding of the
        ' drawn line still matches.
        For y As Integer = Math.Max(0, row - 3) To Math.Min(image.Height - 1, row + 3)
            ' The column three pixels from the right edge is taken as the newest sample.
            Dim p As Color = image.GetPixel(image.Width - 3, y)
            ' Compares colors by the sum of their absolute channel differences. A pixel matches
            ' when that sum is under 90.
            If Math.Abs(CInt(p.R) - color.R) + Math.Abs(CInt(p.G) - color.G) + Math.Abs(CInt(p.B) - color.B) < 90 Then Return True
        Next
        Return False
    End Function

    <Fact>
    Public Sub CheckedChannelsShowTheirVoltagesAndDrawTheirTraces()
        Using standIn As New StandInPort("iCP12", "A0 3.3" & vbLf & "A1 1.2" & vbLf & "B2 2.5")
            Dim form = Connected(standIn)
            form.cbaA0.Checked = True
            form.cbaA1.Checked = True
            form.cbaB2.Checked = True
            Assert.True(form.gbGraph.Enabled AndAlso form.gbTimer.Enabled AndAlso form.gbRecordData.Enabled)
            Assert.Equal("On", form.cmdTypeA0.Text)
            ' Waits only on B2, whose trace is magenta. A0 and A1 are then checked at once on the
            ' same sample, in red and orange.
            Assert.True(Pump(Function() form.cmdStatusB2.Text = "2.50V" AndAlso Traced(form, Color.Magenta, 2.5, 0, 5)))
            Assert.Equal("3.30V", form.cmdStatusA0.Text)
            Assert.Equal("1.20V", form.cmdStatusA1.Text)
            Assert.True(Traced(form, Color.Red, 3.3, 0, 5))
            Assert.True(Traced(form, Color.Orange, 1.2, 0, 5))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub AnAnalogCycleSelectsAndReadsEachCheckedChannelInTurn()
        Using standIn As New StandInPort("iCP12")
            Dim form = Connected(standIn)
            form.cbaA2.Checked = True
            form.cbaA5.Checked = True
            ' One cycle starts and ends at the given command. It reads the A, B and C ports
            ' digitally, then sends a c and an r for each checked channel in turn.
            Assert.Equal({"(DPA)", "(DPB)", "(DPC)", "(AA2c)", "(AA2r)", "(AA5c)", "(AA5r)", "(DPA)"}, standIn.FullCycle("(DPA)"))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub TheICM12AnalogCycleReadsItsRPins()
        Using standIn As New StandInPort("iCM12", "R2 4")
            Dim form = Connected(standIn)
            form.cbaA2.Checked = True
            Assert.True(Pump(Function() form.cmdStatusA2.Text = "4.00V"))
            Assert.Equal({"(DPR)", "(AR2c)", "(AR2r)", "(DPR)"}, standIn.FullCycle("(DPR)"))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub UncheckingTheLastChannelReturnsToDigitalMode()
        Using standIn As New StandInPort("iCP12", "A3 5")
            Dim form = Connected(standIn)
            form.cbaA3.Checked = True
            Assert.True(Pump(Function() form.cmdStatusA3.Text = "5.00V"))
            form.cbaA3.Checked = False
            Assert.Equal("Input", form.cmdTypeA3.Text)
            Assert.False(form.gbGraph.Enabled OrElse form.gbTimer.Enabled OrElse form.gbRecordData.Enabled)
            Assert.True(Pump(Function() form.cmdStatusA3.Text = "High"))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub TypeButtonHidesAndShowsATraceAndClearAndStopWork()
        Using standIn As New StandInPort("iCP12", "A0 3")
            Dim form = Connected(standIn)
            form.cbaA0.Checked = True
            Assert.True(Pump(Function() Traced(form, Color.Red, 3, 0, 5)))
            form.cmdTypeA0.PerformClick()
            Assert.Equal("Off", form.cmdTypeA0.Text)
            ' With the trace hidden, the newest column must lose the red pixel.
            Assert.True(Pump(Function() Not Traced(form, Color.Red, 3, 0, 5)))
            form.cmdTypeA0.PerformClick()
            Assert.True(Pump(Function() Traced(form, Color.Red, 3, 0, 5)))

            form.cmdRun.PerformClick()
            Assert.Equal("STOP", form.cmdRun.Text)
            ' Clearing while stopped must leave no trace.
            form.cmdClear.PerformClick()
            Assert.False(Traced(form, Color.Red, 3, 0, 5))
            Dim frozen = form.pictureBox1.Image
            ' The condition never holds, so Pump waits its whole time. The same bitmap object
            ' afterwards shows that nothing redraws while stopped.
            Pump(Function() False, 1.2)
            Assert.Same(frozen, form.pictureBox1.Image)
            form.cmdRun.PerformClick()
            Assert.True(Pump(Function() Traced(form, Color.Red, 3, 0, 5)))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub PeriodSetRelabelsTheTimeAxisAndRefusesText()
        Using standIn As New StandInPort()
            Dim form = Connected(standIn)
            form.cbaA0.Checked = True
            form.txtPeriod.Text = "90"
            form.cmdPeriodSet.PerformClick()
            Assert.Equal("0min", form.lblSec0.Text)
            Assert.Equal("1.5m", form.lblSec1.Text)
            ' A period of 90 labels the axis in minutes (90 s is 1.5 min) and gives Timer1 an
            ' interval of 9000.
            Assert.Equal(9000, form.Timer1.Interval)
            form.txtPeriod.Text = "abc"
            Dim messages = Answering(Sub() form.cmdPeriodSet.PerformClick())
            Assert.Contains(messages, Function(m) m.Contains("Invalid Value!"))
            ' The refused text leaves the earlier labels as they were.
            Assert.Equal("1.5m", form.lblSec1.Text)
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub ScaleNarrowsTheRangeAndTheBarPansIt()
        Using standIn As New StandInPort("iCP12", "A0 1.5")
            Dim form = Connected(standIn)
            form.cbaA0.Checked = True
            form.cmdScale.PerformClick()
            Assert.True(form.TextBox1.Visible)
            Assert.Equal("5", form.TextBox1.Text)
            form.TextBox1.Text = "2"
            form.TextBox2.Text = "1"
            form.cmdScale.PerformClick()
            Assert.False(form.TextBox1.Visible)
            Assert.Equal("1.00V", form.LabelVolt0.Text)
            ' Six labels are spaced evenly from bottom 1 to top 2, so label 3 reads 1 + 3/5 = 1.6
            ' V.
            Assert.Equal("1.60V", form.LabelVolt3.Text)
            Assert.Equal("2.00V", form.LabelVolt5.Text)
            Assert.True(form.VSBGraph.Enabled)
            Assert.True(Pump(Function() Traced(form, Color.Red, 1.5, 1, 2)))

            ' Ten steps down the bar: half a volt lower, the same span.
            Dim onScroll = GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            ' ScrollBar.OnScroll is protected, so it is called by reflection to raise the Scroll
            ' event the form handles. Ten small steps move the range down 0.5 V, keeping its 1 V
            ' span.
            onScroll.Invoke(form.VSBGraph, {New ScrollEventArgs(ScrollEventType.SmallIncrement, form.VSBGraph.Value, form.VSBGraph.Value + 10)})
            Assert.Equal("0.50V", form.LabelVolt0.Text)
            Assert.Equal("1.50V", form.LabelVolt5.Text)
            Assert.True(Traced(form, Color.Red, 1.5, 0.5, 1.5))
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub ScaleRefusesATopNotAboveItsBottom()
        Using standIn As New StandInPort()
            Dim form = Connected(standIn)
            form.cbaA0.Checked = True
            form.cmdScale.PerformClick()
            form.TextBox1.Text = "1"
            form.TextBox2.Text = "2"
            ' With a top of 1 and a bottom of 2, the scale is refused: the box stays open, the
            ' range stays 0 to 5 and the bar stays disabled.
            Dim messages = Answering(Sub() form.cmdScale.PerformClick())
            Assert.Contains(messages, Function(m) m.Contains("Invalid Value!"))
            Assert.True(form.TextBox1.Visible)
            Assert.Equal("5.00V", form.LabelVolt5.Text)
            Assert.False(form.VSBGraph.Enabled)
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub DbgOpensTheDebugWindowWithLiveCounters()
        Using standIn As New StandInPort()
            Dim form = Connected(standIn)
            form.cbaA0.Checked = True
            form.txtPeriod.Text = "dbg"
            form.cmdPeriodSet.PerformClick()
            Dim debug = iCP12_DAQ.My.MyProject.Forms.Debug
            Assert.True(debug.Visible)
            ' Entering dbg opens the debug window instead of setting a period, and the period box
            ' is reset to 5.
            Assert.Equal("5", form.txtPeriod.Text)
            ' The debug window's first control shows the first counter as its elapsed time.
            ' Waiting for the counter to pass 0 and for the text to match shows that the window
            ' updates live.
            Assert.True(Pump(Function() debug.counterValues(0) > 0 AndAlso debug.Controls(0).Text.Contains("Elapsed Time: " & debug.counterValues(0))))
            Assert.Contains("Timer1 error: ", debug.Controls(0).Text)
            debug.Close()
            Leave(form)
        End Using
    End Sub

    <Fact>
    Public Sub TheLogoAsksTheBrowserForTheSite()
        Dim bin As String = IO.Path.Combine(IO.Path.GetTempPath(), "browser" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(bin)
        ' A script named xdg-open writes its arguments to a file named asked. It sits first on
        ' PATH, so the call in ShellOpen under Mono reaches it.
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > " & bin & "/asked" & vbLf)
        Process.Start("chmod", "+x " & bin & "/xdg-open").WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            Dim form = OpenMain()
            Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            ' Control.OnClick is protected, so it is invoked by reflection to raise the logo's
            ' Click event.
            onClick.Invoke(form.picbox_logo, {EventArgs.Empty})
            Assert.True(Pump(Function() IO.File.Exists(bin & "/asked")))
            Assert.Contains("www.daq-vendor.example", IO.File.ReadAllText(bin & "/asked"))
            Leave(form)
        Finally
            ' PATH is restored and the script folder deleted even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(bin, True)
        End Try
    End Sub

End Class
