' Sets up and drives the main form of a serial I/O board monitor: choosing a board model, showing
' up to six sampled channels as a graph, setting the sample period and opening or closing the
' serial link. Load selects the "iCP12" model, and SetControlArray fills the pin-indexed control
' arrays (cmdPinType, cmdPinStatus, PinValue, inputcheck, cbaPinAnalog) that other handlers index
' by pin number. Load then fills the six sample buffers, and plot_init must run before plot_graph,
' because plot_graph scales by the sizes plot_init computes. Timer2 lists serial ports only while
' disconnected, and cmdConnect_Click switches it off on connect and back on at disconnect.
' Received text is handed to dataUpdate on the UI thread.
Imports System.Drawing.Printing
Imports System.IO.Ports

Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the board model to pin labels and control arrays, and resets every pin to an input
    ''' whose status button is disabled. "iCM12" shows four pins named R0 to R3 and hides the first
    ''' analog box, "iCP12" shows thirteen slots, indexes 0 to 12. Any other model string changes
    ''' only the input checkboxes and analog boxes after the If block. If the link is open, "(MIN)"
    ''' is sent and empty_buffer is called.
    ''' </summary>
    Sub SetControlArray()
        If model = "iCM12" Then
            pinTotal = 4
            Panel1.Visible = False
            cbaA0.Visible = False
            cbaA1.Checked = False
            cbaA2.Checked = False
            cbaA3.Checked = False
            lblA0.Text = "R0"
            lblA1.Text = "R1"
            lblA2.Text = "R2"
            lblA3.Text = "R3"
            pinName(0) = "R0"
            pinName(1) = "R1"
            pinName(2) = "R2"
            pinName(3) = "R3"

            cmdTypeA0.Text = "Input"
            cmdTypeA1.Text = "Input"
            cmdTypeA2.Text = "Input"
            cmdTypeA3.Text = "Input"
            cmdPinType(0) = cmdTypeA0
            cmdPinType(1) = cmdTypeA1
            cmdPinType(2) = cmdTypeA2
            cmdPinType(3) = cmdTypeA3
            cmdStatusA0.Text = "Low"
            cmdStatusA1.Text = "Low"
            cmdStatusA2.Text = "Low"
            cmdStatusA3.Text = "Low"
            cmdPinStatus(0) = cmdStatusA0
            cmdPinStatus(1) = cmdStatusA1
            cmdPinStatus(2) = cmdStatusA2
            cmdPinStatus(3) = cmdStatusA3

            PinValue(0) = cmdStatusA0
            PinValue(1) = cmdStatusA1
            PinValue(2) = cmdStatusA2
            PinValue(3) = cmdStatusA3

            ' Only slots 0 to 3 are reset, so for "iCM12" slots 4 to 12 of cmdPinType and
            ' cmdPinStatus keep whatever earlier calls stored.
            For pin As Int16 = 0 To 3
                cmdPinType(pin).Text = "Input"
                cmdPinStatus(pin).Enabled = False
            Next
            If SerialPort1.IsOpen Then SerialPort1.Write("(MIN)")
            empty_buffer()

        ElseIf model = "iCP12" Then
            pinTotal = 12
            Panel1.Visible = True
            cbaA0.Visible = True
            lblA0.Text = "A0"
            lblA1.Text = "A1"
            lblA2.Text = "A2"
            lblA3.Text = "A3"

            pinName(0) = "A0"
            pinName(1) = "A1"
            pinName(2) = "A2"
            pinName(3) = "A3"
            pinName(4) = "A5"
            pinName(5) = "B2"
            pinName(6) = "B0"
            pinName(7) = "B1"
            pinName(8) = "C0"
            pinName(9) = "C1"
            pinName(10) = "C2"
            pinName(11) = "C6"
            pinName(12) = "C7"

            cmdPinType(0) = cmdTypeA0
            cmdPinType(1) = cmdTypeA1
            cmdPinType(2) = cmdTypeA2
            cmdPinType(3) = cmdTypeA3
            cmdPinType(4) = cmdTypeA5
            cmdPinType(5) = cmdTypeB2
            cmdPinType(6) = cmdTypeB0
            cmdPinType(7) = cmdTypeB1
            cmdPinType(8) = cmdTypeC0
            cmdPinType(9) = cmdTypeC1
            cmdPinType(10) = cmdTypeC2
            cmdPinType(11) = cmdTypeC6
            cmdPinType(12) = cmdTypeC7
            cmdPinStatus(0) = cmdStatusA0
            cmdPinStatus(1) = cmdStatusA1
            cmdPinStatus(2) = cmdStatusA2
            cmdPinStatus(3) = cmdStatusA3
            cmdPinStatus(4) = cmdStatusA5
            cmdPinStatus(5) = cmdStatusB2
            cmdPinStatus(6) = cmdStatusB0
            cmdPinStatus(7) = cmdStatusB1
            cmdPinStatus(8) = cmdStatusC0
            cmdPinStatus(9) = cmdStatusC1
            cmdPinStatus(10) = cmdStatusC2
            cmdPinStatus(11) = cmdStatusC6
            cmdPinStatus(12) = cmdStatusC7

            ' In this branch PinValue takes B0, B1, B2 for slots 5 to 7, while cmdPinStatus takes
            ' B2, B0, B1, so a slot index may reach different buttons through the two arrays.
            PinValue(0) = cmdStatusA0
            PinValue(1) = cmdStatusA1
            PinValue(2) = cmdStatusA2
            PinValue(3) = cmdStatusA3
            PinValue(4) = cmdStatusA5
            PinValue(5) = cmdStatusB0
            PinValue(6) = cmdStatusB1
            PinValue(7) = cmdStatusB2
            PinValue(8) = cmdStatusC0
            PinValue(9) = cmdStatusC1
            PinValue(10) = cmdStatusC2
            PinValue(11) = cmdStatusC6
            PinValue(12) = cmdStatusC7

            For pin As Int16 = 0 To 12
                cmdPinType(pin).Text = "Input"
                cmdPinStatus(pin).Enabled = False
            Next

            If SerialPort1.IsOpen Then SerialPort1.Write("(MIN)")
            cmdGrnLED.Text = "Off"
            cmdRedLED.Text = "Off"

            empty_buffer()
        End If
        ' Runs for either model: all thirteen input checkboxes are rebound, cleared and enabled,
        ' and the six analog boxes are cleared with analog_mode back at 0.
        inputcheck(0) = cbA0
        inputcheck(1) = cbA1
        inputcheck(2) = cbA2
        inputcheck(3) = cbA3
        inputcheck(4) = cbA5
        inputcheck(5) = cbB0
        inputcheck(6) = cbB1
        inputcheck(7) = cbB2
        inputcheck(8) = cbC0
        inputcheck(9) = cbC1
        inputcheck(10) = cbC2
        inputcheck(11) = cbC6
        inputcheck(12) = cbC7
        For pin As Int16 = 0 To 12
            inputcheck(pin).Checked = False
            inputcheck(pin).Enabled = True
        Next
        cbaPinAnalog(0) = cbaA0
        cbaPinAnalog(1) = cbaA1
        cbaPinAnalog(2) = cbaA2
        cbaPinAnalog(3) = cbaA3
        cbaPinAnalog(4) = cbaA5
        cbaPinAnalog(5) = cbaB2
        analog_mode = 0
        For i As Int16 = 0 To 5
            cbaPinAnalog(i).Checked = False
        Next

    End Sub

    ''' <summary>
    ''' Stops the timers and closes the port, ignoring any close error, then ends the process
    ''' outright. Process.Kill stops everything at once, so no code after it runs and the form does
    ''' not finish closing the normal way.
    ''' </summary>
    Private Sub main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        tx_step = 9999
        Timer1.Enabled = False
        Timer3.Enabled = False
        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()
        Catch ex As Exception
        End Try
        Process.GetCurrentProcess.Kill()
    End Sub

    Private Sub main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'model choice
        model = "iCP12" 'initial 12 IOs as input

        SetControlArray()


        ' Fills indexes 0 to 100, 101 samples per channel, which are the points plot_graph joins
        ' into 100 segments. A raw value of 1024 converts to 0 V there, so each curve starts on
        ' the bottom edge.
        For init As Int16 = 0 To 100
            sg1Buf(init) = 1024
            sg2Buf(init) = 1024
            sg3Buf(init) = 1024
            sg4Buf(init) = 1024
            sg5Buf(init) = 1024
            sg6Buf(init) = 1024
        Next

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        plot_init()
        plot_graph()

        lblSec1.Text = txtPeriod.Text + "s"
        lblSec2.Text = CDbl(txtPeriod.Text) * 2 & "s"
        lblSec3.Text = CDbl(txtPeriod.Text) * 3 & "s"
        lblSec4.Text = CDbl(txtPeriod.Text) * 4 & "s"
        lblSec5.Text = CDbl(txtPeriod.Text) * 5 & "s"
        lblSec6.Text = CDbl(txtPeriod.Text) * 6 & "s"
        lblSec7.Text = CDbl(txtPeriod.Text) * 7 & "s"
        lblSec8.Text = CDbl(txtPeriod.Text) * 8 & "s"
        lblSec9.Text = CDbl(txtPeriod.Text) * 9 & "s"
        lblSec10.Text = CDbl(txtPeriod.Text) * 10 & "s"

        SaveFilename = ""
        EnableSaveFile = False
        SavingFile = False
        gbRecordData.Enabled = False
        SaveMode = 0

        ' These bounds set the voltage window plot_graph maps onto the full box height.
        ' MinMaxOffsetValue holds their span, 5.0 here.
        DoubleMaxValue = 5.0
        DoubleMinValue = 0.0
        MinMaxOffsetValue = DoubleMaxValue - DoubleMinValue

        VSBGraph.Enabled = False
        VSBGraph.Value = 100
        VSBGraph.LargeChange = 100
        LabelVoltage(0) = LabelVolt0
        LabelVoltage(1) = LabelVolt1
        LabelVoltage(2) = LabelVolt2
        LabelVoltage(3) = LabelVolt3
        LabelVoltage(4) = LabelVolt4
        LabelVoltage(5) = LabelVolt5

        ' Names for the debug counters that are zeroed in counterValues on connect.
        My.Forms.Debug.counterNames(0) = "Elapsed Time"
        My.Forms.Debug.counterNames(1) = "Elapsed Time (Max)"
        My.Forms.Debug.counterNames(2) = "Timer1 error"
        My.Forms.Debug.counterNames(3) = "Timer3 error"
        My.Forms.Debug.counterNames(4) = "Max Click"

    End Sub

    ''' <summary>
    ''' Example: a 500 by 200 pixel box gives divisions 40 px high and 50 px wide, 5 px per sample
    ''' and about 0.195 px per AD unit. The values are taken from the box's size at the time of the
    ''' call.
    ''' </summary>
    Private Sub plot_init()
        scaleHeight = pictureBox1.Height / 5    '每大格的高，總共五大格

        scaleWidth = pictureBox1.Width / 10    '每大格的寬，總共十大格

        graphWidth = pictureBox1.Width / 100    '橫軸1個sample的長度，總共100sample

        graphHeight = pictureBox1.Height / 1024       '1 AD unit 的長度
    End Sub

    ''' <summary>
    ''' Draws a new bitmap each call: a dashed white grid of 5 by 10 divisions, then one solid
    ''' two-pixel line per channel whose type button reads "On". Only channels 0 to 5 are drawn,
    ''' each from its own buffer sg1Buf to sg6Buf and in its own colour. The bitmap then replaces
    ''' the picture box image.
    ''' </summary>
    Private Sub plot_graph()
        'create a bitmap and get its graphic context
        Dim image As New Bitmap(pictureBox1.Width, pictureBox1.Height)
        Dim graphic As Graphics = Graphics.FromImage(image)

        Dim p As New Pen(Color.Black, 1)

        'smooth graphics is nice
        graphic.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        'get a fresh start
        graphic.Clear(pictureBox1.BackColor)
        GC.Collect()
        'draw four horizontal lines from left to right
        p.Width = 1
        p.DashStyle = Drawing2D.DashStyle.Dash
        p.Color = Color.White
        For i As Integer = 1 To 4
            graphic.DrawLine(p, 0, (scaleHeight * i), pictureBox1.Width, (scaleHeight * i))
        Next

        'draw nine vertical lines from top to bottom
        For i As Integer = 1 To 9
            graphic.DrawLine(p, (scaleWidth * i), 0, (scaleWidth * i), pictureBox1.Height)
        Next

        '-------------------draw curve----------------------------------
        p.Width = 2
        p.DashStyle = Drawing2D.DashStyle.Solid
        ' Channel index n uses cmdPinType(n) for the on test and sg(n+1)Buf for the data, so the
        ' pin order set in SetControlArray decides which button controls which curve.
        For channel As Integer = 0 To 5
            If cmdPinType(channel).Text = "On" Then
                'to draw graph
                For sg_run As Integer = 0 To 99
                    x1 = sg_run
                    x2 = sg_run + 1
                    Select Case channel
                        Case 0
                            y1 = sg1Buf(sg_run)
                            y2 = sg1Buf(sg_run + 1)
                        Case 1
                            y1 = sg2Buf(sg_run)
                            y2 = sg2Buf(sg_run + 1)
                        Case 2
                            y1 = sg3Buf(sg_run)
                            y2 = sg3Buf(sg_run + 1)
                        Case 3
                            y1 = sg4Buf(sg_run)
                            y2 = sg4Buf(sg_run + 1)
                        Case 4
                            y1 = sg5Buf(sg_run)
                            y2 = sg5Buf(sg_run + 1)
                        Case 5
                            y1 = sg6Buf(sg_run)
                            y2 = sg6Buf(sg_run + 1)
                    End Select

                    ' Raw readings are inverted: a lower value means a higher voltage. Example: y1
                    ' = 256 gives (1024 − 256) / 1024 × 5 = 3.75 V, and y1 = 0 gives the full 5 V.
                    Dim volt1 As Double = ((1024 - y1) / 1024 * 5)
                    Dim volt2 As Double = ((1024 - y2) / 1024 * 5)

                    ' Level is the voltage's fraction of the DoubleMinValue to DoubleMaxValue
                    ' window. Voltages outside the window give levels below 0 or above 1, whose
                    ' rows lie outside the box.
                    Dim level1 As Double = (volt1 - DoubleMinValue) / (DoubleMaxValue - DoubleMinValue)
                    Dim level2 As Double = (volt2 - DoubleMinValue) / (DoubleMaxValue - DoubleMinValue)

                    ' Assigning the Double product to an Integer rounds to the nearest pixel.
                    ' Example: with graphWidth 5, sample 37 lands at column 185.
                    Dim column1 As Integer = (x1 * graphWidth)
                    Dim column2 As Integer = (x2 * graphWidth)

                    ' The pixel rows of the segment's two ends. Example: 2.5 V on the 0 to 5 V
                    ' range with a 200 px box gives row 100.
                    Dim row1 As Integer = ((1 - level1) * pictureBox1.Height)
                    Dim row2 As Integer = ((1 - level2) * pictureBox1.Height)
                    Select Case channel
                        Case 0
                            p.Color = Color.Red
                        Case 1
                            p.Color = Color.Orange
                        Case 2
                            p.Color = Color.Yellow
                        Case 3
                            p.Color = Color.Lime
                        Case 4
                            p.Color = Color.Blue
                        Case 5
                            p.Color = Color.Magenta
                    End Select
                    graphic.DrawLine(p, column1, row1, column2, row2)
                Next
            End If

        Next

        ' The graphics context, the pen and the bitmap that is no longer shown are released.
        graphic.Dispose()
        p.Dispose()
        ' The old image is taken before the swap and disposed only after the box holds the new
        ' one, so the box never keeps a disposed image to paint.
        Dim previous As System.Drawing.Image = pictureBox1.Image
        pictureBox1.Image = image
        If previous IsNot Nothing Then previous.Dispose()
        image = Nothing
        p = Nothing
    End Sub

    ''' <summary>
    ''' Reads the period in seconds per grid division, keeps it between 5 and 86400, sets the sample
    ''' interval and relabels the ten division lines. Any text that CDbl cannot convert jumps to
    ''' Err, which shows a message and leaves the box and the timer as they were.
    ''' </summary>
    Private Sub cmdPeriodSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPeriodSet.Click

        On Error GoTo Err
        ' Typing "dbg" turns on debugMode, opens the Debug form and then goes on with a period of
        ' 5.
        If txtPeriod.Text = "dbg" Then
            debugMode = True
            My.Forms.Debug.Show()
            txtPeriod.Text = 5
        End If

        If (CDbl(txtPeriod.Text) = 0) Or (CDbl(txtPeriod.Text) < 5) Then
            txtPeriod.Text = 5
        ElseIf (CDbl(txtPeriod.Text) > 86400) Then
            txtPeriod.Text = 86400
        End If

        ' Each division holds 10 samples, so the interval is the period divided by 10, in
        ' milliseconds. Example: 5 s gives 500 ms, and 100 samples then span 50 s. The 86400
        ' ceiling gives 8,640,000 ms.
        Timer1.Interval = CDbl(txtPeriod.Text) * 100

        If CDbl(txtPeriod.Text) < 60 Then
            lblSec0.Text = "0s"
            lblSec1.Text = txtPeriod.Text + "s"
            lblSec2.Text = CDbl(txtPeriod.Text) * 2 & "s"
            lblSec3.Text = CDbl(txtPeriod.Text) * 3 & "s"
            lblSec4.Text = CDbl(txtPeriod.Text) * 4 & "s"
            lblSec5.Text = CDbl(txtPeriod.Text) * 5 & "s"
            lblSec6.Text = CDbl(txtPeriod.Text) * 6 & "s"
            lblSec7.Text = CDbl(txtPeriod.Text) * 7 & "s"
            lblSec8.Text = CDbl(txtPeriod.Text) * 8 & "s"
            lblSec9.Text = CDbl(txtPeriod.Text) * 9 & "s"
            lblSec10.Text = CDbl(txtPeriod.Text) * 10 & "s"


        ElseIf CDbl(txtPeriod.Text) < 3600 Then
            lblSec0.Text = "0min"
            lblSec1.Text = Format(CDbl(txtPeriod.Text) * 1 / 60, "0.0") & "m"
            lblSec2.Text = Format(CDbl(txtPeriod.Text) * 2 / 60, "0.0") & "m"
            lblSec3.Text = Format(CDbl(txtPeriod.Text) * 3 / 60, "0.0") & "m"
            lblSec4.Text = Format(CDbl(txtPeriod.Text) * 4 / 60, "0.0") & "m"
            lblSec5.Text = Format(CDbl(txtPeriod.Text) * 5 / 60, "0.0") & "m"
            lblSec6.Text = Format(CDbl(txtPeriod.Text) * 6 / 60, "0.0") & "m"
            lblSec7.Text = Format(CDbl(txtPeriod.Text) * 7 / 60, "0.0") & "m"
            lblSec8.Text = Format(CDbl(txtPeriod.Text) * 8 / 60, "0.0") & "m"
            lblSec9.Text = Format(CDbl(txtPeriod.Text) * 9 / 60, "0.0") & "m"
            lblSec10.Text = Format(CDbl(txtPeriod.Text) * 10 / 60, "0.0") & "m"


        ElseIf (CDbl(txtPeriod.Text) = 3600) Or (CDbl(txtPeriod.Text) > 3600) Then
            lblSec0.Text = "0hrs"
            lblSec1.Text = Format(CDbl(txtPeriod.Text) * 1 / 3600, "0.0") & "h"
            lblSec2.Text = Format(CDbl(txtPeriod.Text) * 2 / 3600, "0.0") & "h"
            lblSec3.Text = Format(CDbl(txtPeriod.Text) * 3 / 3600, "0.0") & "h"
            lblSec4.Text = Format(CDbl(txtPeriod.Text) * 4 / 3600, "0.0") & "h"
            lblSec5.Text = Format(CDbl(txtPeriod.Text) * 5 / 3600, "0.0") & "h"
            lblSec6.Text = Format(CDbl(txtPeriod.Text) * 6 / 3600, "0.0") & "h"
            lblSec7.Text = Format(CDbl(txtPeriod.Text) * 7 / 3600, "0.0") & "h"
            lblSec8.Text = Format(CDbl(txtPeriod.Text) * 8 / 3600, "0.0") & "h"
            lblSec9.Text = Format(CDbl(txtPeriod.Text) * 9 / 3600, "0.0") & "h"
            lblSec10.Text = Format(CDbl(txtPeriod.Text) * 10 / 3600, "0.0") & "h"

        End If
        Exit Sub

