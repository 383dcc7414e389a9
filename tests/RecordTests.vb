Imports System.IO

Public Class RecordTests

    ''' <summary>A file in a folder of its own: Mono's file dialog makes thumbnails of the images
    ''' in its folder on another thread, and a Save pressed meanwhile can deadlock it.</summary>
    Private Shared Function NewFile() As String
        ' Each call makes a new GUID-named folder, so no two tests, nor earlier runs, share a
        ' folder or file.
        Return Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName, "record.txt")
    End Function

    ''' <summary>
    ''' The dialog's file name is set before Start is pressed, so pressing Save in the watched Save
    ''' As dialog accepts exactly this path.
    ''' </summary>
    Private Shared Function Recording(ByVal form As iCP12_DAQ.main, ByVal file As String) As iCP12_DAQ.main
        form.SaveFileDialog1.FileName = file
        Pressing("Save", Sub() form.btRecordData.PerformClick())
        Return form
    End Function

    <Fact>
    Public Sub RecordingWritesAHeaderAndALinePerSample()
        Dim file As String = NewFile()
        Using standIn As New StandInPort("iCP12", "A0 3.3" & vbLf & "C0 5")
            Dim form = Connected(standIn)
            ' A0 is checked in both cbaA0 and cbA0 and C0 only in cbC0; the first sample then
            ' expects A0 as a two-decimal value and C0 as 0 or 1.
            form.cbaA0.Checked = True
            form.cbA0.Checked = True
            form.cbC0.Checked = True
            ' Cancelling the Save As dialog must leave recording off and create no file.
            Pressing("Cancel", Sub() form.btRecordData.PerformClick())
            Assert.Equal("Start", form.btRecordData.Text)
            Assert.False(IO.File.Exists(file))

            Recording(form, file)
            Assert.Equal("Stop", form.btRecordData.Text)
            Assert.False(form.cbA1.Enabled)
            ' Waits for the header plus two samples, reading the file while the window keeps
            ' writing it.
            Assert.True(Pump(Function() IO.File.ReadAllLines(file).Length >= 3))
            form.btRecordData.PerformClick()
            Assert.Equal("Start", form.btRecordData.Text)
            Assert.True(form.cbA1.Enabled)

            Dim lines = IO.File.ReadAllLines(file)
            Assert.Equal("Time" & vbTab & "A0" & vbTab & "C0" & vbTab, lines(0))
            ' Inputs "A0 3.3" and "C0 5" are expected as 3.30 and 1, after a timestamp to the
            ' millisecond and with a trailing tab.
            Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}\t3\.30\t1\t$", lines(1))
            ' Runs the window for 1.2 seconds after Stop; the line count must not grow, so no
            ' sample is written once recording ends.
            Pump(Function() False, 1.2)
            Assert.Equal(lines.Length, IO.File.ReadAllLines(file).Length)
            Leave(form)
        End Using
        Directory.Delete(Path.GetDirectoryName(file), True)
    End Sub

    <Fact>
    Public Sub TheHeaderNamesTheICM12Pins()
        Dim file As String = NewFile()
        Using standIn As New StandInPort("iCM12", "R1 2")
            Dim form = Connected(standIn)
            form.cbaA1.Checked = True
            form.cbA1.Checked = True
            form.cbA3.Checked = True
            Recording(form, file)
            Assert.True(Pump(Function() IO.File.ReadAllLines(file).Length >= 2))
            form.btRecordData.PerformClick()
            Dim lines = IO.File.ReadAllLines(file)
            Assert.Equal("Time" & vbTab & "R1" & vbTab & "R3" & vbTab, lines(0))
            ' With the iCM12 model the header names R1 and R3 instead of A1 and A3; R1 reads "R1
            ' 2" as 2.00, and R3, absent from the inputs, reads 0.
            Assert.EndsWith(vbTab & "2.00" & vbTab & "0" & vbTab, lines(1))
            Leave(form)
        End Using
        Directory.Delete(Path.GetDirectoryName(file), True)
    End Sub

    <Fact>
    Public Sub After10000LinesANewFileStartsWithTheHeader()
        Dim file As String = NewFile()
        Using standIn As New StandInPort("iCP12", "A1 1")
            Dim form = Connected(standIn)
            form.cbaA1.Checked = True
            form.cbA1.Checked = True
            Recording(form, file)
            ' Sets the private count to 9999 so the file reaches the 10000-line limit within a
            ' sample or two, without waiting for that many.
            Field(form, "DataLength").SetValue(form, 9999)
            ' A changed SaveFilename shows that the window has begun a new file.
            Assert.True(Pump(Function() CStr(Field(form, "SaveFilename").GetValue(form)) <> file))
            Dim rolled As String = CStr(Field(form, "SaveFilename").GetValue(form))
            Assert.EndsWith("_DAQRecord.txt", rolled)
            ' The new file starts with a header of its own, holding only the A1 column and ending
            ' in CRLF.
            Assert.StartsWith("Time" & vbTab & "A1" & vbTab & vbCrLf, IO.File.ReadAllText(rolled))
            ' The first file keeps its header and at least one sample.
            Assert.True(IO.File.ReadAllLines(file).Length >= 2)
            form.btRecordData.PerformClick()
            Leave(form)
        End Using
        Directory.Delete(Path.GetDirectoryName(file), True)
    End Sub

End Class
