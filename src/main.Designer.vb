<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboPort = New System.Windows.Forms.ComboBox
        Me.cmdConnect = New System.Windows.Forms.Button
        Me.gbMode = New System.Windows.Forms.GroupBox
        Me.cmdMode = New System.Windows.Forms.Button
        Me.gbPort = New System.Windows.Forms.GroupBox
        Me.cmdTypeA0 = New System.Windows.Forms.Button
        Me.cmdTypeA1 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmdRedLED = New System.Windows.Forms.Button
        Me.cmdGrnLED = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmdTypeC7 = New System.Windows.Forms.Button
        Me.cmdStatusC7 = New System.Windows.Forms.Button
        Me.cmdTypeC6 = New System.Windows.Forms.Button
        Me.cmdStatusC6 = New System.Windows.Forms.Button
        Me.cmdTypeC2 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmdStatusC2 = New System.Windows.Forms.Button
        Me.cmdStatusC1 = New System.Windows.Forms.Button
        Me.cmdTypeC1 = New System.Windows.Forms.Button
        Me.cmdStatusC0 = New System.Windows.Forms.Button
        Me.cmdTypeC0 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmdTypeB2 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdStatusB2 = New System.Windows.Forms.Button
        Me.cmdStatusB1 = New System.Windows.Forms.Button
        Me.cmdTypeB1 = New System.Windows.Forms.Button
        Me.cmdStatusB0 = New System.Windows.Forms.Button
        Me.cmdTypeB0 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdTypeA5 = New System.Windows.Forms.Button
        Me.cmdStatusA5 = New System.Windows.Forms.Button
        Me.cmdTypeA3 = New System.Windows.Forms.Button
        Me.cmdStatusA3 = New System.Windows.Forms.Button
        Me.cmdTypeA2 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdStatusA2 = New System.Windows.Forms.Button
        Me.cmdStatusA1 = New System.Windows.Forms.Button
        Me.cmdStatusA0 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdRun = New System.Windows.Forms.Button
        Me.gbGraph = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblSec10 = New System.Windows.Forms.Label
        Me.lblSec9 = New System.Windows.Forms.Label
        Me.lblSec8 = New System.Windows.Forms.Label
        Me.lblSec7 = New System.Windows.Forms.Label
        Me.lblSec6 = New System.Windows.Forms.Label
        Me.lblSec5 = New System.Windows.Forms.Label
        Me.lblSec4 = New System.Windows.Forms.Label
        Me.lblSec3 = New System.Windows.Forms.Label
        Me.lblSec2 = New System.Windows.Forms.Label
        Me.lblSec1 = New System.Windows.Forms.Label
        Me.lblSec0 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.pictureBox1 = New System.Windows.Forms.PictureBox
        Me.gbTimer = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtPeriod = New System.Windows.Forms.TextBox
        Me.cmdPeriodSet = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.picbox_logo = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.gbMode.SuspendLayout()
        Me.gbPort.SuspendLayout()
        Me.gbGraph.SuspendLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTimer.SuspendLayout()
        CType(Me.picbox_logo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupBox1.Location = New System.Drawing.Point(200, 401)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 72)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Communication"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Port:"
        '
        'cboPort
        '
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(54, 27)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(66, 21)
        Me.cboPort.TabIndex = 5
        '
        'cmdConnect
        '
        Me.cmdConnect.Location = New System.Drawing.Point(145, 25)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(69, 24)
        Me.cmdConnect.TabIndex = 3
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'gbMode
        '
        Me.gbMode.Controls.Add(Me.cmdMode)
        Me.gbMode.Enabled = False
        Me.gbMode.Location = New System.Drawing.Point(427, 401)
        Me.gbMode.Name = "gbMode"
        Me.gbMode.Size = New System.Drawing.Size(123, 72)
        Me.gbMode.TabIndex = 4
        Me.gbMode.TabStop = False
        Me.gbMode.Text = "Mode Setting"
        '
        'cmdMode
        '
        Me.cmdMode.Location = New System.Drawing.Point(32, 25)
        Me.cmdMode.Name = "cmdMode"
        Me.cmdMode.Size = New System.Drawing.Size(60, 24)
        Me.cmdMode.TabIndex = 0
        Me.cmdMode.Text = "Digital"
        Me.cmdMode.UseVisualStyleBackColor = True
        '
        'gbPort
        '
        Me.gbPort.Controls.Add(Me.cmdTypeA0)
        Me.gbPort.Controls.Add(Me.cmdTypeA1)
        Me.gbPort.Controls.Add(Me.Label27)
        Me.gbPort.Controls.Add(Me.cmdRedLED)
        Me.gbPort.Controls.Add(Me.cmdGrnLED)
        Me.gbPort.Controls.Add(Me.Label18)
        Me.gbPort.Controls.Add(Me.Label19)
        Me.gbPort.Controls.Add(Me.cmdTypeC7)
        Me.gbPort.Controls.Add(Me.cmdStatusC7)
        Me.gbPort.Controls.Add(Me.cmdTypeC6)
        Me.gbPort.Controls.Add(Me.cmdStatusC6)
        Me.gbPort.Controls.Add(Me.cmdTypeC2)
        Me.gbPort.Controls.Add(Me.Label20)
        Me.gbPort.Controls.Add(Me.Label21)
        Me.gbPort.Controls.Add(Me.cmdStatusC2)
        Me.gbPort.Controls.Add(Me.cmdStatusC1)
        Me.gbPort.Controls.Add(Me.cmdTypeC1)
        Me.gbPort.Controls.Add(Me.cmdStatusC0)
        Me.gbPort.Controls.Add(Me.cmdTypeC0)
        Me.gbPort.Controls.Add(Me.Label22)
        Me.gbPort.Controls.Add(Me.cmdTypeB2)
        Me.gbPort.Controls.Add(Me.Label12)
        Me.gbPort.Controls.Add(Me.Label13)
        Me.gbPort.Controls.Add(Me.cmdStatusB2)
        Me.gbPort.Controls.Add(Me.cmdStatusB1)
        Me.gbPort.Controls.Add(Me.cmdTypeB1)
        Me.gbPort.Controls.Add(Me.cmdStatusB0)
        Me.gbPort.Controls.Add(Me.cmdTypeB0)
        Me.gbPort.Controls.Add(Me.Label14)
        Me.gbPort.Controls.Add(Me.Label9)
        Me.gbPort.Controls.Add(Me.Label8)
        Me.gbPort.Controls.Add(Me.cmdTypeA5)
        Me.gbPort.Controls.Add(Me.cmdStatusA5)
        Me.gbPort.Controls.Add(Me.cmdTypeA3)
        Me.gbPort.Controls.Add(Me.cmdStatusA3)
        Me.gbPort.Controls.Add(Me.cmdTypeA2)
        Me.gbPort.Controls.Add(Me.Label7)
        Me.gbPort.Controls.Add(Me.Label6)
        Me.gbPort.Controls.Add(Me.cmdStatusA2)
        Me.gbPort.Controls.Add(Me.cmdStatusA1)
        Me.gbPort.Controls.Add(Me.cmdStatusA0)
        Me.gbPort.Controls.Add(Me.Label5)
        Me.gbPort.Controls.Add(Me.Label4)
        Me.gbPort.Controls.Add(Me.Label3)
        Me.gbPort.Controls.Add(Me.Label2)
        Me.gbPort.Controls.Add(Me.ShapeContainer1)
        Me.gbPort.Enabled = False
        Me.gbPort.Location = New System.Drawing.Point(12, 12)
        Me.gbPort.Name = "gbPort"
        Me.gbPort.Size = New System.Drawing.Size(182, 461)
        Me.gbPort.TabIndex = 5
        Me.gbPort.TabStop = False
        Me.gbPort.Text = "Port"
        '
        'cmdTypeA0
        '
        Me.cmdTypeA0.ForeColor = System.Drawing.Color.Black
        Me.cmdTypeA0.Location = New System.Drawing.Point(51, 49)
        Me.cmdTypeA0.Name = "cmdTypeA0"
        Me.cmdTypeA0.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA0.TabIndex = 49
        Me.cmdTypeA0.Text = "Input"
        Me.cmdTypeA0.UseVisualStyleBackColor = True
        '
        'cmdTypeA1
        '
        Me.cmdTypeA1.Location = New System.Drawing.Point(51, 78)
        Me.cmdTypeA1.Name = "cmdTypeA1"
        Me.cmdTypeA1.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA1.TabIndex = 48
        Me.cmdTypeA1.Text = "Input"
        Me.cmdTypeA1.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(21, 428)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(28, 13)
        Me.Label27.TabIndex = 47
        Me.Label27.Text = "LED"
        '
        'cmdRedLED
        '
        Me.cmdRedLED.BackColor = System.Drawing.Color.Red
        Me.cmdRedLED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRedLED.Location = New System.Drawing.Point(115, 425)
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
        Me.cmdGrnLED.Location = New System.Drawing.Point(56, 425)
        Me.cmdGrnLED.Name = "cmdGrnLED"
        Me.cmdGrnLED.Size = New System.Drawing.Size(49, 23)
        Me.cmdGrnLED.TabIndex = 45
        Me.cmdGrnLED.Text = "Off"
        Me.cmdGrnLED.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 402)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "C7"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(25, 373)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "C6"
        '
        'cmdTypeC7
        '
        Me.cmdTypeC7.Location = New System.Drawing.Point(51, 397)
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
        Me.cmdStatusC7.Location = New System.Drawing.Point(115, 397)
        Me.cmdStatusC7.Name = "cmdStatusC7"
        Me.cmdStatusC7.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC7.TabIndex = 41
        Me.cmdStatusC7.Text = "Low"
        Me.cmdStatusC7.UseVisualStyleBackColor = False
        '
        'cmdTypeC6
        '
        Me.cmdTypeC6.Location = New System.Drawing.Point(51, 368)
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
        Me.cmdStatusC6.Location = New System.Drawing.Point(115, 368)
        Me.cmdStatusC6.Name = "cmdStatusC6"
        Me.cmdStatusC6.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC6.TabIndex = 39
        Me.cmdStatusC6.Text = "Low"
        Me.cmdStatusC6.UseVisualStyleBackColor = False
        '
        'cmdTypeC2
        '
        Me.cmdTypeC2.Location = New System.Drawing.Point(51, 339)
        Me.cmdTypeC2.Name = "cmdTypeC2"
        Me.cmdTypeC2.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeC2.TabIndex = 38
        Me.cmdTypeC2.Text = "Input"
        Me.cmdTypeC2.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(25, 344)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 13)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "C2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(25, 315)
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
        Me.cmdStatusC2.Location = New System.Drawing.Point(115, 339)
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
        Me.cmdStatusC1.Location = New System.Drawing.Point(115, 310)
        Me.cmdStatusC1.Name = "cmdStatusC1"
        Me.cmdStatusC1.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC1.TabIndex = 34
        Me.cmdStatusC1.Text = "Low"
        Me.cmdStatusC1.UseVisualStyleBackColor = False
        '
        'cmdTypeC1
        '
        Me.cmdTypeC1.Location = New System.Drawing.Point(51, 310)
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
        Me.cmdStatusC0.Location = New System.Drawing.Point(115, 281)
        Me.cmdStatusC0.Name = "cmdStatusC0"
        Me.cmdStatusC0.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusC0.TabIndex = 32
        Me.cmdStatusC0.Text = "Low"
        Me.cmdStatusC0.UseVisualStyleBackColor = False
        '
        'cmdTypeC0
        '
        Me.cmdTypeC0.Location = New System.Drawing.Point(51, 281)
        Me.cmdTypeC0.Name = "cmdTypeC0"
        Me.cmdTypeC0.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeC0.TabIndex = 31
        Me.cmdTypeC0.Text = "Input"
        Me.cmdTypeC0.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(25, 286)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(20, 13)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "C0"
        '
        'cmdTypeB2
        '
        Me.cmdTypeB2.Location = New System.Drawing.Point(51, 252)
        Me.cmdTypeB2.Name = "cmdTypeB2"
        Me.cmdTypeB2.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeB2.TabIndex = 29
        Me.cmdTypeB2.Text = "Input"
        Me.cmdTypeB2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(25, 257)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "B2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(25, 228)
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
        Me.cmdStatusB2.Location = New System.Drawing.Point(115, 252)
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
        Me.cmdStatusB1.Location = New System.Drawing.Point(115, 223)
        Me.cmdStatusB1.Name = "cmdStatusB1"
        Me.cmdStatusB1.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusB1.TabIndex = 25
        Me.cmdStatusB1.Text = "Low"
        Me.cmdStatusB1.UseVisualStyleBackColor = False
        '
        'cmdTypeB1
        '
        Me.cmdTypeB1.Location = New System.Drawing.Point(51, 223)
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
        Me.cmdStatusB0.Location = New System.Drawing.Point(115, 194)
        Me.cmdStatusB0.Name = "cmdStatusB0"
        Me.cmdStatusB0.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusB0.TabIndex = 23
        Me.cmdStatusB0.Text = "Low"
        Me.cmdStatusB0.UseVisualStyleBackColor = False
        '
        'cmdTypeB0
        '
        Me.cmdTypeB0.Location = New System.Drawing.Point(51, 194)
        Me.cmdTypeB0.Name = "cmdTypeB0"
        Me.cmdTypeB0.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeB0.TabIndex = 22
        Me.cmdTypeB0.Text = "Input"
        Me.cmdTypeB0.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(25, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "B0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(25, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "A5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(25, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "A3"
        '
        'cmdTypeA5
        '
        Me.cmdTypeA5.Location = New System.Drawing.Point(51, 165)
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
        Me.cmdStatusA5.Location = New System.Drawing.Point(115, 165)
        Me.cmdStatusA5.Name = "cmdStatusA5"
        Me.cmdStatusA5.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA5.TabIndex = 17
        Me.cmdStatusA5.Text = "Low"
        Me.cmdStatusA5.UseVisualStyleBackColor = False
        '
        'cmdTypeA3
        '
        Me.cmdTypeA3.Location = New System.Drawing.Point(51, 136)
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
        Me.cmdStatusA3.Location = New System.Drawing.Point(115, 136)
        Me.cmdStatusA3.Name = "cmdStatusA3"
        Me.cmdStatusA3.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA3.TabIndex = 15
        Me.cmdStatusA3.Text = "Low"
        Me.cmdStatusA3.UseVisualStyleBackColor = False
        '
        'cmdTypeA2
        '
        Me.cmdTypeA2.Location = New System.Drawing.Point(51, 107)
        Me.cmdTypeA2.Name = "cmdTypeA2"
        Me.cmdTypeA2.Size = New System.Drawing.Size(58, 23)
        Me.cmdTypeA2.TabIndex = 14
        Me.cmdTypeA2.Text = "Input"
        Me.cmdTypeA2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "A2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "A1"
        '
        'cmdStatusA2
        '
        Me.cmdStatusA2.BackColor = System.Drawing.Color.Lime
        Me.cmdStatusA2.Enabled = False
        Me.cmdStatusA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusA2.Location = New System.Drawing.Point(115, 107)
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
        Me.cmdStatusA1.Location = New System.Drawing.Point(115, 78)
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
        Me.cmdStatusA0.Location = New System.Drawing.Point(115, 49)
        Me.cmdStatusA0.Name = "cmdStatusA0"
        Me.cmdStatusA0.Size = New System.Drawing.Size(59, 23)
        Me.cmdStatusA0.TabIndex = 8
        Me.cmdStatusA0.Text = "Low"
        Me.cmdStatusA0.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "A0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(121, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Status"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(69, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 25)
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
        Me.ShapeContainer1.Size = New System.Drawing.Size(176, 442)
        Me.ShapeContainer1.TabIndex = 5
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 170
        Me.LineShape1.Y1 = 27
        Me.LineShape1.Y2 = 27
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(493, 343)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(49, 23)
        Me.cmdClear.TabIndex = 7
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdRun
        '
        Me.cmdRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmdRun.Location = New System.Drawing.Point(548, 343)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(49, 23)
        Me.cmdRun.TabIndex = 14
        Me.cmdRun.Text = "RUN"
        Me.cmdRun.UseVisualStyleBackColor = True
        '
        'gbGraph
        '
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
        Me.gbGraph.Controls.Add(Me.Label23)
        Me.gbGraph.Controls.Add(Me.Label17)
        Me.gbGraph.Controls.Add(Me.Label16)
        Me.gbGraph.Controls.Add(Me.Label15)
        Me.gbGraph.Controls.Add(Me.Label11)
        Me.gbGraph.Controls.Add(Me.Label10)
        Me.gbGraph.Controls.Add(Me.pictureBox1)
        Me.gbGraph.Controls.Add(Me.cmdRun)
        Me.gbGraph.Controls.Add(Me.cmdClear)
        Me.gbGraph.Enabled = False
        Me.gbGraph.Location = New System.Drawing.Point(200, 12)
        Me.gbGraph.Name = "gbGraph"
        Me.gbGraph.Size = New System.Drawing.Size(631, 385)
        Me.gbGraph.TabIndex = 9
        Me.gbGraph.TabStop = False
        Me.gbGraph.Text = "Graph"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(138, 330)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(67, 20)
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
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(20, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "4V"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "3V"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 185)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "2V"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 241)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "1V"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "5V"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 292)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "0V"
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
        Me.gbTimer.Location = New System.Drawing.Point(556, 401)
        Me.gbTimer.Name = "gbTimer"
        Me.gbTimer.Size = New System.Drawing.Size(226, 72)
        Me.gbTimer.TabIndex = 10
        Me.gbTimer.TabStop = False
        Me.gbTimer.Text = "Timer"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(20, 31)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 38
        Me.Label26.Text = "Period (Sec):"
        '
        'txtPeriod
        '
        Me.txtPeriod.Location = New System.Drawing.Point(94, 27)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(58, 20)
        Me.txtPeriod.TabIndex = 37
        Me.txtPeriod.Text = "5"
        Me.txtPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdPeriodSet
        '
        Me.cmdPeriodSet.Location = New System.Drawing.Point(162, 25)
        Me.cmdPeriodSet.Name = "cmdPeriodSet"
        Me.cmdPeriodSet.Size = New System.Drawing.Size(49, 24)
        Me.cmdPeriodSet.TabIndex = 36
        Me.cmdPeriodSet.Text = "Set"
        Me.cmdPeriodSet.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 10
        '
        'picbox_logo
        '
        Me.picbox_logo.Image = CType(resources.GetObject("picbox_logo.Image"), System.Drawing.Image)
        Me.picbox_logo.Location = New System.Drawing.Point(788, 408)
        Me.picbox_logo.Name = "picbox_logo"
        Me.picbox_logo.Size = New System.Drawing.Size(43, 63)
        Me.picbox_logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picbox_logo.TabIndex = 11
        Me.picbox_logo.TabStop = False
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 480)
        Me.Controls.Add(Me.picbox_logo)
        Me.Controls.Add(Me.gbTimer)
        Me.Controls.Add(Me.gbGraph)
        Me.Controls.Add(Me.gbPort)
        Me.Controls.Add(Me.gbMode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "iCP12 Data Acquisition System v1.0 [taldeTor Technologies © 2011 - www.picci" & _
            "rcuit.com]"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbMode.ResumeLayout(False)
        Me.gbPort.ResumeLayout(False)
        Me.gbPort.PerformLayout()
        Me.gbGraph.ResumeLayout(False)
        Me.gbGraph.PerformLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTimer.ResumeLayout(False)
        Me.gbTimer.PerformLayout()
        CType(Me.picbox_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents gbMode As System.Windows.Forms.GroupBox
    Friend WithEvents cmdMode As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbPort As System.Windows.Forms.GroupBox
    Friend WithEvents cmdStatusA0 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cmdStatusA1 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusA2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdTypeA5 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusA5 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeA3 As System.Windows.Forms.Button
    Friend WithEvents cmdStatusA3 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeA2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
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
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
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
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmdRedLED As System.Windows.Forms.Button
    Friend WithEvents cmdGrnLED As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents cmdTypeA0 As System.Windows.Forms.Button
    Friend WithEvents cmdTypeA1 As System.Windows.Forms.Button
    Friend WithEvents picbox_logo As System.Windows.Forms.PictureBox

End Class
