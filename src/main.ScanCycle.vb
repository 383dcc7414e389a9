Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class main
    Inherits System.Windows.Forms.Form

    Public Sub dataUpdate(ByVal Buffer As String)
        Dim i As Short
        Dim rest As String = ""

        For i = 1 To Len(Buffer)
            'Convert 1 byte to ASCII
            c = Asc(Mid$(Buffer, i, 1))

            'Checks data range (only read data between 0 and 126, exclusive)
            If c > 0 And c < 126 Then

                'Start of a data packet resets the buffer.
                If Chr(c) = "<" Then buf_cnt = 0

                'End of a data packet.
                If Chr(c) = ">" Then rx_set = 1

                'Loads the data into buffer if there is any data available.
                If buf_cnt < 20 Then
                    rxBuf(buf_cnt) = c
                    buf_cnt = buf_cnt + 1
                End If
            End If
            ' A packet that another one follows is handled before that one is read, by a further call.
            If rx_set = 1 And InStr(i + 1, Buffer, "<") > 0 Then rest = Mid$(Buffer, i + 1) : Exit For
        Next i

        'Model report (connection check)
        If rx_set = 1 Then
            rx_set = 0
            ' The model name is taken from the five characters at positions 5-9. Receiving it
            ' enables the timers and the pin controls.
            If Chr(rxBuf(1)) = "Z" And Chr(rxBuf(2)) = "M" And Chr(rxBuf(3)) = "D" Then
                model = Chr(rxBuf(5)) & Chr(rxBuf(6)) & Chr(rxBuf(7)) & Chr(rxBuf(8)) & Chr(rxBuf(9))
                lblModel.Text = model
                Timer1.Enabled = True
                Timer3.Enabled = True
                gbPort.Enabled = True
                gbModel.Enabled = True
                SetControlArray() 'Add new pin name into the control
            End If

            'Digital port status report
            If Chr(rxBuf(1)) = "D" And Chr(rxBuf(2)) = "P" Then
                ' Pin k of a port is the character at position 4 + k. A5 is at 9, C6 and C7 are at
                ' 10 and 11, and B0, B1, B2 map to indices 6, 7, 5. Only an "A" or "R" report sets
                ' DPAset. "R" fills indices 0-3 only.
                Select Case Chr(rxBuf(3))
                    Case "A"c
                        pinStatus(0) = Chr(rxBuf(4))
                        pinStatus(1) = Chr(rxBuf(5))
                        pinStatus(2) = Chr(rxBuf(6))
                        pinStatus(3) = Chr(rxBuf(7))
                        pinStatus(4) = Chr(rxBuf(9))
                        DPAset = 1
                    Case "B"c
                        pinStatus(6) = Chr(rxBuf(4))
                        pinStatus(7) = Chr(rxBuf(5))
                        pinStatus(5) = Chr(rxBuf(6))
                    Case "C"c
                        pinStatus(8) = Chr(rxBuf(4))
                        pinStatus(9) = Chr(rxBuf(5))
                        pinStatus(10) = Chr(rxBuf(6))
                        pinStatus(11) = Chr(rxBuf(10))
                        pinStatus(12) = Chr(rxBuf(11))
                    Case "R"c
                        pinStatus(0) = Chr(rxBuf(4))
                        pinStatus(1) = Chr(rxBuf(5))
                        pinStatus(2) = Chr(rxBuf(6))
                        pinStatus(3) = Chr(rxBuf(7))
                        DPAset = 1
                End Select
            End If

            'Analog data
            Dim value As Short
            ' An analog reply has "A" first and "r" fourth. Clearing analogWait lets the scan
            ' cycle below move on, so a missing reply stalls the cycle.
            If Chr(rxBuf(1)) = "A" And Chr(rxBuf(4)) = "r" Then
                analogWait = 0
                If Chr(rxBuf(2)) = "A" Or Chr(rxBuf(2)) = "R" Then
                    'Obtain pin number (ASCII digit minus 48)
                    i = rxBuf(3) - 48

                    'Pin 5 is stored at index 4 (there is no analog Pin 4)
                    If i = 5 Then i = 4

                    'Obtain the Voltage Information (Value should be between 0000 - 1024)
                    value = (Chr(rxBuf(8)) & Chr(rxBuf(9)) & Chr(rxBuf(10)) & Chr(rxBuf(11)))

                    'Update the corresponding pin
                    cmdPinStatus(i).Text = Format((value * 5) / 1024, "0.00") & "V"

                    'Update graph buffer
                    Select Case i
                        Case 0
                            ' Stored inverted so 1024 means 0 V, the same level empty_buffer fills
                            ' with. For example, a reading of 1000 is stored as 24.
                            sg1Buf(101) = 1024 - value
                            ' These two copies shift the buffer left by one through pnt: elements
                            ' 1..110 become 0..109, so the sample written at 101 ends up at 100.
                            ' pnt must hold at least 111 shorts (222 bytes), and each sg buffer at
                            ' least 111 elements.
                            Marshal.Copy(sg1Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg1Buf, 0, 111)
                        Case 1
                            sg2Buf(101) = 1024 - value
                            Marshal.Copy(sg2Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg2Buf, 0, 111)
                        Case 2
                            sg3Buf(101) = 1024 - value
                            Marshal.Copy(sg3Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg3Buf, 0, 111)
                        Case 3
                            sg4Buf(101) = 1024 - value
                            Marshal.Copy(sg4Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg4Buf, 0, 111)
                        Case 4
                            sg5Buf(101) = 1024 - value
                            Marshal.Copy(sg5Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg5Buf, 0, 111)
                    End Select
                End If
            End If

            'Update graph buffer
            If Chr(rxBuf(2)) = "B" Then
                value = (Chr(rxBuf(8)) & Chr(rxBuf(9)) & Chr(rxBuf(10)) & Chr(rxBuf(11)))
                cmdPinStatus(5).Text = Format((value * 5) / 1024, "0.00") & "V"
                sg6Buf(101) = 1024 - value
                Marshal.Copy(sg6Buf, 1, pnt, 110)
                Marshal.Copy(pnt, sg6Buf, 0, 111)
            End If

        End If

        'Update Digital Status
        If DPAset = 1 And analogWait = 0 Then
            If analog_mode = 0 Then
                'Digital mode
                If tx_step < 4 Then
                    transmit_step()
                Else
                    If tx_step < 99 Then
                        tx_step = 0
                        DPAset = 0
                        pin_update()
                    End If
                End If
            Else
                'Analog mode
                If tx_step < 10 Then
                    transmit_step()
                Else
                    If tx_step < 99 Then
                        tx_step = 0
                        DPAset = 0
                        pin_update()

                        ' Plotting, logging and timing happen only when timer1_set is 2, and once
                        ' per completed analog cycle.
                        If timer1_set = 2 Then
                            If cmdRun.Text = "RUN" Then
                                plot_graph()
                            End If

                            If EnableSaveFile = True Then
                                StoreDataIntoFile()
                            End If

                            If debugMode = True Then
                                stop_time = Now
                                elapsed_time = stop_time.Subtract(start_time)
                                My.Forms.Debug.counterValues(0) = elapsed_time.TotalSeconds.ToString("0.000000")
                                If My.Forms.Debug.counterValues(1) < elapsed_time.TotalSeconds.ToString("0.000000") Then My.Forms.Debug.counterValues(1) = elapsed_time.TotalSeconds.ToString("0.000000")
                            End If
                            timer1_set = 0
                        End If
                    End If
                End If
            End If
        End If
        If rest <> "" Then dataUpdate(rest)
    End Sub

    'Update the current capture status of the pins inside the "pinStatus" buffer.
    Private Sub pin_update()
        ' Only Input pins are repainted. A status other than "1" or "0" leaves the button as it
        ' was.
        tx_step = 0
        For i As Short = 0 To 12
            If cmdPinType(i).Text = "Input" Then
                If pinStatus(i) = "1" Then
                    cmdPinStatus(i).Text = "High"
                    cmdPinStatus(i).BackColor = Color.Red
                ElseIf pinStatus(i) = "0" Then
                    cmdPinStatus(i).Text = "Low"
                    cmdPinStatus(i).BackColor = Color.Lime
                End If
            End If
        Next
    End Sub

    Private Sub StoreDataIntoFile()
        ' One line per call: the TimeNow text followed by each selected pin value and a tab. High
        ' becomes 1 and Low becomes 0, and a voltage such as "2.50V" is written as "2.50".
        Dim logString As String = TimeNow
        Dim innerData As String
        Dim myFile As System.IO.StreamWriter

        For i As Integer = 0 To 12
            If RecordInputSelected(i) = True Then

                If PinValue(i).Text = "High" Then
                    innerData = "1"
                ElseIf PinValue(i).Text = "Low" Then
                    innerData = "0"
                Else
                    innerData = PinValue(i).Text.Replace("V", "")
                End If
                logString = logString & innerData & vbTab
            End If
        Next

        logString = logString & vbCrLf

        ' The file is opened in append mode and closed for every line.
        myFile = New System.IO.StreamWriter(SaveFilename, True)
        myFile.Write(logString)
        myFile.Close()

        DataLength += 1

        ' After 10000 lines, a new file named with the current time is created and starts with
        ' FileHeader.
        If DataLength = 10000 Then
            DataLength = 0
            SaveFilename = My.Application.Info.DirectoryPath & "\" & Format(Now, "yyyyMMdd_HHmmss") & "_DAQRecord.txt"
            myFile = New System.IO.StreamWriter(SaveFilename, False)
            myFile.Write(FileHeader)
            myFile.Close()
        End If

    End Sub


    'Toggle Pin Type
    'Function for button "cmdType"
    Private Sub cmdPinType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTypeA5.Click, cmdTypeA3.Click, cmdTypeA2.Click, cmdTypeC7.Click, cmdTypeC6.Click, cmdTypeC2.Click, cmdTypeC1.Click, cmdTypeC0.Click, cmdTypeB2.Click, cmdTypeB1.Click, cmdTypeB0.Click, cmdTypeA0.Click, cmdTypeA1.Click
        Dim s As String = CType(sender, Button).Name
        Dim i As Short

        Select Case s
            Case cmdTypeA0.Name
                i = 0
            Case cmdTypeA1.Name
                i = 1
            Case cmdTypeA2.Name
                i = 2
            Case cmdTypeA3.Name
                i = 3
            Case cmdTypeA5.Name
                i = 4
            Case cmdTypeB2.Name
                i = 5
            Case cmdTypeB0.Name
                i = 6
            Case cmdTypeB1.Name
                i = 7
            Case cmdTypeC0.Name
                i = 8
            Case cmdTypeC1.Name
                i = 9
            Case cmdTypeC2.Name
                i = 10
            Case cmdTypeC6.Name
                i = 11
            Case cmdTypeC7.Name
                i = 12
            ' An unmatched sender leaves i at 0.
            Case Else
        End Select


        ' Indices 0-5 are the analog-capable pins. For them, "Off"/"On" toggles only change the
        ' label and send nothing.
        If i < 6 Then
            If cmdPinType(i).Text = "Input" Then
                cmdPinType(i).Text = "Output"
                cmdPinStatus(i).Enabled = True
                queue_command("R", pinName(i), "o")
                ' A pin switched to Output is shown as Low.
                cmdPinStatus(i).Text = "Low"
                cmdPinStatus(i).BackColor = Color.Lime
            ElseIf cmdPinType(i).Text = "Output" Then
                cmdPinType(i).Text = "Input"
                ' The status shown for an Input pin is refreshed by the next pin_update.
                cmdPinStatus(i).Enabled = False
                queue_command("R", pinName(i), "i")
            ElseIf cmdPinType(i).Text = "Off" Then
                cmdPinType(i).Text = "On"
            ElseIf cmdPinType(i).Text = "On" Then
                cmdPinType(i).Text = "Off"
            End If
        Else
            If cmdPinType(i).Text = "Input" Then
                cmdPinType(i).Text = "Output"
                cmdPinStatus(i).Enabled = True
                queue_command("R", pinName(i), "o")
                cmdPinStatus(i).Text = "Low"
                cmdPinStatus(i).BackColor = Color.Lime
            ElseIf cmdPinType(i).Text = "Output" Then
                cmdPinType(i).Text = "Input"
                cmdPinStatus(i).Enabled = False
                queue_command("R", pinName(i), "i")
            End If
        End If

    End Sub

    'Function for button "cmdStatus"
    Private Sub cmdPinStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStatusA0.Click, cmdStatusA1.Click, cmdStatusA2.Click, cmdStatusA5.Click, cmdStatusA3.Click, cmdStatusC7.Click, cmdStatusC6.Click, cmdStatusC2.Click, cmdStatusC1.Click, cmdStatusC0.Click, cmdStatusB2.Click, cmdStatusB1.Click, cmdStatusB0.Click
        Dim s As String = CType(sender, Button).Name
        Dim i As Short

        Select Case s
            Case cmdStatusA0.Name
                i = 0
            Case cmdStatusA1.Name
                i = 1
            Case cmdStatusA2.Name
                i = 2
            Case cmdStatusA3.Name
                i = 3
            Case cmdStatusA5.Name
                i = 4
            Case cmdStatusB2.Name
                i = 5
            Case cmdStatusB0.Name
                i = 6
            Case cmdStatusB1.Name
                i = 7
            Case cmdStatusC0.Name
                i = 8
            Case cmdStatusC1.Name
                i = 9
            Case cmdStatusC2.Name
                i = 10
            Case cmdStatusC6.Name
                i = 11
            Case cmdStatusC7.Name
                i = 12
            Case Else
        End Select

        If cmdPinStatus(i).Text = "Low" Then
            cmdPinStatus(i).Text = "High"
            cmdPinStatus(i).BackColor = Color.Red
            queue_command("R", pinName(i), "1")
        Else
            cmdPinStatus(i).Text = "Low"
            cmdPinStatus(i).BackColor = Color.Lime
            queue_command("R", pinName(i), "0")
        End If


    End Sub


    'Queue the command into buffer before transmitted to the data acquisiton module
    Private Sub queue_command(ByRef mode As String, ByRef pin As String, ByRef type As String)
        ' Commands are only queued here. countBuf is the next free slot, and nothing here checks
        ' it against the buffer size.
        modeBuf(countBuf) = mode
        pinBuf(countBuf) = pin
        typeBuf(countBuf) = type

        countBuf = countBuf + 1

        ' Debug entry 4 records the largest queue length seen.
        If My.Forms.Debug.counterValues(4) < countBuf And debugMode = True Then
            My.Forms.Debug.counterValues(4) = countBuf
        End If
    End Sub

    Private Sub send_command(ByRef mode As String, ByRef pin As String, ByRef type As String)
        If SerialPort1.IsOpen = True Then
            On Error GoTo L0
            ' Frames the command in parentheses. For example, ("R", "B4", "1") sends "(RB41)".
            SerialPort1.Write("(" & mode & pin & type & ")")
            Exit Sub
        End If

