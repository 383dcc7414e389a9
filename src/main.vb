Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class main
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is still disposed even if disposing the designer
        ' components throws.
        Try
            ' When disposing is False, the call comes from finalization, and the managed
            ' components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

    'When enabled, the operation timing is shown in the Debug window.
    Public debugMode As Boolean
    Private start_time As DateTime
    Private stop_time As DateTime
    Private elapsed_time As TimeSpan
    Private miss_step As Short
    ''' <summary>
    ''' VB array bounds are inclusive, so each of these buffers holds 111 Shorts, indexes 0 to 110.
    ''' The six sg buffers line up with the six analog checkboxes cbaA0, cbaA1, cbaA2, cbaA3, cbaA5
    ''' and cbaB2.
    ''' </summary>
    Private sg1Buf(110) As Short
    Private sg2Buf(110) As Short
    Private sg3Buf(110) As Short
    Private sg4Buf(110) As Short
    Private sg5Buf(110) As Short
    Private sg6Buf(110) As Short
    Private tmpBuf(110) As Short
    ''' <summary>
    ''' Field initializers run in declaration order, so this line must stay below sg1Buf. Placed
    ''' above it, sg1Buf would still be Nothing and reading its Length would throw. Two bytes a
    ''' Short give 2 * 111 = 222 bytes, the size of one 111-element Short buffer.
    ''' </summary>
    Private sz As Integer = Marshal.SizeOf(GetType(Short)) * sg1Buf.Length
    ''' <summary>
    ''' This is allocated once, when the form is constructed, and it depends on sz already being
    ''' set. The garbage collector never reclaims this unmanaged block. It stays allocated until
    ''' Marshal.FreeHGlobal is called with this pointer.
    ''' </summary>
    Private pnt As IntPtr = Marshal.AllocHGlobal(sz)
    ''' <summary>
    ''' Each of these per-pin arrays has 21 slots, indexes 0 to 20.
    ''' </summary>
    Private cmdPinType(20) As System.Windows.Forms.Button
    Private cmdPinStatus(20) As System.Windows.Forms.Button
    Private cbaPinAnalog(20) As System.Windows.Forms.CheckBox
    Private inputcheck(20) As System.Windows.Forms.CheckBox
    Private pinName(20) As String
    Private pinStatus(20) As String
    Private pinTotal As Short
    Private DPAset As Short
    Private txtBuf As String
    Private tx_step As Short
    Private rxBuf(20) As Short
    Private buf_cnt As Short
    Private rx_set As Short
    Private c As Short
    Private tx_set As Short
    'Buffer for storing command (to be sent to the connected device)
    Private modeBuf(10) As String
    Private pinBuf(10) As String
    Private typeBuf(10) As String
    Private countBuf As Short
    ''' <summary>
    ''' Eleven rows by 111 columns, so every row has the same length as the single sg buffers above.
    ''' </summary>
    Private sgBuf(10, 110) As Short
    Private x1 As Short
    Private y1 As Short
    Private x2 As Short
    Private y2 As Short
    Private scaleHeight As Integer
    Private scaleWidth As Integer
    Private graphHeight As Double
    Private graphWidth As Double
    'Analog channel scanning state
    ' analog_mode: 0 = Digital mode, 1 = Analog mode
    Private analog_mode As Short
    Private analog_channel As Short
    Private analog_channel_set As Short
    Private analogWait As Short
    Private model As String
    Private modelTmp As String
    Private timer_step As Short
    Private timer1_set As Short
    ''' <summary>
    ''' Thirteen slots, one for each input checkbox: A0, A1, A2, A3, A5, B0, B1, B2, C0, C1, C2, C6
    ''' and C7.
    ''' </summary>
    Private RecordInputSelected(12) As Boolean
    Private SaveFilename As String
    Private EnableSaveFile As Boolean
    Private SaveMode As Integer
    Private SavingFile As Boolean
    ''' <summary>
    ''' Also 13 slots, so it can be indexed in step with RecordInputSelected.
    ''' </summary>
    Private PinValue(12) As System.Windows.Forms.Button
    Private DataLength As Integer
    Private FileHeader As String
    Private TimeNow As String
    Private DoubleMaxValue As Double
    Private DoubleMinValue As Double
    Private MinMaxOffsetValue As Double
    ''' <summary>
    ''' Six slots, indexes 0 to 5, to match LabelVolt0 through LabelVolt5.
    ''' </summary>
    Private LabelVoltage(5) As System.Windows.Forms.Label
    Private PreviousScrollValue As Integer
    ''' <summary>
    ''' Hands the text read on the serial-port thread to dataUpdate on the UI thread.
    ''' </summary>
    Private Delegate Sub StringSubPointer(ByVal Buffer As String)

    ''' <summary>
    ''' Field initializers, including the unmanaged allocation, have already run by the time this
    ''' body starts. Any code that touches the designer controls must come after
    ''' InitializeComponent, because the controls are Nothing until it returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
