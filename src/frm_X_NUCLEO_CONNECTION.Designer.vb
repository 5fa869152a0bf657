<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_X_NUCLEO_CONNECTION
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_X_NUCLEO_CONNECTION))
        Me.panTools = New System.Windows.Forms.Panel()
        Me.lblMainAction2 = New System.Windows.Forms.Label()
        Me.butClearLog = New System.Windows.Forms.Button()
        Me.panI2CfrequencySelection = New System.Windows.Forms.Panel()
        Me.butSelectI2Cfreq = New System.Windows.Forms.Button()
        Me.rdbI2Cfreq_1MHz = New System.Windows.Forms.RadioButton()
        Me.rdbI2Cfreq_800KHz = New System.Windows.Forms.RadioButton()
        Me.rdbI2Cfreq_400KHz = New System.Windows.Forms.RadioButton()
        Me.rdbI2Cfreq_200KHz = New System.Windows.Forms.RadioButton()
        Me.rdbI2Cfreq_100KHz = New System.Windows.Forms.RadioButton()
        Me.rdbI2Cfreq_10KHz = New System.Windows.Forms.RadioButton()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLogDisplay = New System.Windows.Forms.TextBox()
        Me.lblMainAction1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.butInitDriverI2C = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblUserManualXXXX = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.butShowX_NUCLEO_NFC04A1_UI = New System.Windows.Forms.Button()
        Me.pictXNUCLEONFC02A1 = New System.Windows.Forms.PictureBox()
        Me.pictXNUCLEONFC01A1 = New System.Windows.Forms.PictureBox()
        Me.butShowX_NUCLEO_NFC02A1_UI = New System.Windows.Forms.Button()
        Me.butShowX_NUCLEO_NFC01A1_UI = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtFrameResponseDATALEN = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtFrameRequestDATALEN = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSoftwareToNucleoProtocol = New System.Windows.Forms.Label()
        Me.txtFrameResponsePCDevAdd = New System.Windows.Forms.TextBox()
        Me.txtFrameRequestMicroDevAdd = New System.Windows.Forms.TextBox()
        Me.txtFrameRequestEOF = New System.Windows.Forms.TextBox()
        Me.txtFrameRequestChecksum = New System.Windows.Forms.TextBox()
        Me.txtFrameRequestCMD = New System.Windows.Forms.TextBox()
        Me.txtFrameRequestPCDevAdd = New System.Windows.Forms.TextBox()
        Me.txtFrameResponseEOF = New System.Windows.Forms.TextBox()
        Me.txtFrameResponseChecksum = New System.Windows.Forms.TextBox()
        Me.txtFrameResponseStatus = New System.Windows.Forms.TextBox()
        Me.txtFrameResponseMicroDevAdd = New System.Windows.Forms.TextBox()
        Me.txtFrameResponseData = New System.Windows.Forms.TextBox()
        Me.txtFrameRequestData = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.butDisconnectNucleoBoard = New System.Windows.Forms.Button()
        Me.butAutmaticConnectNucleoBoard = New System.Windows.Forms.Button()
        Me.cboComPortsList = New System.Windows.Forms.ComboBox()
        Me.butConnectNucleoBoard = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblMainAction3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDlg = New System.Windows.Forms.SaveFileDialog()
        Me.panTools.SuspendLayout()
        Me.panI2CfrequencySelection.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictXNUCLEONFC02A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictXNUCLEONFC01A1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panTools
        '
        Me.panTools.Controls.Add(Me.lblMainAction2)
        Me.panTools.Controls.Add(Me.butClearLog)
        Me.panTools.Controls.Add(Me.panI2CfrequencySelection)
        Me.panTools.Controls.Add(Me.Label4)
        Me.panTools.Controls.Add(Me.txtLogDisplay)
        Me.panTools.Controls.Add(Me.lblMainAction1)
        Me.panTools.Controls.Add(Me.PictureBox3)
        Me.panTools.Controls.Add(Me.butInitDriverI2C)
        Me.panTools.Controls.Add(Me.Panel1)
        Me.panTools.Controls.Add(Me.Panel5)
        Me.panTools.Controls.Add(Me.Panel4)
        Me.panTools.Controls.Add(Me.lblMainAction3)
        Me.panTools.Location = New System.Drawing.Point(3, 0)
        Me.panTools.Name = "panTools"
        Me.panTools.Size = New System.Drawing.Size(1153, 436)
        Me.panTools.TabIndex = 33
        '
        'lblMainAction2
        '
        Me.lblMainAction2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainAction2.Location = New System.Drawing.Point(312, 19)
        Me.lblMainAction2.Name = "lblMainAction2"
        Me.lblMainAction2.Size = New System.Drawing.Size(181, 17)
        Me.lblMainAction2.TabIndex = 85
        Me.lblMainAction2.Text = "(2) INIT I2C COMMUNICATION"
        Me.lblMainAction2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butClearLog
        '
        Me.butClearLog.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClearLog.Location = New System.Drawing.Point(392, 376)
        Me.butClearLog.Name = "butClearLog"
        Me.butClearLog.Size = New System.Drawing.Size(95, 34)
        Me.butClearLog.TabIndex = 57
        Me.butClearLog.Text = "Clear LOG"
        Me.butClearLog.UseVisualStyleBackColor = True
        '
        'panI2CfrequencySelection
        '
        Me.panI2CfrequencySelection.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.panI2CfrequencySelection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panI2CfrequencySelection.Controls.Add(Me.butSelectI2Cfreq)
        Me.panI2CfrequencySelection.Controls.Add(Me.rdbI2Cfreq_1MHz)
        Me.panI2CfrequencySelection.Controls.Add(Me.rdbI2Cfreq_800KHz)
        Me.panI2CfrequencySelection.Controls.Add(Me.rdbI2Cfreq_400KHz)
        Me.panI2CfrequencySelection.Controls.Add(Me.rdbI2Cfreq_200KHz)
        Me.panI2CfrequencySelection.Controls.Add(Me.rdbI2Cfreq_100KHz)
        Me.panI2CfrequencySelection.Controls.Add(Me.rdbI2Cfreq_10KHz)
        Me.panI2CfrequencySelection.Controls.Add(Me.Label34)
        Me.panI2CfrequencySelection.Location = New System.Drawing.Point(172, 280)
        Me.panI2CfrequencySelection.Name = "panI2CfrequencySelection"
        Me.panI2CfrequencySelection.Size = New System.Drawing.Size(144, 130)
        Me.panI2CfrequencySelection.TabIndex = 84
        Me.panI2CfrequencySelection.Visible = False
        '
        'butSelectI2Cfreq
        '
        Me.butSelectI2Cfreq.Enabled = False
        Me.butSelectI2Cfreq.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSelectI2Cfreq.Location = New System.Drawing.Point(6, 95)
        Me.butSelectI2Cfreq.Name = "butSelectI2Cfreq"
        Me.butSelectI2Cfreq.Size = New System.Drawing.Size(131, 27)
        Me.butSelectI2Cfreq.TabIndex = 69
        Me.butSelectI2Cfreq.Text = "SELECT I2C FREQ"
        Me.butSelectI2Cfreq.UseVisualStyleBackColor = True
        '
        'rdbI2Cfreq_1MHz
        '
        Me.rdbI2Cfreq_1MHz.AutoSize = True
        Me.rdbI2Cfreq_1MHz.Checked = True
        Me.rdbI2Cfreq_1MHz.Location = New System.Drawing.Point(70, 61)
        Me.rdbI2Cfreq_1MHz.Name = "rdbI2Cfreq_1MHz"
        Me.rdbI2Cfreq_1MHz.Size = New System.Drawing.Size(53, 17)
        Me.rdbI2Cfreq_1MHz.TabIndex = 68
        Me.rdbI2Cfreq_1MHz.TabStop = True
        Me.rdbI2Cfreq_1MHz.Text = "1MHz"
        Me.rdbI2Cfreq_1MHz.UseVisualStyleBackColor = True
        '
        'rdbI2Cfreq_800KHz
        '
        Me.rdbI2Cfreq_800KHz.AutoSize = True
        Me.rdbI2Cfreq_800KHz.Location = New System.Drawing.Point(7, 61)
        Me.rdbI2Cfreq_800KHz.Name = "rdbI2Cfreq_800KHz"
        Me.rdbI2Cfreq_800KHz.Size = New System.Drawing.Size(63, 17)
        Me.rdbI2Cfreq_800KHz.TabIndex = 67
        Me.rdbI2Cfreq_800KHz.Text = "800KHz"
        Me.rdbI2Cfreq_800KHz.UseVisualStyleBackColor = True
        '
        'rdbI2Cfreq_400KHz
        '
        Me.rdbI2Cfreq_400KHz.AutoSize = True
        Me.rdbI2Cfreq_400KHz.Location = New System.Drawing.Point(70, 39)
        Me.rdbI2Cfreq_400KHz.Name = "rdbI2Cfreq_400KHz"
        Me.rdbI2Cfreq_400KHz.Size = New System.Drawing.Size(63, 17)
        Me.rdbI2Cfreq_400KHz.TabIndex = 66
        Me.rdbI2Cfreq_400KHz.Text = "400KHz"
        Me.rdbI2Cfreq_400KHz.UseVisualStyleBackColor = True
        '
        'rdbI2Cfreq_200KHz
        '
        Me.rdbI2Cfreq_200KHz.AutoSize = True
        Me.rdbI2Cfreq_200KHz.Location = New System.Drawing.Point(7, 39)
        Me.rdbI2Cfreq_200KHz.Name = "rdbI2Cfreq_200KHz"
        Me.rdbI2Cfreq_200KHz.Size = New System.Drawing.Size(63, 17)
        Me.rdbI2Cfreq_200KHz.TabIndex = 65
        Me.rdbI2Cfreq_200KHz.Text = "200KHz"
        Me.rdbI2Cfreq_200KHz.UseVisualStyleBackColor = True
        '
        'rdbI2Cfreq_100KHz
        '
        Me.rdbI2Cfreq_100KHz.AutoSize = True
        Me.rdbI2Cfreq_100KHz.Location = New System.Drawing.Point(70, 16)
        Me.rdbI2Cfreq_100KHz.Name = "rdbI2Cfreq_100KHz"
        Me.rdbI2Cfreq_100KHz.Size = New System.Drawing.Size(63, 17)
        Me.rdbI2Cfreq_100KHz.TabIndex = 64
        Me.rdbI2Cfreq_100KHz.Text = "100KHz"
        Me.rdbI2Cfreq_100KHz.UseVisualStyleBackColor = True
        '
        'rdbI2Cfreq_10KHz
        '
        Me.rdbI2Cfreq_10KHz.AutoSize = True
        Me.rdbI2Cfreq_10KHz.Location = New System.Drawing.Point(7, 16)
        Me.rdbI2Cfreq_10KHz.Name = "rdbI2Cfreq_10KHz"
        Me.rdbI2Cfreq_10KHz.Size = New System.Drawing.Size(57, 17)
        Me.rdbI2Cfreq_10KHz.TabIndex = 63
        Me.rdbI2Cfreq_10KHz.Text = "10KHz"
        Me.rdbI2Cfreq_10KHz.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label34.Location = New System.Drawing.Point(3, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(136, 23)
        Me.Label34.TabIndex = 62
        Me.Label34.Text = "SELECT I2C FREQENCY"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(499, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(640, 18)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "PC <-> STM32 Nucleo BOARD COMMUNICATION PROTOCOL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLogDisplay
        '
        Me.txtLogDisplay.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtLogDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogDisplay.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogDisplay.Location = New System.Drawing.Point(499, 168)
        Me.txtLogDisplay.Multiline = True
        Me.txtLogDisplay.Name = "txtLogDisplay"
        Me.txtLogDisplay.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogDisplay.Size = New System.Drawing.Size(641, 242)
        Me.txtLogDisplay.TabIndex = 82
        '
        'lblMainAction1
        '
        Me.lblMainAction1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainAction1.Location = New System.Drawing.Point(13, 19)
        Me.lblMainAction1.Name = "lblMainAction1"
        Me.lblMainAction1.Size = New System.Drawing.Size(217, 17)
        Me.lblMainAction1.TabIndex = 69
        Me.lblMainAction1.Text = "(1) CONNECT YOUR STM32 Nucleo  BOARD"
        Me.lblMainAction1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(16, 280)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(150, 130)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 65
        Me.PictureBox3.TabStop = False
        '
        'butInitDriverI2C
        '
        Me.butInitDriverI2C.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butInitDriverI2C.Location = New System.Drawing.Point(331, 44)
        Me.butInitDriverI2C.Name = "butInitDriverI2C"
        Me.butInitDriverI2C.Size = New System.Drawing.Size(149, 25)
        Me.butInitDriverI2C.TabIndex = 64
        Me.butInitDriverI2C.Text = "I2C driver initialization"
        Me.butInitDriverI2C.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblUserManualXXXX)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.butShowX_NUCLEO_NFC04A1_UI)
        Me.Panel1.Controls.Add(Me.pictXNUCLEONFC02A1)
        Me.Panel1.Controls.Add(Me.pictXNUCLEONFC01A1)
        Me.Panel1.Controls.Add(Me.butShowX_NUCLEO_NFC02A1_UI)
        Me.Panel1.Controls.Add(Me.butShowX_NUCLEO_NFC01A1_UI)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Location = New System.Drawing.Point(331, 115)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(149, 210)
        Me.Panel1.TabIndex = 60
        '
        'lblUserManualXXXX
        '
        Me.lblUserManualXXXX.AutoSize = True
        Me.lblUserManualXXXX.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserManualXXXX.Location = New System.Drawing.Point(93, 191)
        Me.lblUserManualXXXX.Name = "lblUserManualXXXX"
        Me.lblUserManualXXXX.Size = New System.Drawing.Size(47, 13)
        Me.lblUserManualXXXX.TabIndex = 92
        Me.lblUserManualXXXX.Text = "UMXXXX"
        Me.lblUserManualXXXX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(82, 65)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(59, 56)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 91
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Image = My.Resources.Resources.en_X_NUCLEO_NFC01A1
        Me.PictureBox2.Location = New System.Drawing.Point(278, 82)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(106, 117)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 68
        Me.PictureBox2.TabStop = False
        '
        'butShowX_NUCLEO_NFC04A1_UI
        '
        Me.butShowX_NUCLEO_NFC04A1_UI.Enabled = False
        Me.butShowX_NUCLEO_NFC04A1_UI.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShowX_NUCLEO_NFC04A1_UI.Location = New System.Drawing.Point(20, 9)
        Me.butShowX_NUCLEO_NFC04A1_UI.Name = "butShowX_NUCLEO_NFC04A1_UI"
        Me.butShowX_NUCLEO_NFC04A1_UI.Size = New System.Drawing.Size(111, 53)
        Me.butShowX_NUCLEO_NFC04A1_UI.TabIndex = 67
        Me.butShowX_NUCLEO_NFC04A1_UI.Text = "Open User Interface for X-NUCLEO-NFC04A1"
        Me.butShowX_NUCLEO_NFC04A1_UI.UseVisualStyleBackColor = True
        '
        'pictXNUCLEONFC02A1
        '
        Me.pictXNUCLEONFC02A1.Enabled = False
        Me.pictXNUCLEONFC02A1.Image = My.Resources.Resources.en_X_NUCLEO_NFC02A1
        Me.pictXNUCLEONFC02A1.Location = New System.Drawing.Point(147, 82)
        Me.pictXNUCLEONFC02A1.Name = "pictXNUCLEONFC02A1"
        Me.pictXNUCLEONFC02A1.Size = New System.Drawing.Size(106, 117)
        Me.pictXNUCLEONFC02A1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictXNUCLEONFC02A1.TabIndex = 66
        Me.pictXNUCLEONFC02A1.TabStop = False
        '
        'pictXNUCLEONFC01A1
        '
        Me.pictXNUCLEONFC01A1.Enabled = False
        Me.pictXNUCLEONFC01A1.Image = My.Resources.Resources.X_NUCLEO_NFC04
        Me.pictXNUCLEONFC01A1.Location = New System.Drawing.Point(3, 72)
        Me.pictXNUCLEONFC01A1.Name = "pictXNUCLEONFC01A1"
        Me.pictXNUCLEONFC01A1.Size = New System.Drawing.Size(93, 116)
        Me.pictXNUCLEONFC01A1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictXNUCLEONFC01A1.TabIndex = 65
        Me.pictXNUCLEONFC01A1.TabStop = False
        '
        'butShowX_NUCLEO_NFC02A1_UI
        '
        Me.butShowX_NUCLEO_NFC02A1_UI.Enabled = False
        Me.butShowX_NUCLEO_NFC02A1_UI.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShowX_NUCLEO_NFC02A1_UI.Location = New System.Drawing.Point(147, 9)
        Me.butShowX_NUCLEO_NFC02A1_UI.Name = "butShowX_NUCLEO_NFC02A1_UI"
        Me.butShowX_NUCLEO_NFC02A1_UI.Size = New System.Drawing.Size(111, 61)
        Me.butShowX_NUCLEO_NFC02A1_UI.TabIndex = 64
        Me.butShowX_NUCLEO_NFC02A1_UI.Text = "Open User Interface for X-NUCLEO-NFC02A1"
        Me.butShowX_NUCLEO_NFC02A1_UI.UseVisualStyleBackColor = True
        '
        'butShowX_NUCLEO_NFC01A1_UI
        '
        Me.butShowX_NUCLEO_NFC01A1_UI.Enabled = False
        Me.butShowX_NUCLEO_NFC01A1_UI.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShowX_NUCLEO_NFC01A1_UI.Location = New System.Drawing.Point(273, 9)
        Me.butShowX_NUCLEO_NFC01A1_UI.Name = "butShowX_NUCLEO_NFC01A1_UI"
        Me.butShowX_NUCLEO_NFC01A1_UI.Size = New System.Drawing.Size(111, 61)
        Me.butShowX_NUCLEO_NFC01A1_UI.TabIndex = 63
        Me.butShowX_NUCLEO_NFC01A1_UI.Text = "Open User Interface for X-NUCLEO-NFC01A1"
        Me.butShowX_NUCLEO_NFC01A1_UI.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.txtFrameResponseDATALEN)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.txtFrameRequestDATALEN)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.lblSoftwareToNucleoProtocol)
        Me.Panel5.Controls.Add(Me.txtFrameResponsePCDevAdd)
        Me.Panel5.Controls.Add(Me.txtFrameRequestMicroDevAdd)
        Me.Panel5.Controls.Add(Me.txtFrameRequestEOF)
        Me.Panel5.Controls.Add(Me.txtFrameRequestChecksum)
        Me.Panel5.Controls.Add(Me.txtFrameRequestCMD)
        Me.Panel5.Controls.Add(Me.txtFrameRequestPCDevAdd)
        Me.Panel5.Controls.Add(Me.txtFrameResponseEOF)
        Me.Panel5.Controls.Add(Me.txtFrameResponseChecksum)
        Me.Panel5.Controls.Add(Me.txtFrameResponseStatus)
        Me.Panel5.Controls.Add(Me.txtFrameResponseMicroDevAdd)
        Me.Panel5.Controls.Add(Me.txtFrameResponseData)
        Me.Panel5.Controls.Add(Me.txtFrameRequestData)
        Me.Panel5.Location = New System.Drawing.Point(499, 32)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(641, 130)
        Me.Panel5.TabIndex = 54
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(142, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 80
        Me.Label18.Text = "DATA LEN"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFrameResponseDATALEN
        '
        Me.txtFrameResponseDATALEN.Enabled = False
        Me.txtFrameResponseDATALEN.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameResponseDATALEN.Location = New System.Drawing.Point(145, 96)
        Me.txtFrameResponseDATALEN.MaxLength = 2
        Me.txtFrameResponseDATALEN.Name = "txtFrameResponseDATALEN"
        Me.txtFrameResponseDATALEN.Size = New System.Drawing.Size(44, 21)
        Me.txtFrameResponseDATALEN.TabIndex = 79
        Me.txtFrameResponseDATALEN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(142, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "DATA LEN"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFrameRequestDATALEN
        '
        Me.txtFrameRequestDATALEN.Enabled = False
        Me.txtFrameRequestDATALEN.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameRequestDATALEN.Location = New System.Drawing.Point(145, 40)
        Me.txtFrameRequestDATALEN.MaxLength = 2
        Me.txtFrameRequestDATALEN.Name = "txtFrameRequestDATALEN"
        Me.txtFrameRequestDATALEN.Size = New System.Drawing.Size(44, 21)
        Me.txtFrameRequestDATALEN.TabIndex = 77
        Me.txtFrameRequestDATALEN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(600, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 76
        Me.Label15.Text = "END"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(557, 83)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "CKSUM"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(378, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "DATA"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(104, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 13)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "STATUS"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(26, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "NUCLEO"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(76, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 13)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "PC"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(600, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "END"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(557, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "CKSUM"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(378, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "DATA"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(110, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "CMD"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(65, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "NUCLEO"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(38, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "PC"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(457, 17)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "STM32 Nucleo BOARD TO PC"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSoftwareToNucleoProtocol
        '
        Me.lblSoftwareToNucleoProtocol.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftwareToNucleoProtocol.Location = New System.Drawing.Point(9, 9)
        Me.lblSoftwareToNucleoProtocol.Name = "lblSoftwareToNucleoProtocol"
        Me.lblSoftwareToNucleoProtocol.Size = New System.Drawing.Size(457, 17)
        Me.lblSoftwareToNucleoProtocol.TabIndex = 62
        Me.lblSoftwareToNucleoProtocol.Text = "PC TO STM32 Nucleo BOARD"
        Me.lblSoftwareToNucleoProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFrameResponsePCDevAdd
        '
        Me.txtFrameResponsePCDevAdd.Enabled = False
        Me.txtFrameResponsePCDevAdd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameResponsePCDevAdd.Location = New System.Drawing.Point(73, 96)
        Me.txtFrameResponsePCDevAdd.MaxLength = 2
        Me.txtFrameResponsePCDevAdd.Name = "txtFrameResponsePCDevAdd"
        Me.txtFrameResponsePCDevAdd.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameResponsePCDevAdd.TabIndex = 60
        Me.txtFrameResponsePCDevAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameRequestMicroDevAdd
        '
        Me.txtFrameRequestMicroDevAdd.Enabled = False
        Me.txtFrameRequestMicroDevAdd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameRequestMicroDevAdd.Location = New System.Drawing.Point(73, 41)
        Me.txtFrameRequestMicroDevAdd.MaxLength = 2
        Me.txtFrameRequestMicroDevAdd.Name = "txtFrameRequestMicroDevAdd"
        Me.txtFrameRequestMicroDevAdd.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameRequestMicroDevAdd.TabIndex = 59
        Me.txtFrameRequestMicroDevAdd.Text = "00"
        Me.txtFrameRequestMicroDevAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameRequestEOF
        '
        Me.txtFrameRequestEOF.Enabled = False
        Me.txtFrameRequestEOF.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameRequestEOF.Location = New System.Drawing.Point(602, 40)
        Me.txtFrameRequestEOF.MaxLength = 2
        Me.txtFrameRequestEOF.Name = "txtFrameRequestEOF"
        Me.txtFrameRequestEOF.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameRequestEOF.TabIndex = 58
        Me.txtFrameRequestEOF.Text = "F0"
        Me.txtFrameRequestEOF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameRequestChecksum
        '
        Me.txtFrameRequestChecksum.Enabled = False
        Me.txtFrameRequestChecksum.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameRequestChecksum.Location = New System.Drawing.Point(564, 40)
        Me.txtFrameRequestChecksum.MaxLength = 2
        Me.txtFrameRequestChecksum.Name = "txtFrameRequestChecksum"
        Me.txtFrameRequestChecksum.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameRequestChecksum.TabIndex = 57
        Me.txtFrameRequestChecksum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameRequestCMD
        '
        Me.txtFrameRequestCMD.Enabled = False
        Me.txtFrameRequestCMD.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameRequestCMD.Location = New System.Drawing.Point(111, 40)
        Me.txtFrameRequestCMD.MaxLength = 2
        Me.txtFrameRequestCMD.Name = "txtFrameRequestCMD"
        Me.txtFrameRequestCMD.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameRequestCMD.TabIndex = 56
        Me.txtFrameRequestCMD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameRequestPCDevAdd
        '
        Me.txtFrameRequestPCDevAdd.Enabled = False
        Me.txtFrameRequestPCDevAdd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameRequestPCDevAdd.Location = New System.Drawing.Point(35, 41)
        Me.txtFrameRequestPCDevAdd.MaxLength = 2
        Me.txtFrameRequestPCDevAdd.Name = "txtFrameRequestPCDevAdd"
        Me.txtFrameRequestPCDevAdd.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameRequestPCDevAdd.TabIndex = 55
        Me.txtFrameRequestPCDevAdd.Text = "32"
        Me.txtFrameRequestPCDevAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameResponseEOF
        '
        Me.txtFrameResponseEOF.Enabled = False
        Me.txtFrameResponseEOF.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameResponseEOF.Location = New System.Drawing.Point(601, 96)
        Me.txtFrameResponseEOF.MaxLength = 2
        Me.txtFrameResponseEOF.Name = "txtFrameResponseEOF"
        Me.txtFrameResponseEOF.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameResponseEOF.TabIndex = 54
        Me.txtFrameResponseEOF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameResponseChecksum
        '
        Me.txtFrameResponseChecksum.Enabled = False
        Me.txtFrameResponseChecksum.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameResponseChecksum.Location = New System.Drawing.Point(564, 96)
        Me.txtFrameResponseChecksum.MaxLength = 2
        Me.txtFrameResponseChecksum.Name = "txtFrameResponseChecksum"
        Me.txtFrameResponseChecksum.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameResponseChecksum.TabIndex = 53
        Me.txtFrameResponseChecksum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameResponseStatus
        '
        Me.txtFrameResponseStatus.Enabled = False
        Me.txtFrameResponseStatus.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameResponseStatus.Location = New System.Drawing.Point(111, 96)
        Me.txtFrameResponseStatus.MaxLength = 2
        Me.txtFrameResponseStatus.Name = "txtFrameResponseStatus"
        Me.txtFrameResponseStatus.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameResponseStatus.TabIndex = 52
        Me.txtFrameResponseStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameResponseMicroDevAdd
        '
        Me.txtFrameResponseMicroDevAdd.Enabled = False
        Me.txtFrameResponseMicroDevAdd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameResponseMicroDevAdd.Location = New System.Drawing.Point(35, 97)
        Me.txtFrameResponseMicroDevAdd.MaxLength = 2
        Me.txtFrameResponseMicroDevAdd.Name = "txtFrameResponseMicroDevAdd"
        Me.txtFrameResponseMicroDevAdd.Size = New System.Drawing.Size(25, 21)
        Me.txtFrameResponseMicroDevAdd.TabIndex = 51
        Me.txtFrameResponseMicroDevAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameResponseData
        '
        Me.txtFrameResponseData.Enabled = False
        Me.txtFrameResponseData.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameResponseData.Location = New System.Drawing.Point(196, 96)
        Me.txtFrameResponseData.Multiline = True
        Me.txtFrameResponseData.Name = "txtFrameResponseData"
        Me.txtFrameResponseData.Size = New System.Drawing.Size(362, 22)
        Me.txtFrameResponseData.TabIndex = 50
        Me.txtFrameResponseData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrameRequestData
        '
        Me.txtFrameRequestData.Enabled = False
        Me.txtFrameRequestData.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrameRequestData.Location = New System.Drawing.Point(196, 40)
        Me.txtFrameRequestData.Multiline = True
        Me.txtFrameRequestData.Name = "txtFrameRequestData"
        Me.txtFrameRequestData.Size = New System.Drawing.Size(362, 22)
        Me.txtFrameRequestData.TabIndex = 49
        Me.txtFrameRequestData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.butDisconnectNucleoBoard)
        Me.Panel4.Controls.Add(Me.butAutmaticConnectNucleoBoard)
        Me.Panel4.Controls.Add(Me.cboComPortsList)
        Me.Panel4.Controls.Add(Me.butConnectNucleoBoard)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Location = New System.Drawing.Point(15, 42)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(285, 210)
        Me.Panel4.TabIndex = 52
        '
        'butDisconnectNucleoBoard
        '
        Me.butDisconnectNucleoBoard.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDisconnectNucleoBoard.Location = New System.Drawing.Point(11, 149)
        Me.butDisconnectNucleoBoard.Name = "butDisconnectNucleoBoard"
        Me.butDisconnectNucleoBoard.Size = New System.Drawing.Size(139, 53)
        Me.butDisconnectNucleoBoard.TabIndex = 54
        Me.butDisconnectNucleoBoard.Text = "Disconnect STM32 Nucleo Board"
        Me.butDisconnectNucleoBoard.UseVisualStyleBackColor = True
        '
        'butAutmaticConnectNucleoBoard
        '
        Me.butAutmaticConnectNucleoBoard.BackColor = System.Drawing.Color.LightCoral
        Me.butAutmaticConnectNucleoBoard.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAutmaticConnectNucleoBoard.Location = New System.Drawing.Point(11, 8)
        Me.butAutmaticConnectNucleoBoard.Name = "butAutmaticConnectNucleoBoard"
        Me.butAutmaticConnectNucleoBoard.Size = New System.Drawing.Size(139, 58)
        Me.butAutmaticConnectNucleoBoard.TabIndex = 52
        Me.butAutmaticConnectNucleoBoard.Text = "Automatic Connect STM32 Nucleo Board"
        Me.butAutmaticConnectNucleoBoard.UseVisualStyleBackColor = False
        '
        'cboComPortsList
        '
        Me.cboComPortsList.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboComPortsList.FormattingEnabled = True
        Me.cboComPortsList.Location = New System.Drawing.Point(30, 107)
        Me.cboComPortsList.Name = "cboComPortsList"
        Me.cboComPortsList.Size = New System.Drawing.Size(110, 21)
        Me.cboComPortsList.TabIndex = 51
        '
        'butConnectNucleoBoard
        '
        Me.butConnectNucleoBoard.BackColor = System.Drawing.Color.LightCoral
        Me.butConnectNucleoBoard.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butConnectNucleoBoard.Location = New System.Drawing.Point(11, 72)
        Me.butConnectNucleoBoard.Name = "butConnectNucleoBoard"
        Me.butConnectNucleoBoard.Size = New System.Drawing.Size(139, 70)
        Me.butConnectNucleoBoard.TabIndex = 50
        Me.butConnectNucleoBoard.Text = "Connect STM32 Nucleo Board"
        Me.butConnectNucleoBoard.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butConnectNucleoBoard.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.en_nucleo_F401
        Me.PictureBox1.Location = New System.Drawing.Point(156, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(117, 190)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 67
        Me.PictureBox1.TabStop = False
        '
        'lblMainAction3
        '
        Me.lblMainAction3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainAction3.Location = New System.Drawing.Point(315, 84)
        Me.lblMainAction3.Name = "lblMainAction3"
        Me.lblMainAction3.Size = New System.Drawing.Size(183, 21)
        Me.lblMainAction3.TabIndex = 62
        Me.lblMainAction3.Text = "(3) SELECT X-NUCLEO BOARD UI"
        Me.lblMainAction3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.FileName = "OpenFileDialog1"
        '
        'frm_X_NUCLEO_CONNECTION
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1154, 416)
        Me.Controls.Add(Me.panTools)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_X_NUCLEO_CONNECTION"
        Me.Text = "X-NUCLEO-NFC USB SOFTWARE   1.4.0   -   COMMUNICATION USER INTERFACE"
        Me.panTools.ResumeLayout(False)
        Me.panTools.PerformLayout()
        Me.panI2CfrequencySelection.ResumeLayout(False)
        Me.panI2CfrequencySelection.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictXNUCLEONFC02A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictXNUCLEONFC01A1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panTools As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDlg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents butDisconnectNucleoBoard As System.Windows.Forms.Button
    Friend WithEvents butAutmaticConnectNucleoBoard As System.Windows.Forms.Button
    Friend WithEvents cboComPortsList As System.Windows.Forms.ComboBox
    Friend WithEvents butConnectNucleoBoard As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtFrameResponsePCDevAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameRequestMicroDevAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameRequestEOF As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameRequestChecksum As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameRequestCMD As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameRequestPCDevAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameResponseEOF As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameResponseChecksum As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameResponseStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameResponseMicroDevAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameResponseData As System.Windows.Forms.TextBox
    Friend WithEvents txtFrameRequestData As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSoftwareToNucleoProtocol As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents butShowX_NUCLEO_NFC02A1_UI As System.Windows.Forms.Button
    Friend WithEvents butShowX_NUCLEO_NFC01A1_UI As System.Windows.Forms.Button
    Friend WithEvents lblMainAction3 As System.Windows.Forms.Label
    Friend WithEvents pictXNUCLEONFC02A1 As System.Windows.Forms.PictureBox
    Friend WithEvents pictXNUCLEONFC01A1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents butShowX_NUCLEO_NFC04A1_UI As System.Windows.Forms.Button
    Friend WithEvents butInitDriverI2C As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtFrameResponseDATALEN As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtFrameRequestDATALEN As System.Windows.Forms.TextBox
    Friend WithEvents lblMainAction1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents butClearLog As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLogDisplay As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents panI2CfrequencySelection As System.Windows.Forms.Panel
    Friend WithEvents butSelectI2Cfreq As System.Windows.Forms.Button
    Friend WithEvents rdbI2Cfreq_1MHz As System.Windows.Forms.RadioButton
    Friend WithEvents rdbI2Cfreq_800KHz As System.Windows.Forms.RadioButton
    Friend WithEvents rdbI2Cfreq_400KHz As System.Windows.Forms.RadioButton
    Friend WithEvents rdbI2Cfreq_200KHz As System.Windows.Forms.RadioButton
    Friend WithEvents rdbI2Cfreq_100KHz As System.Windows.Forms.RadioButton
    Friend WithEvents rdbI2Cfreq_10KHz As System.Windows.Forms.RadioButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblUserManualXXXX As System.Windows.Forms.Label
    Friend WithEvents lblMainAction2 As System.Windows.Forms.Label

End Class