L0:
        ' A closed port or a write error stops the scan cycle, turns off Timer1 and Timer3, starts
        ' Timer2, and leaves only port selection usable.
        tx_step = 9999

        Timer1.Enabled = False
        Timer2.Enabled = True
        Timer3.Enabled = False

        cboPort.Enabled = True
        gbPort.Enabled = False
        gbGraph.Enabled = False
        gbModel.Enabled = False
        gbTimer.Enabled = False
        gbRecordData.Enabled = False

        cmdConnect.Text = "Connect"
        MsgBox("Port " & SerialPort1.PortName & " is Disconnected", MsgBoxStyle.Critical, "Error Message:")
    End Sub


    ''' <summary>
    ''' The sample clock: starts a scan cycle when none is running, stamping the time that
    ''' StoreDataIntoFile writes first on the sample's line. A tick that finds the last cycle still
    ''' running is counted as a Timer1 error.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If tx_step = 0 Then
            start_time = Now
            TimeNow = Format(start_time, "yyyy-MM-dd HH:mm:ss.fff") & vbTab
            timer1_set = 2
            tx_step = 1
            transmit_step()
        Else
            My.Forms.Debug.counterValues(2) += 1
        End If
    End Sub

    ''' <summary>
    ''' Sends the queued click commands between scan cycles and empties the queue. A tick that must
    ''' wait for a running cycle is counted as a Timer3 error.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If countBuf = 0 Then Exit Sub
        If tx_step <> 0 Then
            My.Forms.Debug.counterValues(3) += 1
            Exit Sub
        End If
        For i As Short = 0 To countBuf - 1
            send_command(modeBuf(i), pinBuf(i), typeBuf(i))
        Next
        countBuf = 0
    End Sub

    Private Sub cmdGrnLED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrnLED.Click
        If cmdGrnLED.Text = "Off" Then
            cmdGrnLED.Text = "On"
            ' The green LED is pin B4. The red LED, below, is B5.
            queue_command("R", "B4", "1")
        Else
            cmdGrnLED.Text = "Off"
            queue_command("R", "B4", "0")
        End If

    End Sub

    Private Sub cmdRedLED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRedLED.Click
        If cmdRedLED.Text = "Off" Then
            cmdRedLED.Text = "On"
            queue_command("R", "B5", "1")
        Else
            cmdRedLED.Text = "Off"
            queue_command("R", "B5", "0")
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        empty_buffer()
    End Sub

    Private Sub empty_buffer()
        ' Only elements 0-100, the plotted range, are reset to the 0 V level.
        For i As Integer = 0 To 100
            sg1Buf(i) = 1024
            sg2Buf(i) = 1024
            sg3Buf(i) = 1024
            sg4Buf(i) = 1024
            sg5Buf(i) = 1024
            sg6Buf(i) = 1024
        Next
        plot_graph()
    End Sub

    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        If cmdRun.Text = "RUN" Then
            cmdRun.Text = "STOP"
        Else
            cmdRun.Text = "RUN"
        End If

    End Sub

    ''' <summary>
    ''' One handler for the six analog checkboxes: analog_mode is 1 while any channel is checked,
    ''' and only then are the Graph, Timer and Record Data groups usable. A checked channel's Type
    ''' button reads "On", so that plot_graph draws it, and its Status button shows its voltage; an
    ''' unchecked one returns to "Input".
    ''' </summary>
    Private Sub cbaPinAnalog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbaA0.CheckedChanged, cbaA1.CheckedChanged, cbaA2.CheckedChanged, cbaA3.CheckedChanged, cbaA5.CheckedChanged, cbaB2.CheckedChanged
        Dim i As Integer = Array.IndexOf(cbaPinAnalog, sender)

        cmdPinStatus(i).Enabled = False
        If cbaPinAnalog(i).Checked Then
            cmdPinType(i).Text = "On"
        Else
            cmdPinType(i).Text = "Input"
        End If

        analog_mode = 0
        For pin As Integer = 0 To 5
            If cbaPinAnalog(pin).Checked Then analog_mode = 1
        Next
        gbGraph.Enabled = analog_mode = 1
        gbTimer.Enabled = analog_mode = 1
        gbRecordData.Enabled = analog_mode = 1
    End Sub

    ''' <summary>
    ''' Scale, and a click on any voltage label: the first click shows TextBox1 (the top of the
    ''' plotted range, in volts) and TextBox2 (its bottom); the next click applies them.
    ''' </summary>
    Private Sub cmdScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScale.Click, LabelVolt0.Click, LabelVolt1.Click, LabelVolt2.Click, LabelVolt3.Click, LabelVolt4.Click, LabelVolt5.Click
        If TextBox1.Visible = False Then
            TextBox1.Text = DoubleMaxValue
            TextBox2.Text = DoubleMinValue
            TextBox1.Visible = True
            TextBox2.Visible = True
            Exit Sub
        End If

        ' plot_graph divides by the span, so the top must be above the bottom.
        If Not IsNumeric(TextBox1.Text) OrElse Not IsNumeric(TextBox2.Text) OrElse CDbl(TextBox1.Text) <= CDbl(TextBox2.Text) Then
            MsgBox("Invalid Value!", MsgBoxStyle.Critical, "Error Message:")
            Exit Sub
        End If
        DoubleMaxValue = CDbl(TextBox1.Text)
        DoubleMinValue = CDbl(TextBox2.Text)
        MinMaxOffsetValue = DoubleMaxValue - DoubleMinValue
        TextBox1.Visible = False
        TextBox2.Visible = False

        ' The bar can pan a range narrower than 0 to 5 V; each of its 100 steps is 0.05 V.
        VSBGraph.Enabled = MinMaxOffsetValue < 5
        If VSBGraph.Enabled Then
            VSBGraph.LargeChange = Math.Max(1, CInt(MinMaxOffsetValue * 20))
            VSBGraph.Value = Math.Min(100, Math.Max(0, CInt((5 - DoubleMaxValue) * 20)))
            PreviousScrollValue = VSBGraph.Value
        End If
        show_scale()
    End Sub

    ''' <summary>
    ''' Pans the plotted range up and down within 0 to 5 V, keeping its span.
    ''' </summary>
    Private Sub VSBGraph_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VSBGraph.Scroll
        DoubleMaxValue = DoubleMaxValue + (PreviousScrollValue - e.NewValue) * 0.05
        PreviousScrollValue = e.NewValue
        DoubleMaxValue = Math.Min(5, Math.Max(MinMaxOffsetValue, DoubleMaxValue))
        DoubleMinValue = DoubleMaxValue - MinMaxOffsetValue
        show_scale()
    End Sub

    ' Relabels the voltage axis from the bottom of the plotted range to its top, and redraws.
    Private Sub show_scale()
        For i As Integer = 0 To 5
            LabelVoltage(i).Text = Format(DoubleMinValue + i * MinMaxOffsetValue / 5, "0.00") & "V"
        Next
        plot_graph()
    End Sub

    ''' <summary>
    ''' Start asks for a file, writes its header (a time column and the names of the pins chosen in
    ''' the Record boxes) and lets StoreDataIntoFile append a line per sample; Stop ends it.
    ''' </summary>
    Private Sub btRecordData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRecordData.Click
        If btRecordData.Text = "Start" Then
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            FileHeader = "Time" & vbTab
            For i As Integer = 0 To 12
                RecordInputSelected(i) = inputcheck(i).Checked
                inputcheck(i).Enabled = False
                If RecordInputSelected(i) Then
                    FileHeader = FileHeader & pinName(Array.IndexOf(cmdPinStatus, PinValue(i))) & vbTab
                End If
            Next
            FileHeader = FileHeader & vbCrLf

            SaveFilename = SaveFileDialog1.FileName
            Dim myFile As New System.IO.StreamWriter(SaveFilename, False)
            myFile.Write(FileHeader)
            myFile.Close()

            DataLength = 0
            EnableSaveFile = True
            SaveMode = 1
            btRecordData.Text = "Stop"
        Else
            EnableSaveFile = False
            SaveMode = 0
            btRecordData.Text = "Start"
            For i As Integer = 0 To 12
                inputcheck(i).Enabled = True
            Next
        End If
    End Sub

    ' The logo opens the maker's site, named in the window's title, in the desktop's browser.
    Private Sub picbox_logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picbox_logo.Click
        ShellOpen("http://www.daq-vendor.example")
    End Sub

    ''' <summary>
    ''' Sends the scan cycle's next request. Each call sends exactly one command, and its reply
    ''' brings dataUpdate back here: tx_step 1 to 3 are the digital port requests, and from 4 on
    ''' the checked analog channels are selected and read in turn, until the last read sets
    ''' tx_step to 90.
    ''' </summary>
    Private Sub transmit_step()
        Dim i As Short

        Select Case tx_step

            Case 1
                analog_channel = 0

                'Transmit Request Digital port A status
                If model = "iCM12" Then
                    send_command("D", "P", "R")
                    ' This model reports port A with a single "DPR" request. Adding 2 here and 1
                    ' below skips the port B and port C requests.
                    tx_step = tx_step + 2
                Else
                    send_command("D", "P", "A")
                End If
            Case 2
                'Transmit Request Digital port B status
                send_command("D", "P", "B")
            Case 3
                'Transmit Request Digital port C status
                send_command("D", "P", "C")
        End Select

        ' Each digital request moves on one step, so the reply to the last one finds tx_step at 4.
        If tx_step < 4 Then
            tx_step = tx_step + 1
            Exit Sub
        End If

        'Analog channel select (c) and read (r) commands

        If tx_step > 3 And tx_step < 16 And analog_mode = 1 And analog_channel < 6 Then
            If analog_channel_set = 0 Then

                'Skip channels that are not enabled, until an enabled channel is found or the value reaches 6
                i = 0
                ' Unchecked channels are skipped. If none remain, analog_channel reaches 6.
                Do While analog_channel < 6 And i = 0
                    If cbaPinAnalog(analog_channel).Checked = False Then
                        analog_channel += 1
                    Else
                        i = 1
                    End If
                Loop

                If analog_channel < 6 Then
                    'Set selected Analog Channel
                    send_command("A", pinName(analog_channel), "c")
                    analog_channel_set = 1
                Else
                    ' The channels left were unchecked since the last read, so nothing is sent:
                    ' the cycle is dropped and Timer1 starts the next one.
                    tx_step = 0
                    DPAset = 0
                End If
            Else
                'Start reading selected Analog Channel (analog_channel)
                analog_channel_set = 0
                send_command("A", pinName(analog_channel), "r")
                analogWait = 1

                ' The read of the last checked channel sets tx_step to 90: it is at least 10 and
                ' below 99, so its reply makes dataUpdate end the cycle.
                analog_channel = analog_channel + 1
                Do While analog_channel < 6 AndAlso cbaPinAnalog(analog_channel).Checked = False
                    analog_channel += 1
                Loop
                If analog_channel > 5 Then tx_step = 90
            End If

        End If
    End Sub


End Class
