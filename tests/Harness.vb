Imports System.Collections.Generic
Imports System.Linq
Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The module stand-in joined to a pseudo-terminal by socat, as the start command does; Log holds
''' each command that it received.
''' </summary>
Public Class StandInPort
    Implements IDisposable

    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "ttyDAQ" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Inputs As String = Path & ".txt"
    Public ReadOnly Log As New List(Of String)
    Private ReadOnly socat As Process

    Public Sub New(Optional ByVal model As String = "iCP12", Optional ByVal inputsText As String = "")
        File.WriteAllText(Inputs, inputsText)
        Dim standIn As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ModuleStandIn.exe")
        Dim info As New ProcessStartInfo("socat", "PTY,link=" & Path & ",raw,echo=0 ""EXEC:mono " & standIn & " " & model & " " & Inputs & """")
        info.UseShellExecute = False
        info.RedirectStandardError = True
        socat = Process.Start(info)
        AddHandler socat.ErrorDataReceived, Sub(s, e)
                                                 SyncLock Log
                                                     If e.Data IsNot Nothing Then Log.Add(e.Data)
                                                 End SyncLock
                                             End Sub
        socat.BeginErrorReadLine()
        Dim until As Date = Now.AddSeconds(10)
        Do Until File.Exists(Path) OrElse Now > until
            Thread.Sleep(20)
        Loop
    End Sub

    Public Function Commands() As String()
        SyncLock Log
            Return Log.ToArray()
        End SyncLock
    End Function

    ''' <summary>The commands of one whole scan cycle, from a start through the next start, once three have begun.</summary>
    Public Function FullCycle(ByVal start As String) As String()
        Assert.True(Pump(Function() Commands().Count(Function(c) c = start) >= 3))
        Dim seen = Commands()
        Dim last = Array.LastIndexOf(seen, start)
        Dim first = Array.LastIndexOf(seen, start, last - 1)
        Return seen.Skip(first).Take(last - first + 1).ToArray()
    End Function

    Public Function Received(ByVal command As String) As Boolean
        SyncLock Log
            Return Log.Contains(command)
        End SyncLock
    End Function

    ''' <summary>Ends the stand-in, as a module that is unplugged.</summary>
    Public Sub GoAway()
        If Not socat.HasExited Then socat.Kill()
        socat.WaitForExit()
        File.Delete(Inputs)
    End Sub

    ''' <summary>Disconnects the windows left connected, so that no test waits on their messages, and ends the stand-in.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms
            If TypeOf f Is iCP12_DAQ.main AndAlso CType(f, iCP12_DAQ.main).SerialPort1.IsOpen Then CType(f, iCP12_DAQ.main).cmdConnect.PerformClick()
        Next
        GoAway()
    End Sub
End Class

Public Module UI

    ''' <summary>Runs the window's messages until the condition holds; False if it never did.</summary>
    Public Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(5)
        Loop While Now < until
        Return False
    End Function

    ''' <summary>Runs the action, handing each window with the title that it opens to answer.</summary>
    Private Sub Watching(ByVal title As String, ByVal answer As Action(Of Form), ByVal action As Action)
        Dim watcher As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler watcher.Tick, Sub()
                                     For Each f As Form In Application.OpenForms
                                         If f.Text = title Then
                                             answer(f)
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        watcher.Start()
        action()
        watcher.Stop()
    End Sub

    ''' <summary>Runs the action, answering each message box that it opens; returns their texts.</summary>
    Public Function Answering(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Watching("Error Message:", Sub(box)
                                       texts.Add(String.Join(" ", MessageOf(box)))
                                       box.Close()
                                   End Sub, action)
        Return texts
    End Function

    ''' <summary>Runs the action, pressing the given button of each file dialog that it opens.</summary>
    Public Sub Pressing(ByVal button As String, ByVal action As Action)
        Watching("Save As", Sub(dialog)
                                For Each c As Control In dialog.Controls
                                    If TypeOf c Is Button AndAlso c.Text = button Then CType(c, Button).PerformClick()
                                Next
                            End Sub, action)
    End Sub

    Private Function MessageOf(ByVal box As Form) As IEnumerable(Of String)
        Dim found As New List(Of String)
        For Each member In box.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If member.FieldType Is GetType(String) Then found.Add(CStr(member.GetValue(box)))
        Next
        Return found
    End Function

    ''' <summary>The main window, created and shown as the program does.</summary>
    Public Function OpenMain() As iCP12_DAQ.main
        Dim form As New iCP12_DAQ.main()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The main window, connected to the stand-in, its model's reply in.</summary>
    Public Function Connected(ByVal standIn As StandInPort) As iCP12_DAQ.main
        Dim form = OpenMain()
        Connect(form, standIn.Path)
        Assert.True(Pump(Function() form.gbPort.Enabled))
        Return form
    End Function

    ''' <summary>A private field of the window, for what no control shows.</summary>
    Public Function Field(ByVal form As iCP12_DAQ.main, ByVal name As String) As Reflection.FieldInfo
        Return GetType(iCP12_DAQ.main).GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    End Function

    ''' <summary>Types the port into the Port box and presses Connect.</summary>
    Public Sub Connect(ByVal form As iCP12_DAQ.main, ByVal port As String)
        form.cboPort.Text = port
        form.cmdConnect.PerformClick()
    End Sub

    ''' <summary>Presses Disconnect when connected and hides the window, which stays open.</summary>
    Public Sub Leave(ByVal form As iCP12_DAQ.main)
        If form.SerialPort1.IsOpen Then form.cmdConnect.PerformClick()
        form.Hide()
    End Sub

End Module