Err:
        MsgBox("Invalid Value!", MsgBoxStyle.Critical, "Error Message:")

    End Sub

    ''' <summary>
    ''' Toggles the link according to whether SerialPort1 is open. Disconnecting stops Timer1 and
    ''' Timer3, closes the port, restarts the port list, disables the groups and, if recording was
    ''' on, turns it off. Connecting opens the port chosen in cboPort and resets the transfer state.
    ''' </summary>
    Private Sub cmdConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConnect.Click
        If SerialPort1.IsOpen Then
            ' Any failure while shutting down, including the Close, goes to Err0, which asks the
            ' user to reconnect. The later steps of that branch are then skipped.
            On Error GoTo Err0
            timer1_set = 0
            tx_step = 9999
            Timer1.Enabled = False
            Timer3.Enabled = False
            SerialPort1.Close()
            Timer2.Enabled = True
            cboPort.Enabled = True
            gbPort.Enabled = False
            gbGraph.Enabled = False
            gbModel.Enabled = False
            gbTimer.Enabled = False
            gbRecordData.Enabled = False
            cmdConnect.Text = "Connect"
            cmdRun.Text = "RUN"
            If btRecordData.Text = "Stop" Then
                EnableSaveFile = False
                btRecordData.Text = "Start"
                SaveMode = 0
            End If

        Else
            ' The period is taken before the port opens, so a period that is not a number leaves
            ' the link closed.
            On Error GoTo Err2
            ' The period is used as typed, without the 5 to 86400 clamp that cmdPeriodSet_Click
            ' applies.
            Timer1.Interval = CDbl(txtPeriod.Text) * 100
            ' From here every error, including one from the Write below, shows the "unavailable"
            ' message for this port name.
            On Error GoTo Err1
            SerialPort1.PortName = cboPort.Text
            ' Reads that get no data within 500 ms raise a TimeoutException.
            SerialPort1.ReadTimeout = 500
            SerialPort1.Open()
            timer1_set = 0
            ' tx_step starts at 0 on connect. Disconnect and FormClosing both set it to 9999.
            tx_step = 0

            modeBuf(0) = "0"
            modeBuf(1) = "0"
            countBuf = 0
            DPAset = 0
            analogWait = 0
            ' Per-link counters and modes are zeroed, and analog_channel is set to −1, so a new
            ' link does not carry over state from the last one.
            analog_channel = -1

            cboPort.Enabled = False
            Timer2.Enabled = False

            My.Forms.Debug.counterValues(0) = 0
            My.Forms.Debug.counterValues(1) = 0
            My.Forms.Debug.counterValues(2) = 0
            My.Forms.Debug.counterValues(3) = 0
            My.Forms.Debug.counterValues(4) = 0

            cmdConnect.Text = "Disconnect"
            ' The first command is sent only after the port opened and all state was reset.
            SerialPort1.Write("(ZMD)")

        End If
        Exit Sub
Err0:
        MsgBox("Please reconnect", MsgBoxStyle.Critical, "Error Message:")
        Exit Sub
Err1:
        MsgBox("Port " + SerialPort1.PortName + " is unavailable", MsgBoxStyle.Critical, "Error Message:")
        Exit Sub
Err2:
        ' The box gets back the period in force, since it cannot be edited while disconnected.
        txtPeriod.Text = Timer1.Interval / 100
        MsgBox("Invalid Value!", MsgBoxStyle.Critical, "Error Message:")

    End Sub

    ''' <summary>
    ''' Runs only while disconnected: keeps the list of the machine's serial ports current, and
    ''' leaves what the user typed in the box.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' GetPortNames returns the names of the machine's serial ports.
        Dim ports() As String = SerialPort.GetPortNames()
        ' With an empty list the bound is −1, giving a zero-length array, so the comparison still
        ' works.
        Dim listed(cboPort.Items.Count - 1) As Object
        cboPort.Items.CopyTo(listed, 0)
        ' The lists are compared as tab-joined strings, and the box is rebuilt only when they
        ' differ. A rebuild on every tick would keep clearing the list under the user. The same
        ' names in a new order also count as a change.
        If String.Join(vbTab, ports) <> String.Join(vbTab, listed) Then
            ' Clearing the items resets the box's text, so the typed or selected text is saved
            ' first and put back after.
            Dim typed As String = cboPort.Text
            cboPort.Items.Clear()
            cboPort.Items.AddRange(ports)
            cboPort.Text = typed
        End If
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' DataReceived is raised on a thread other than the UI thread. The text is read here with
        ' ReadExisting and then posted to dataUpdate with BeginInvoke, which does not wait for it
        ' to finish, so dataUpdate runs on the form's thread and may touch controls.
        Me.BeginInvoke(New StringSubPointer(AddressOf dataUpdate), New Object() {SerialPort1.ReadExisting()})
    End Sub

End Class
