Imports System.IO.Ports
Partial Class main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboPort = New System.Windows.Forms.ComboBox()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.gbModel = New System.Windows.Forms.GroupBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.gbPort = New System.Windows.Forms.GroupBox()
        Me.cbaA3 = New System.Windows.Forms.CheckBox()
        Me.cbaA2 = New System.Windows.Forms.CheckBox()
        Me.cbaA1 = New System.Windows.Forms.CheckBox()
        Me.cbaA0 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbaB2 = New System.Windows.Forms.CheckBox()
        Me.cbaA5 = New System.Windows.Forms.CheckBox()
        Me.cbC7 = New System.Windows.Forms.CheckBox()
        Me.cbC6 = New System.Windows.Forms.CheckBox()
        Me.cbC2 = New System.Windows.Forms.CheckBox()
        Me.cbC1 = New System.Windows.Forms.CheckBox()
        Me.cbC0 = New System.Windows.Forms.CheckBox()
        Me.cbB2 = New System.Windows.Forms.CheckBox()
        Me.cbB1 = New System.Windows.Forms.CheckBox()
        Me.cbB0 = New System.Windows.Forms.CheckBox()
        Me.cbA5 = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmdRedLED = New System.Windows.Forms.Button()
        Me.cmdGrnLED = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdTypeC7 = New System.Windows.Forms.Button()
        Me.cmdStatusC7 = New System.Windows.Forms.Button()
        Me.cmdTypeC6 = New System.Windows.Forms.Button()
        Me.cmdStatusC6 = New System.Windows.Forms.Button()
        Me.cmdTypeC2 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdStatusC2 = New System.Windows.Forms.Button()
        Me.cmdStatusC1 = New System.Windows.Forms.Button()
        Me.cmdTypeC1 = New System.Windows.Forms.Button()
        Me.cmdStatusC0 = New System.Windows.Forms.Button()
        Me.cmdTypeC0 = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdTypeB2 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdStatusB2 = New System.Windows.Forms.Button()
        Me.cmdStatusB1 = New System.Windows.Forms.Button()
        Me.cmdTypeB1 = New System.Windows.Forms.Button()
        Me.cmdStatusB0 = New System.Windows.Forms.Button()
        Me.cmdTypeB0 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdTypeA5 = New System.Windows.Forms.Button()
        Me.cmdStatusA5 = New System.Windows.Forms.Button()
        Me.cbA3 = New System.Windows.Forms.CheckBox()
        Me.cbA2 = New System.Windows.Forms.CheckBox()
        Me.cbA1 = New System.Windows.Forms.CheckBox()
        Me.cbA0 = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmdTypeA0 = New System.Windows.Forms.Button()
        Me.cmdTypeA1 = New System.Windows.Forms.Button()
        Me.lblA3 = New System.Windows.Forms.Label()
        Me.cmdTypeA3 = New System.Windows.Forms.Button()
        Me.cmdStatusA3 = New System.Windows.Forms.Button()
        Me.cmdTypeA2 = New System.Windows.Forms.Button()
        Me.lblA2 = New System.Windows.Forms.Label()
        Me.lblA1 = New System.Windows.Forms.Label()
        Me.cmdStatusA2 = New System.Windows.Forms.Button()
        Me.cmdStatusA1 = New System.Windows.Forms.Button()
        Me.cmdStatusA0 = New System.Windows.Forms.Button()
        Me.lblA0 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.gbGraph = New System.Windows.Forms.GroupBox()
        Me.cmdScale = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.VSBGraph = New System.Windows.Forms.VScrollBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblSec10 = New System.Windows.Forms.Label()
        Me.lblSec9 = New System.Windows.Forms.Label()
        Me.lblSec8 = New System.Windows.Forms.Label()
        Me.lblSec7 = New System.Windows.Forms.Label()
        Me.lblSec6 = New System.Windows.Forms.Label()
        Me.lblSec5 = New System.Windows.Forms.Label()
        Me.lblSec4 = New System.Windows.Forms.Label()
        Me.lblSec3 = New System.Windows.Forms.Label()
        Me.lblSec2 = New System.Windows.Forms.Label()
        Me.lblSec1 = New System.Windows.Forms.Label()
        Me.lblSec0 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LabelVolt4 = New System.Windows.Forms.Label()
        Me.LabelVolt3 = New System.Windows.Forms.Label()
        Me.LabelVolt2 = New System.Windows.Forms.Label()
        Me.LabelVolt1 = New System.Windows.Forms.Label()
        Me.LabelVolt5 = New System.Windows.Forms.Label()
        Me.LabelVolt0 = New System.Windows.Forms.Label()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gbTimer = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtPeriod = New System.Windows.Forms.TextBox()
        Me.cmdPeriodSet = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.picbox_logo = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.gbRecordData = New System.Windows.Forms.GroupBox()
        Me.btRecordData = New System.Windows.Forms.Button()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.gbModel.SuspendLayout()
        Me.gbPort.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbGraph.SuspendLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTimer.SuspendLayout()
        CType(Me.picbox_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRecordData.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.ReadTimeout = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboPort)
        Me.GroupBox1.Controls.Add(Me.cmdConnect)
        Me.GroupBox1.Location = New System.Drawing.Point(266, 390)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(185, 72)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Communication"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Port:"
        '
        'cboPort
        '
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(37, 27)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(58, 21)
        Me.cboPort.TabIndex = 5
        '
        'cmdConnect
        '
        Me.cmdConnect.Location = New System.Drawing.Point(102, 25)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(76, 24)
        Me.cmdConnect.TabIndex = 3
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'gbModel
        '
        Me.gbModel.Controls.Add(Me.lblModel)
        Me.gbModel.Enabled = False
        Me.gbModel.Location = New System.Drawing.Point(457, 390)
        Me.gbModel.Name = "gbModel"
        Me.gbModel.Size = New System.Drawing.Size(93, 72)
        Me.gbModel.TabIndex = 4
        Me.gbModel.TabStop = False
        Me.gbModel.Text = "Model"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(30, 30)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(35, 13)
        Me.lblModel.TabIndex = 9
        Me.lblModel.Text = "iCP12"
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbPort
        '
        Me.gbPort.Controls.Add(Me.cbaA3)
        Me.gbPort.Controls.Add(Me.cbaA2)
        Me.gbPort.Controls.Add(Me.cbaA1)
        Me.gbPort.Controls.Add(Me.cbaA0)
        Me.gbPort.Controls.Add(Me.Label10)
        Me.gbPort.Controls.Add(Me.Panel1)
        Me.gbPort.Controls.Add(Me.cbA3)
        Me.gbPort.Controls.Add(Me.cbA2)
        Me.gbPort.Controls.Add(Me.cbA1)
        Me.gbPort.Controls.Add(Me.cbA0)
        Me.gbPort.Controls.Add(Me.Label25)
        Me.gbPort.Controls.Add(Me.cmdTypeA0)
        Me.gbPort.Controls.Add(Me.cmdTypeA1)
        Me.gbPort.Controls.Add(Me.lblA3)
        Me.gbPort.Controls.Add(Me.cmdTypeA3)
        Me.gbPort.Controls.Add(Me.cmdStatusA3)
        Me.gbPort.Controls.Add(Me.cmdTypeA2)
        Me.gbPort.Controls.Add(Me.lblA2)
        Me.gbPort.Controls.Add(Me.lblA1)
        Me.gbPort.Controls.Add(Me.cmdStatusA2)
        Me.gbPort.Controls.Add(Me.cmdStatusA1)
        Me.gbPort.Controls.Add(Me.cmdStatusA0)
        Me.gbPort.Controls.Add(Me.lblA0)
        Me.gbPort.Controls.Add(Me.Label4)
        Me.gbPort.Controls.Add(Me.Label3)
        Me.gbPort.Controls.Add(Me.Label2)
        Me.gbPort.Controls.Add(Me.ShapeContainer1)
        Me.gbPort.Enabled = False
        Me.gbPort.Location = New System.Drawing.Point(8, 4)
        Me.gbPort.Name = "gbPort"
        Me.gbPort.Size = New System.Drawing.Size(255, 458)
        Me.gbPort.TabIndex = 5
        Me.gbPort.TabStop = False
        Me.gbPort.Text = "Port"
        '
        'cbaA3
        '
        Me.cbaA3.AutoSize = True
        Me.cbaA3.Location = New System.Drawing.Point(181, 139)
        Me.cbaA3.Name = "cbaA3"
        Me.cbaA3.Size = New System.Drawing.Size(15, 14)
        Me.cbaA3.TabIndex = 69
        Me.cbaA3.UseVisualStyleBackColor = True
        '
        'cbaA2
        '
        Me.cbaA2.AutoSize = True
        Me.cbaA2.Location = New System.Drawing.Point(181, 109)
        Me.cbaA2.Name = "cbaA2"
        Me.cbaA2.Size = New System.Drawing.Size(15, 14)
        Me.cbaA2.TabIndex = 68
        Me.cbaA2.UseVisualStyleBackColor = True
        '
        'cbaA1
        '
        Me.cbaA1.AutoSize = True
        Me.cbaA1.Location = New System.Drawing.Point(181, 81)
        Me.cbaA1.Name = "cbaA1"
        Me.cbaA1.Size = New System.Drawing.Size(15, 14)
        Me.cbaA1.TabIndex = 67
        Me.cbaA1.UseVisualStyleBackColor = True
        '
        'cbaA0
        '
        Me.cbaA0.AutoSize = True
        Me.cbaA0.Location = New System.Drawing.Point(181, 52)
        Me.cbaA0.Name = "cbaA0"
        Me.cbaA0.Size = New System.Drawing.Size(15, 14)
        Me.cbaA0.TabIndex = 66
        Me.cbaA0.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(167, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "Analog"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbaB2)
        Me.Panel1.Controls.Add(Me.cbaA5)
        Me.Panel1.Controls.Add(Me.cbC7)
        Me.Panel1.Controls.Add(Me.cbC6)
        Me.Panel1.Controls.Add(Me.cbC2)
        Me.Panel1.Controls.Add(Me.cbC1)
        Me.Panel1.Controls.Add(Me.cbC0)
        Me.Panel1.Controls.Add(Me.cbB2)
        Me.Panel1.Controls.Add(Me.cbB1)
        Me.Panel1.Controls.Add(Me.cbB0)
        Me.Panel1.Controls.Add(Me.cbA5)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.cmdRedLED)
        Me.Panel1.Controls.Add(Me.cmdGrnLED)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.cmdTypeC7)
        Me.Panel1.Controls.Add(Me.cmdStatusC7)
        Me.Panel1.Controls.Add(Me.cmdTypeC6)
        Me.Panel1.Controls.Add(Me.cmdStatusC6)
        Me.Panel1.Controls.Add(Me.cmdTypeC2)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.cmdStatusC2)
        Me.Panel1.Controls.Add(Me.cmdStatusC1)
        Me.Panel1.Controls.Add(Me.cmdTypeC1)
        Me.Panel1.Controls.Add(Me.cmdStatusC0)
        Me.Panel1.Controls.Add(Me.cmdTypeC0)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.cmdTypeB2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.cmdStatusB2)
        Me.Panel1.Controls.Add(Me.cmdStatusB1)
        Me.Panel1.Controls.Add(Me.cmdTypeB1)
        Me.Panel1.Controls.Add(Me.cmdStatusB0)
        Me.Panel1.Controls.Add(Me.cmdTypeB0)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cmdTypeA5)
        Me.Panel1.Controls.Add(Me.cmdStatusA5)
        Me.Panel1.Location = New System.Drawing.Point(7, 163)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 289)
        Me.Panel1.TabIndex = 64
        '
        'cbaB2
        '
        Me.cbaB2.AutoSize = True
        Me.cbaB2.Location = New System.Drawing.Point(174, 93)
        Me.cbaB2.Name = "cbaB2"
        Me.cbaB2.Size = New System.Drawing.Size(15, 14)
        Me.cbaB2.TabIndex = 67
        Me.cbaB2.UseVisualStyleBackColor = True
        '
        'cbaA5
        '
        Me.cbaA5.AutoSize = True
        Me.cbaA5.Location = New System.Drawing.Point(174, 6)
        Me.cbaA5.Name = "cbaA5"
        Me.cbaA5.Size = New System.Drawing.Size(15, 14)
        Me.cbaA5.TabIndex = 64
        Me.cbaA5.UseVisualStyleBackColor = True
        '
        'cbC7
        '
        Me.cbC7.AutoSize = True
        Me.cbC7.Location = New System.Drawing.Point(216, 239)
        Me.cbC7.Name = "cbC7"
        Me.cbC7.Size = New System.Drawing.Size(15, 14)
        Me.cbC7.TabIndex = 63
        Me.cbC7.UseVisualStyleBackColor = True
        '
        'cbC6
        '
        Me.cbC6.AutoSize = True
        Me.cbC6.Location = New System.Drawing.Point(216, 210)
        Me.cbC6.Name = "cbC6"
        Me.cbC6.Size = New System.Drawing.Size(15, 14)
        Me.cbC6.TabIndex = 62
        Me.cbC6.UseVisualStyleBackColor = True
        '
        'cbC2
        '
        Me.cbC2.AutoSize = True
        Me.cbC2.Location = New System.Drawing.Point(216, 180)
        Me.cbC2.Name = "cbC2"
        Me.cbC2.Size = New System.Drawing.Size(15, 14)
        Me.cbC2.TabIndex = 61
        Me.cbC2.UseVisualStyleBackColor = True
        '
        'cbC1
        '
        Me.cbC1.AutoSize = True
        Me.cbC1.Location = New System.Drawing.Point(216, 152)
        Me.cbC1.Name = "cbC1"
        Me.cbC1.Size = New System.Drawing.Size(15, 14)
        Me.cbC1.TabIndex = 60
        Me.cbC1.UseVisualStyleBackColor = True
        '
        'cbC0
        '
        Me.cbC0.AutoSize = True
        Me.cbC0.Location = New System.Drawing.Point(216, 122)
        Me.cbC0.Name = "cbC0"
        Me.cbC0.Size = New System.Drawing.Size(15, 14)
        Me.cbC0.TabIndex = 59
        Me.cbC0.UseVisualStyleBackColor = True
        '
        'cbB2
        '
        Me.cbB2.AutoSize = True
        Me.cbB2.Location = New System.Drawing.Point(216, 93)
        Me.cbB2.Name = "cbB2"
        Me.cbB2.Size = New System.Drawing.Size(15, 14)
        Me.cbB2.TabIndex = 58
        Me.cbB2.UseVisualStyleBackColor = True
        '
        'cbB1
        '
        Me.cbB1.AutoSize = True
        Me.cbB1.Location = New System.Drawing.Point(216, 65)
        Me.cbB1.Name = "cbB1"
        Me.cbB1.Size = New System.Drawing.Size(15, 14)
        Me.cbB1.TabIndex = 57
        Me.cbB1.UseVisualStyleBackColor = True
        '
        'cbB0
        '
        Me.cbB0.AutoSize = True
        Me.cbB0.Location = New System.Drawing.Point(216, 35)
        Me.cbB0.Name = "cbB0"
        Me.cbB0.Size = New System.Drawing.Size(15, 14)
        Me.cbB0.TabIndex = 56
        Me.cbB0.UseVisualStyleBackColor = True
        '
        'cbA5
        '
        Me.cbA5.AutoSize = True
        Me.cbA5.Location = New System.Drawing.Point(216, 6)
        Me.cbA5.Name = "cbA5"
        Me.cbA5.Size = New System.Drawing.Size(15, 14)
        Me.cbA5.TabIndex = 55
        Me.cbA5.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 264)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(28, 13)
        Me.Label27.TabIndex = 47
        Me.Label27.Text = "LED"
        '
        'cmdRedLED
        '
        Me.cmdRedLED.BackColor = System.Drawing.Color.Red
        Me.cmdRedLED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRedLED.Location = New System.Drawing.Point(97, 261)
        Me.cmdRedLED.Name = "cmdRedLED"
        Me.cmdRedLED.Size = New System.Drawing.Size(49, 23)
        Me.cmdRedLED.TabIndex = 46
        Me.cmdRedLED.Text = "Off"
        Me.cmdRedLED.UseVisualStyleBackColor = False
        '
        'cmdGrnLED
        '
        Me.cmdGrnLED.BackColor = System.Drawing.Color.Lime
        Me.cmdGrnLED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrnLED.Location = New System.Drawing.Point(38, 261)
        Me.cmdGrnLED.Name = "cmdGrnLED"
        Me.cmdGrnLED.Size = New System.Drawing.Size(49, 23)
        Me.cmdGrnLED.TabIndex = 45
        Me.cmdGrnLED.Text = "Off"
        Me.cmdGrnLED.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 238)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "C7"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 209)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "C6"
        '
        'cmdTypeC7
        '
        Me.cmdTypeC7.Location = New System.Drawing.Point(33, 233)
        Me.cmdTypeC7.Name = "cmdTypeC7"
        Me.cmdTypeC7.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeC7.TabIndex = 42
        Me.cmdTypeC7.Text = "Input"
        Me.cmdTypeC7.UseVisualStyleBackColor = True
        '
        'cmdStatusC7
        '
        Me.cmdStatusC7.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusC7.Enabled = False
        Me.cmdStatusC7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusC7.Location = New System.Drawing.Point(97, 233)
        Me.cmdStatusC7.Name = "cmdStatusC7"
        Me.cmdStatusC7.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC7.TabIndex = 41
        Me.cmdStatusC7.Text = "Low"
        Me.cmdStatusC7.UseVisualStyleBackColor = False
        '
        'cmdTypeC6
        '
        Me.cmdTypeC6.Location = New System.Drawing.Point(33, 204)
        Me.cmdTypeC6.Name = "cmdTypeC6"
        Me.cmdTypeC6.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeC6.TabIndex = 40
        Me.cmdTypeC6.Text = "Input"
        Me.cmdTypeC6.UseVisualStyleBackColor = True
        '
        'cmdStatusC6
        '
        Me.cmdStatusC6.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusC6.Enabled = False
        Me.cmdStatusC6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusC6.Location = New System.Drawing.Point(97, 204)
        Me.cmdStatusC6.Name = "cmdStatusC6"
        Me.cmdStatusC6.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC6.TabIndex = 39
        Me.cmdStatusC6.Text = "Low"
        Me.cmdStatusC6.UseVisualStyleBackColor = False
        '
        'cmdTypeC2
        '
        Me.cmdTypeC2.Location = New System.Drawing.Point(33, 175)
        Me.cmdTypeC2.Name = "cmdTypeC2"
        Me.cmdTypeC2.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeC2.TabIndex = 38
        Me.cmdTypeC2.Text = "Input"
        Me.cmdTypeC2.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 180)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 13)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "C2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 151)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(20, 13)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "C1"
        '
        'cmdStatusC2
        '
        Me.cmdStatusC2.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusC2.Enabled = False
        Me.cmdStatusC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusC2.Location = New System.Drawing.Point(97, 175)
        Me.cmdStatusC2.Name = "cmdStatusC2"
        Me.cmdStatusC2.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC2.TabIndex = 35
        Me.cmdStatusC2.Text = "Low"
        Me.cmdStatusC2.UseVisualStyleBackColor = False
        '
        'cmdStatusC1
        '
        Me.cmdStatusC1.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusC1.Enabled = False
        Me.cmdStatusC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusC1.Location = New System.Drawing.Point(97, 146)
        Me.cmdStatusC1.Name = "cmdStatusC1"
        Me.cmdStatusC1.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC1.TabIndex = 34
        Me.cmdStatusC1.Text = "Low"
        Me.cmdStatusC1.UseVisualStyleBackColor = False
        '
        'cmdTypeC1
        '
        Me.cmdTypeC1.Location = New System.Drawing.Point(33, 146)
        Me.cmdTypeC1.Name = "cmdTypeC1"
        Me.cmdTypeC1.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeC1.TabIndex = 33
        Me.cmdTypeC1.Text = "Input"
        Me.cmdTypeC1.UseVisualStyleBackColor = True
        '
        'cmdStatusC0
        '
        Me.cmdStatusC0.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusC0.Enabled = False
        Me.cmdStatusC0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusC0.Location = New System.Drawing.Point(97, 117)
        Me.cmdStatusC0.Name = "cmdStatusC0"
        Me.cmdStatusC0.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC0.TabIndex = 32
        Me.cmdStatusC0.Text = "Low"
        Me.cmdStatusC0.UseVisualStyleBackColor = False
        '
        'cmdTypeC0
        '
        Me.cmdTypeC0.Location = New System.Drawing.Point(33, 117)
        Me.cmdTypeC0.Name = "cmdTypeC0"
        Me.cmdTypeC0.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeC0.TabIndex = 31
        Me.cmdTypeC0.Text = "Input"
        Me.cmdTypeC0.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 122)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(20, 13)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "C0"
        '
        'cmdTypeB2
        '
        Me.cmdTypeB2.Location = New System.Drawing.Point(33, 88)
        Me.cmdTypeB2.Name = "cmdTypeB2"
        Me.cmdTypeB2.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeB2.TabIndex = 29
        Me.cmdTypeB2.Text = "Input"
        Me.cmdTypeB2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "B2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "B1"
        '
        'cmdStatusB2
        '
        Me.cmdStatusB2.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusB2.Enabled = False
        Me.cmdStatusB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusB2.Location = New System.Drawing.Point(97, 88)
        Me.cmdStatusB2.Name = "cmdStatusB2"
        Me.cmdStatusB2.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusB2.TabIndex = 26
        Me.cmdStatusB2.Text = "Low"
        Me.cmdStatusB2.UseVisualStyleBackColor = False
        '
        'cmdStatusB1
        '
        Me.cmdStatusB1.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusB1.Enabled = False
        Me.cmdStatusB1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusB1.Location = New System.Drawing.Point(97, 59)
        Me.cmdStatusB1.Name = "cmdStatusB1"
        Me.cmdStatusB1.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusB1.TabIndex = 25
        Me.cmdStatusB1.Text = "Low"
        Me.cmdStatusB1.UseVisualStyleBackColor = False
        '
        'cmdTypeB1
        '
        Me.cmdTypeB1.Location = New System.Drawing.Point(33, 59)
        Me.cmdTypeB1.Name = "cmdTypeB1"
        Me.cmdTypeB1.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeB1.TabIndex = 24
        Me.cmdTypeB1.Text = "Input"
        Me.cmdTypeB1.UseVisualStyleBackColor = True
        '
        'cmdStatusB0
        '
        Me.cmdStatusB0.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusB0.Enabled = False
        Me.cmdStatusB0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusB0.Location = New System.Drawing.Point(97, 30)
        Me.cmdStatusB0.Name = "cmdStatusB0"
        Me.cmdStatusB0.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusB0.TabIndex = 23
        Me.cmdStatusB0.Text = "Low"
        Me.cmdStatusB0.UseVisualStyleBackColor = False
        '
        'cmdTypeB0
        '
        Me.cmdTypeB0.Location = New System.Drawing.Point(33, 30)
        Me.cmdTypeB0.Name = "cmdTypeB0"
        Me.cmdTypeB0.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeB0.TabIndex = 22
        Me.cmdTypeB0.Text = "Input"
        Me.cmdTypeB0.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "B0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "A5"
        '
        'cmdTypeA5
        '
        Me.cmdTypeA5.Location = New System.Drawing.Point(33, 1)
        Me.cmdTypeA5.Name = "cmdTypeA5"
        Me.cmdTypeA5.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA5.TabIndex = 18
        Me.cmdTypeA5.Text = "Input"
        Me.cmdTypeA5.UseVisualStyleBackColor = True
        '
        'cmdStatusA5
        '
        Me.cmdStatusA5.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusA5.Enabled = False
        Me.cmdStatusA5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusA5.Location = New System.Drawing.Point(97, 1)
        Me.cmdStatusA5.Name = "cmdStatusA5"
        Me.cmdStatusA5.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA5.TabIndex = 17
        Me.cmdStatusA5.Text = "Low"
        Me.cmdStatusA5.UseVisualStyleBackColor = False
        '
        'cbA3
        '
        Me.cbA3.AutoSize = True
        Me.cbA3.Location = New System.Drawing.Point(223, 139)
        Me.cbA3.Name = "cbA3"
        Me.cbA3.Size = New System.Drawing.Size(15, 14)
        Me.cbA3.TabIndex = 54
        Me.cbA3.UseVisualStyleBackColor = True
        '
        'cbA2
        '
        Me.cbA2.AutoSize = True
        Me.cbA2.Location = New System.Drawing.Point(223, 109)
        Me.cbA2.Name = "cbA2"
        Me.cbA2.Size = New System.Drawing.Size(15, 14)
        Me.cbA2.TabIndex = 53
        Me.cbA2.UseVisualStyleBackColor = True
        '
        'cbA1
        '
        Me.cbA1.AutoSize = True
        Me.cbA1.Location = New System.Drawing.Point(223, 81)
        Me.cbA1.Name = "cbA1"
        Me.cbA1.Size = New System.Drawing.Size(15, 14)
        Me.cbA1.TabIndex = 52
        Me.cbA1.UseVisualStyleBackColor = True
        '
        'cbA0
        '
        Me.cbA0.AutoSize = True
        Me.cbA0.Location = New System.Drawing.Point(223, 52)
        Me.cbA0.Name = "cbA0"
        Me.cbA0.Size = New System.Drawing.Size(15, 14)
        Me.cbA0.TabIndex = 51
        Me.cbA0.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(209, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 13)
        Me.Label25.TabIndex = 50
        Me.Label25.Text = "Record"
        '
        'cmdTypeA0
        '
        Me.cmdTypeA0.ForeColor = System.Drawing.Color.Black
        Me.cmdTypeA0.Location = New System.Drawing.Point(40, 48)
        Me.cmdTypeA0.Name = "cmdTypeA0"
        Me.cmdTypeA0.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA0.TabIndex = 49
        Me.cmdTypeA0.Text = "Input"
        Me.cmdTypeA0.UseVisualStyleBackColor = True
        '
        'cmdTypeA1
        '
        Me.cmdTypeA1.Location = New System.Drawing.Point(40, 77)
        Me.cmdTypeA1.Name = "cmdTypeA1"
        Me.cmdTypeA1.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA1.TabIndex = 48
        Me.cmdTypeA1.Text = "Input"
        Me.cmdTypeA1.UseVisualStyleBackColor = True
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Location = New System.Drawing.Point(14, 140)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(20, 13)
        Me.lblA3.TabIndex = 19
        Me.lblA3.Text = "A3"
        '
        'cmdTypeA3
        '
        Me.cmdTypeA3.Location = New System.Drawing.Point(40, 135)
        Me.cmdTypeA3.Name = "cmdTypeA3"
        Me.cmdTypeA3.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA3.TabIndex = 16
        Me.cmdTypeA3.Text = "Input"
        Me.cmdTypeA3.UseVisualStyleBackColor = True
        '
        'cmdStatusA3
        '
        Me.cmdStatusA3.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusA3.Enabled = False
        Me.cmdStatusA3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusA3.Location = New System.Drawing.Point(104, 135)
        Me.cmdStatusA3.Name = "cmdStatusA3"
        Me.cmdStatusA3.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA3.TabIndex = 15
        Me.cmdStatusA3.Text = "Low"
        Me.cmdStatusA3.UseVisualStyleBackColor = False
        '
        'cmdTypeA2
        '
        Me.cmdTypeA2.Location = New System.Drawing.Point(40, 106)
        Me.cmdTypeA2.Name = "cmdTypeA2"
        Me.cmdTypeA2.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA2.TabIndex = 14
        Me.cmdTypeA2.Text = "Input"
        Me.cmdTypeA2.UseVisualStyleBackColor = True
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Location = New System.Drawing.Point(14, 111)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(20, 13)
        Me.lblA2.TabIndex = 13
        Me.lblA2.Text = "A2"
        '
        'lblA1
        '
        Me.lblA1.AutoSize = True
        Me.lblA1.Location = New System.Drawing.Point(14, 82)
        Me.lblA1.Name = "lblA1"
        Me.lblA1.Size = New System.Drawing.Size(20, 13)
        Me.lblA1.TabIndex = 12
        Me.lblA1.Text = "A1"
        '
        'cmdStatusA2
        '
        Me.cmdStatusA2.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusA2.Enabled = False
        Me.cmdStatusA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusA2.Location = New System.Drawing.Point(104, 106)
        Me.cmdStatusA2.Name = "cmdStatusA2"
        Me.cmdStatusA2.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA2.TabIndex = 11
        Me.cmdStatusA2.Text = "Low"
        Me.cmdStatusA2.UseVisualStyleBackColor = False
        '
        'cmdStatusA1
        '
        Me.cmdStatusA1.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusA1.Enabled = False
        Me.cmdStatusA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusA1.Location = New System.Drawing.Point(104, 77)
        Me.cmdStatusA1.Name = "cmdStatusA1"
        Me.cmdStatusA1.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA1.TabIndex = 10
        Me.cmdStatusA1.Text = "Low"
        Me.cmdStatusA1.UseVisualStyleBackColor = False
        '
        'cmdStatusA0
        '
        Me.cmdStatusA0.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusA0.Enabled = False
        Me.cmdStatusA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusA0.Location = New System.Drawing.Point(104, 48)
        Me.cmdStatusA0.Name = "cmdStatusA0"
        Me.cmdStatusA0.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA0.TabIndex = 8
        Me.cmdStatusA0.Text = "Low"
        Me.cmdStatusA0.UseVisualStyleBackColor = False
        '
        'lblA0
        '
        Me.lblA0.AutoSize = True
        Me.lblA0.Location = New System.Drawing.Point(14, 53)
        Me.lblA0.Name = "lblA0"
        Me.lblA0.Size = New System.Drawing.Size(20, 13)
        Me.lblA0.TabIndex = 6
        Me.lblA0.Text = "A0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(115, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Status"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(54, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(249, 439)
        Me.ShapeContainer1.TabIndex = 5
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 7
        Me.LineShape1.X2 = 243
        Me.LineShape1.Y1 = 26
        Me.LineShape1.Y2 = 26
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(494, 339)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(49, 23)
        Me.cmdClear.TabIndex = 7
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdRun
        '
        Me.cmdRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmdRun.Location = New System.Drawing.Point(548, 339)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(49, 23)
        Me.cmdRun.TabIndex = 14
        Me.cmdRun.Text = "RUN"
        Me.cmdRun.UseVisualStyleBackColor = True
        '
        'gbGraph
        '
        Me.gbGraph.Controls.Add(Me.cmdScale)
        Me.gbGraph.Controls.Add(Me.TextBox2)
        Me.gbGraph.Controls.Add(Me.VSBGraph)
        Me.gbGraph.Controls.Add(Me.TextBox1)
        Me.gbGraph.Controls.Add(Me.lblSec10)
        Me.gbGraph.Controls.Add(Me.lblSec9)
        Me.gbGraph.Controls.Add(Me.lblSec8)
        Me.gbGraph.Controls.Add(Me.lblSec7)
        Me.gbGraph.Controls.Add(Me.lblSec6)
        Me.gbGraph.Controls.Add(Me.lblSec5)
        Me.gbGraph.Controls.Add(Me.lblSec4)
        Me.gbGraph.Controls.Add(Me.lblSec3)
        Me.gbGraph.Controls.Add(Me.lblSec2)
        Me.gbGraph.Controls.Add(Me.lblSec1)
        Me.gbGraph.Controls.Add(Me.lblSec0)
        Me.gbGraph.Controls.Add(Me.Label24)
        Me.gbGraph.Controls.Add(Me.LabelVolt4)
        Me.gbGraph.Controls.Add(Me.LabelVolt3)
        Me.gbGraph.Controls.Add(Me.LabelVolt2)
        Me.gbGraph.Controls.Add(Me.LabelVolt1)
        Me.gbGraph.Controls.Add(Me.LabelVolt5)
        Me.gbGraph.Controls.Add(Me.LabelVolt0)
        Me.gbGraph.Controls.Add(Me.pictureBox1)
        Me.gbGraph.Controls.Add(Me.cmdRun)
        Me.gbGraph.Controls.Add(Me.cmdClear)
        Me.gbGraph.Enabled = False
        Me.gbGraph.Location = New System.Drawing.Point(267, 4)
        Me.gbGraph.Name = "gbGraph"
        Me.gbGraph.Size = New System.Drawing.Size(631, 385)
        Me.gbGraph.TabIndex = 9
        Me.gbGraph.TabStop = False
        Me.gbGraph.Text = "Graph"
        '
        'cmdScale
        '
        Me.cmdScale.Location = New System.Drawing.Point(440, 339)
        Me.cmdScale.Name = "cmdScale"
        Me.cmdScale.Size = New System.Drawing.Size(49, 23)
        Me.cmdScale.TabIndex = 37
        Me.cmdScale.Text = "Scale"
        Me.cmdScale.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(138, 356)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(122, 20)
        Me.TextBox2.TabIndex = 36
        Me.TextBox2.Visible = False
        '
        'VSBGraph
        '
        Me.VSBGraph.LargeChange = 100
        Me.VSBGraph.Location = New System.Drawing.Point(598, 24)
        Me.VSBGraph.Name = "VSBGraph"
        Me.VSBGraph.Size = New System.Drawing.Size(17, 277)
        Me.VSBGraph.TabIndex = 35
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(138, 330)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(122, 20)
        Me.TextBox1.TabIndex = 34
        Me.TextBox1.Visible = False
        '
        'lblSec10
        '
        Me.lblSec10.AutoSize = True
        Me.lblSec10.Location = New System.Drawing.Point(587, 305)
        Me.lblSec10.Name = "lblSec10"
        Me.lblSec10.Size = New System.Drawing.Size(18, 13)
        Me.lblSec10.TabIndex = 33
        Me.lblSec10.Text = "0s"
        Me.lblSec10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec9
        '
        Me.lblSec9.AutoSize = True
        Me.lblSec9.Location = New System.Drawing.Point(534, 305)
        Me.lblSec9.Name = "lblSec9"
        Me.lblSec9.Size = New System.Drawing.Size(18, 13)
        Me.lblSec9.TabIndex = 32
        Me.lblSec9.Text = "0s"
        Me.lblSec9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec8
        '
        Me.lblSec8.AutoSize = True
        Me.lblSec8.Location = New System.Drawing.Point(478, 305)
        Me.lblSec8.Name = "lblSec8"
        Me.lblSec8.Size = New System.Drawing.Size(18, 13)
        Me.lblSec8.TabIndex = 31
        Me.lblSec8.Text = "0s"
        Me.lblSec8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec7
        '
        Me.lblSec7.AutoSize = True
        Me.lblSec7.Location = New System.Drawing.Point(422, 305)
        Me.lblSec7.Name = "lblSec7"
        Me.lblSec7.Size = New System.Drawing.Size(18, 13)
        Me.lblSec7.TabIndex = 30
        Me.lblSec7.Text = "0s"
        Me.lblSec7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec6
        '
        Me.lblSec6.AutoSize = True
        Me.lblSec6.Location = New System.Drawing.Point(366, 305)
        Me.lblSec6.Name = "lblSec6"
        Me.lblSec6.Size = New System.Drawing.Size(18, 13)
        Me.lblSec6.TabIndex = 29
        Me.lblSec6.Text = "0s"
        Me.lblSec6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec5
        '
        Me.lblSec5.AutoSize = True
        Me.lblSec5.Location = New System.Drawing.Point(310, 305)
        Me.lblSec5.Name = "lblSec5"
        Me.lblSec5.Size = New System.Drawing.Size(18, 13)
        Me.lblSec5.TabIndex = 28
        Me.lblSec5.Text = "0s"
        Me.lblSec5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec4
        '
        Me.lblSec4.AutoSize = True
        Me.lblSec4.Location = New System.Drawing.Point(254, 305)
        Me.lblSec4.Name = "lblSec4"
        Me.lblSec4.Size = New System.Drawing.Size(18, 13)
        Me.lblSec4.TabIndex = 27
        Me.lblSec4.Text = "0s"
        Me.lblSec4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec3
        '
        Me.lblSec3.AutoSize = True
        Me.lblSec3.Location = New System.Drawing.Point(198, 305)
        Me.lblSec3.Name = "lblSec3"
        Me.lblSec3.Size = New System.Drawing.Size(18, 13)
        Me.lblSec3.TabIndex = 26
        Me.lblSec3.Text = "0s"
        Me.lblSec3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec2
        '
        Me.lblSec2.AutoSize = True
        Me.lblSec2.Location = New System.Drawing.Point(142, 305)
        Me.lblSec2.Name = "lblSec2"
        Me.lblSec2.Size = New System.Drawing.Size(18, 13)
        Me.lblSec2.TabIndex = 25
        Me.lblSec2.Text = "0s"
        Me.lblSec2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec1
        '
        Me.lblSec1.AutoSize = True
        Me.lblSec1.Location = New System.Drawing.Point(86, 305)
        Me.lblSec1.Name = "lblSec1"
        Me.lblSec1.Size = New System.Drawing.Size(18, 13)
        Me.lblSec1.TabIndex = 24
        Me.lblSec1.Text = "0s"
        Me.lblSec1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSec0
        '
        Me.lblSec0.AutoSize = True
        Me.lblSec0.Location = New System.Drawing.Point(30, 305)
        Me.lblSec0.Name = "lblSec0"
        Me.lblSec0.Size = New System.Drawing.Size(18, 13)
        Me.lblSec0.TabIndex = 23
        Me.lblSec0.Text = "0s"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 324)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Voltage/Time"
        '
        'LabelVolt4
        '
        Me.LabelVolt4.AutoSize = True
        Me.LabelVolt4.Location = New System.Drawing.Point(2, 72)
        Me.LabelVolt4.Name = "LabelVolt4"
        Me.LabelVolt4.Size = New System.Drawing.Size(35, 13)
        Me.LabelVolt4.TabIndex = 21
        Me.LabelVolt4.Text = "4.00V"
        '
        'LabelVolt3
        '
        Me.LabelVolt3.AutoSize = True
        Me.LabelVolt3.Location = New System.Drawing.Point(2, 128)
        Me.LabelVolt3.Name = "LabelVolt3"
        Me.LabelVolt3.Size = New System.Drawing.Size(35, 13)
        Me.LabelVolt3.TabIndex = 20
        Me.LabelVolt3.Text = "3.00V"
        '
        'LabelVolt2
        '
        Me.LabelVolt2.AutoSize = True
        Me.LabelVolt2.Location = New System.Drawing.Point(2, 185)
        Me.LabelVolt2.Name = "LabelVolt2"
        Me.LabelVolt2.Size = New System.Drawing.Size(35, 13)
        Me.LabelVolt2.TabIndex = 19
        Me.LabelVolt2.Text = "2.00V"
        '
        'LabelVolt1
        '
        Me.LabelVolt1.AutoSize = True
        Me.LabelVolt1.Location = New System.Drawing.Point(2, 241)
        Me.LabelVolt1.Name = "LabelVolt1"
        Me.LabelVolt1.Size = New System.Drawing.Size(35, 13)
        Me.LabelVolt1.TabIndex = 18
        Me.LabelVolt1.Text = "1.00V"
        '
        'LabelVolt5
        '
        Me.LabelVolt5.AutoSize = True
        Me.LabelVolt5.Location = New System.Drawing.Point(2, 16)
        Me.LabelVolt5.Name = "LabelVolt5"
        Me.LabelVolt5.Size = New System.Drawing.Size(35, 13)
        Me.LabelVolt5.TabIndex = 17
        Me.LabelVolt5.Text = "5.00V"
        '
        'LabelVolt0
        '
        Me.LabelVolt0.AutoSize = True
        Me.LabelVolt0.Location = New System.Drawing.Point(2, 292)
        Me.LabelVolt0.Name = "LabelVolt0"
        Me.LabelVolt0.Size = New System.Drawing.Size(35, 13)
        Me.LabelVolt0.TabIndex = 16
        Me.LabelVolt0.Text = "0.00V"
        '
        'pictureBox1
        '
        Me.pictureBox1.BackColor = System.Drawing.Color.Black
        Me.pictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureBox1.Location = New System.Drawing.Point(37, 22)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(560, 280)
        Me.pictureBox1.TabIndex = 15
        Me.pictureBox1.TabStop = False
        '
        'gbTimer
        '
        Me.gbTimer.Controls.Add(Me.Label26)
        Me.gbTimer.Controls.Add(Me.txtPeriod)
        Me.gbTimer.Controls.Add(Me.cmdPeriodSet)
        Me.gbTimer.Enabled = False
        Me.gbTimer.Location = New System.Drawing.Point(556, 390)
        Me.gbTimer.Name = "gbTimer"
        Me.gbTimer.Size = New System.Drawing.Size(200, 72)
        Me.gbTimer.TabIndex = 10
        Me.gbTimer.TabStop = False
        Me.gbTimer.Text = "Timer"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(9, 31)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 38
        Me.Label26.Text = "Period (Sec):"
        '
        'txtPeriod
        '
        Me.txtPeriod.Location = New System.Drawing.Point(79, 27)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(58, 20)
        Me.txtPeriod.TabIndex = 37
        Me.txtPeriod.Text = "5"
        Me.txtPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdPeriodSet
        '
        Me.cmdPeriodSet.Location = New System.Drawing.Point(142, 25)
        Me.cmdPeriodSet.Name = "cmdPeriodSet"
        Me.cmdPeriodSet.Size = New System.Drawing.Size(49, 24)
        Me.cmdPeriodSet.TabIndex = 36
        Me.cmdPeriodSet.Text = "Set"
        Me.cmdPeriodSet.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'picbox_logo
        '
        Me.picbox_logo.Image = CType(resources.GetObject("picbox_logo.Image"), System.Drawing.Image)
        Me.picbox_logo.Location = New System.Drawing.Point(849, 397)
        Me.picbox_logo.Name = "picbox_logo"
        Me.picbox_logo.Size = New System.Drawing.Size(43, 63)
        Me.picbox_logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picbox_logo.TabIndex = 11
        Me.picbox_logo.TabStop = False
        '
        'gbRecordData
        '
        Me.gbRecordData.Controls.Add(Me.btRecordData)
        Me.gbRecordData.Enabled = False
        Me.gbRecordData.Location = New System.Drawing.Point(761, 390)
        Me.gbRecordData.Name = "gbRecordData"
        Me.gbRecordData.Size = New System.Drawing.Size(82, 72)
        Me.gbRecordData.TabIndex = 12
        Me.gbRecordData.TabStop = False
        Me.gbRecordData.Text = "Record Data"
        '
        'btRecordData
        '
        Me.btRecordData.Location = New System.Drawing.Point(13, 25)
        Me.btRecordData.Name = "btRecordData"
        Me.btRecordData.Size = New System.Drawing.Size(55, 24)
        Me.btRecordData.TabIndex = 36
        Me.btRecordData.Text = "Start"
        Me.btRecordData.UseVisualStyleBackColor = True
        '
        'Timer3
        '
        Me.Timer3.Interval = 300
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 467)
        Me.Controls.Add(Me.gbRecordData)
        Me.Controls.Add(Me.picbox_logo)
        Me.Controls.Add(Me.gbTimer)
        Me.Controls.Add(Me.gbGraph)
        Me.Controls.Add(Me.gbPort)
        Me.Controls.Add(Me.gbModel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Acquisition System v1.1 [Example Instruments © 2012 - www.daq-vendor.example]"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbModel.ResumeLayout(False)
        Me.gbModel.PerformLayout()
        Me.gbPort.ResumeLayout(False)
        Me.gbPort.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbGraph.ResumeLayout(False)
        Me.gbGraph.PerformLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTimer.ResumeLayout(False)
        Me.gbTimer.PerformLayout()
        CType(Me.picbox_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRecordData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents gbModel As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbPort As System.Windows.Forms.GroupBox
    Friend WithEvents cmdStatusA0 As System.Windows.Forms.Button
    Friend WithEvents lblA0 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cmdStatusA1 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusA2 As System.Windows.Forms.Button
    Friend WithEvents lblA1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblA3 As System.Windows.Forms.Label
    Friend WithEvents cmdTypeA5 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusA5 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeA3 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusA3 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeA2 As System.Windows.Forms.Button
    Friend WithEvents lblA2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdTypeC7 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusC7 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeC6 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusC6 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeC2 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdStatusC2 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusC1 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeC1 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusC0 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeC0 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmdTypeB2 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdStatusB2 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusB1 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeB1 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusB0 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeB0 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdRun As System.Windows.Forms.Button
    Friend WithEvents gbGraph As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSec0 As System.Windows.Forms.Label
    Friend WithEvents lblSec9 As System.Windows.Forms.Label
    Friend WithEvents lblSec8 As System.Windows.Forms.Label
    Friend WithEvents lblSec7 As System.Windows.Forms.Label
    Friend WithEvents lblSec6 As System.Windows.Forms.Label
    Friend WithEvents lblSec5 As System.Windows.Forms.Label
    Friend WithEvents lblSec4 As System.Windows.Forms.Label
    Friend WithEvents lblSec3 As System.Windows.Forms.Label
    Friend WithEvents lblSec2 As System.Windows.Forms.Label
    Friend WithEvents lblSec1 As System.Windows.Forms.Label
    Friend WithEvents lblSec10 As System.Windows.Forms.Label
    Friend WithEvents gbTimer As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtPeriod As System.Windows.Forms.TextBox
    Friend WithEvents cmdPeriodSet As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmdRedLED As System.Windows.Forms.Button
    Friend WithEvents cmdGrnLED As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents cmdTypeA0 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeA1 As System.Windows.Forms.Button
    Friend WithEvents picbox_logo As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbA5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbA3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbA2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbA1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbA0 As System.Windows.Forms.CheckBox
    Friend WithEvents cbB2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbB1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbB0 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC0 As System.Windows.Forms.CheckBox
    Friend WithEvents gbRecordData As System.Windows.Forms.GroupBox
    Friend WithEvents btRecordData As System.Windows.Forms.Button
    Friend WithEvents LabelVolt4 As System.Windows.Forms.Label
    Friend WithEvents LabelVolt3 As System.Windows.Forms.Label
    Friend WithEvents LabelVolt2 As System.Windows.Forms.Label
    Friend WithEvents LabelVolt1 As System.Windows.Forms.Label
    Friend WithEvents LabelVolt5 As System.Windows.Forms.Label
    Friend WithEvents LabelVolt0 As System.Windows.Forms.Label
    Friend WithEvents VSBGraph As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbaA3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbaA2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbaA1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbaA0 As System.Windows.Forms.CheckBox
    Friend WithEvents cbaB2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbaA5 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents cmdScale As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
