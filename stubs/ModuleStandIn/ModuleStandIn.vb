' Stand-in for the data-acquisition module, a device that is not rebuilt here. It plays the module
' on its standard input and output (socat joins it to a pseudo-terminal for the program to open),
' keeps the state of its pins and answers the module's commands. What the pins see comes from a
' plain text file, read again at each request: one pin a line with its volts, as "A0 5".
' Usage: ModuleStandIn.exe [iCP12|iCM12] [inputs file]. Each command received goes to standard
' error.
Module ModuleStandIn

    Private model As String = "iCP12"
    Private inputsFile As String = ""
    Private outputPins As New HashSet(Of String)
    Private highPins As New HashSet(Of String)

    Sub Main(ByVal args As String())
        If args.Length > 0 Then model = args(0)
        If args.Length > 1 Then inputsFile = args(1)
        Dim input As Stream = Console.OpenStandardInput()
        Dim output As Stream = Console.OpenStandardOutput()
        Dim command As String = Nothing
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            If b = AscW("(") Then
                command = ""
            ElseIf b = AscW(")") AndAlso command IsNot Nothing Then
                Console.Error.WriteLine("(" & command & ")")
                Dim reply As Byte() = Text.Encoding.ASCII.GetBytes(Answer(command))
                output.Write(reply, 0, reply.Length)
                output.Flush()
                command = Nothing
            ElseIf command IsNot Nothing Then
                command &= ChrW(b)
            End If
        Loop
    End Sub

    ''' <summary>The reply to one command, without its parentheses; "" where the module says nothing.</summary>
    Function Answer(ByVal command As String) As String
        Dim ports As String = If(model = "iCM12", "R", "ABC")
        If command = "ZMD" Then Return "<ZMD:" & model & ">"
        If command = "MIN" Then
            outputPins.Clear()
            Return ""
        End If
        If command.Length = 3 AndAlso command.StartsWith("DP") AndAlso ports.Contains(command(2)) Then
            Dim bits As String = ""
            For k As Integer = 0 To 7
                bits &= If(Volts(command(2) & k) >= 2.5, "1", "0")
            Next
            Return "<" & command & bits & ">"
        End If
        If command.Length <> 4 OrElse Not ports.Contains(command(1)) Then Return ""
        Dim pin As String = command.Substring(1, 2)
        Select Case command(0) & command(3)
            Case "Ro" : outputPins.Add(pin)
            Case "Ri" : outputPins.Remove(pin)
            Case "R1" : highPins.Add(pin)
            Case "R0" : highPins.Remove(pin)
            Case "Ac" : Return "<OK>"
            Case "Ar"
                Dim reading As Integer = Math.Min(1023, CInt(Math.Floor(Volts(pin) * 1024 / 5)))
                Return "<A" & pin & "r" & reading.ToString("0000000") & ">"
        End Select
        Return ""
    End Function

    ''' <summary>What a pin sees: an output its own level, an input the volts the inputs file gives it.</summary>
    Function Volts(ByVal pin As String) As Double
        If outputPins.Contains(pin) Then Return If(highPins.Contains(pin), 5, 0)
        If inputsFile = "" OrElse Not File.Exists(inputsFile) Then Return 0
        For Each line As String In File.ReadAllLines(inputsFile)
            Dim parts As String() = line.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length = 2 AndAlso parts(0) = pin Then
                Return Double.Parse(parts(1), Globalization.CultureInfo.InvariantCulture)
            End If
        Next
        Return 0
    End Function

End Module
