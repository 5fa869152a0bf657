Partial Class frm_X_NUCLEO_NFC02A1_UI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.panWriteData = New System.Windows.Forms.Panel()
        Me.lblAutoFill = New System.Windows.Forms.Label()
        Me.mskFillPage = New System.Windows.Forms.MaskedTextBox()
        Me.butCancelWrite = New System.Windows.Forms.Button()
        Me.butLaunchWrite = New System.Windows.Forms.Button()
        Me.PWData_0 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_1 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_2 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_3 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_4 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_5 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_6 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_7 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_8 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_9 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_10 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_11 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_12 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_13 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_14 = New System.Windows.Forms.MaskedTextBox()
        Me.PWData_15 = New System.Windows.Forms.MaskedTextBox()
        Me.tabAREAs = New System.Windows.Forms.TabControl()
        Me.tabEEPROM = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butEEPROMreadAll = New System.Windows.Forms.Button()
        Me.butEEPROMread = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEEPROMreadAddressLow = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEEPROMreadAddressHigh = New System.Windows.Forms.TextBox()
        Me.butEEPROMwrite = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEEPROMwriteAddressLow = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtEEPROMwriteAddressHigh = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboEEPROMwriteBytesNumber = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboWriteEEPROMStepping = New System.Windows.Forms.ComboBox()
        Me.ListViewEEPROM = New System.Windows.Forms.ListView()
        Me.tabRAM = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.butRAMreadAll = New System.Windows.Forms.Button()
        Me.butRAMread = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRAMaddressLow = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRAMaddressHigh = New System.Windows.Forms.TextBox()
        Me.butDisplayWriteRAM = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboRAMwriteBytesNumber = New System.Windows.Forms.ComboBox()
        Me.butREGISTERSreadAll = New System.Windows.Forms.Button()
        Me.butREGISTERSread = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtREGISTERSreadAddressLow = New System.Windows.Forms.TextBox()
        Me.gridStaticREGISTERS = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListViewRAM = New System.Windows.Forms.ListView()
        Me.TabConfiguration = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.butCONFIGreadAll = New System.Windows.Forms.Button()
        Me.butCONFIGread = New System.Windows.Forms.Button()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCONFIGaddressLow = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtCONFIGaddressHigh = New System.Windows.Forms.TextBox()
        Me.butCONFIGwrite = New System.Windows.Forms.Button()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCONFIGwriteAddress = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCONFIGwriteData = New System.Windows.Forms.TextBox()
        Me.gridStaticSYSTEM = New System.Windows.Forms.DataGridView()
        Me.CCFileIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCFileData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCfileLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBoxI2C = New System.Windows.Forms.GroupBox()
        Me.LabelE2 = New System.Windows.Forms.Label()
        Me.LabelE1 = New System.Windows.Forms.Label()
        Me.LabelE0 = New System.Windows.Forms.Label()
        Me.LabelRW = New System.Windows.Forms.Label()
        Me.butTargetedDeviceAddE2 = New System.Windows.Forms.Button()
        Me.butTargetedDeviceAddE1 = New System.Windows.Forms.Button()
        Me.butTargetedDeviceAddE0 = New System.Windows.Forms.Button()
        Me.ButtonRW = New System.Windows.Forms.Button()
        Me.TabOTP = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.butOTPreadAll = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.gridStaticOTP = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabReadNDEFfile = New System.Windows.Forms.TabPage()
        Me.butReadNDEFfile = New System.Windows.Forms.Button()
        Me.lblNDEFlength = New System.Windows.Forms.Label()
        Me.txtNDEFlength = New System.Windows.Forms.TextBox()
        Me.txtNDEFData = New System.Windows.Forms.TextBox()
        Me.txtNDEFbinaryData = New System.Windows.Forms.TextBox()
        Me.tabWriteNDEFfile = New System.Windows.Forms.TabPage()
        Me.panNDEFformatOptions = New System.Windows.Forms.Panel()
        Me.rdbNDEFformatText = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatUri = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatSmartPoster = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEvcard = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEBTpairing = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEmedia = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEvarious = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEproprietary = New System.Windows.Forms.RadioButton()
        Me.butAddRecordToNDEFfile = New System.Windows.Forms.Button()
        Me.butViewNDEFfile2Write = New System.Windows.Forms.Button()
        Me.butReturnToMessagePreparation = New System.Windows.Forms.Button()
        Me.panNDEFTextUriSmartPoster = New System.Windows.Forms.Panel()
        Me.lblTextUriSp = New System.Windows.Forms.Label()
        Me.lblPleaseTypeText = New System.Windows.Forms.Label()
        Me.txtNdefMessageText = New System.Windows.Forms.TextBox()
        Me.lblUriPrefix = New System.Windows.Forms.Label()
        Me.lstListOfUriPrefix = New System.Windows.Forms.ListBox()
        Me.lblPleaseTypeUri = New System.Windows.Forms.Label()
        Me.txtNdefMessageUri = New System.Windows.Forms.TextBox()
        Me.panNDEFMIME = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboMIMEtype = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMIMEmessage = New System.Windows.Forms.TextBox()
        Me.panNDEFMIMEvarious = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rdbTNF_MIME = New System.Windows.Forms.RadioButton()
        Me.rdbTNF_EXTERNAL = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMIMEvarioustype = New System.Windows.Forms.TextBox()
        Me.lblMIMEvariousmessage = New System.Windows.Forms.Label()
        Me.txtMIMEvariousMessage = New System.Windows.Forms.TextBox()
        Me.panNDEFproprietary = New System.Windows.Forms.Panel()
        Me.lblNDEFproprietary = New System.Windows.Forms.Label()
        Me.txtBINARYmessage = New System.Windows.Forms.TextBox()
        Me.lblNDEFproprietaryWarning = New System.Windows.Forms.Label()
        Me.panNDEFvcard = New System.Windows.Forms.Panel()
        Me.rdbVcardConfigByField = New System.Windows.Forms.RadioButton()
        Me.rdbVcardConfigByFile = New System.Windows.Forms.RadioButton()
        Me.butImportVcard = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cboVcardTitle = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtVcardName = New System.Windows.Forms.TextBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.txtVcardFirstName = New System.Windows.Forms.TextBox()
        Me.lblemail2 = New System.Windows.Forms.Label()
        Me.txtVcardEmail = New System.Windows.Forms.TextBox()
        Me.lblOrganisation = New System.Windows.Forms.Label()
        Me.txtVcardOrganisation = New System.Windows.Forms.TextBox()
        Me.lblGroupeDivision = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.lblJobTitle = New System.Windows.Forms.Label()
        Me.txtVcardJobTitle = New System.Windows.Forms.TextBox()
        Me.lblUri = New System.Windows.Forms.Label()
        Me.txtVcardUrl = New System.Windows.Forms.TextBox()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.txtVcardAddressStreet = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtVcardAddressCity = New System.Windows.Forms.TextBox()
        Me.lblStateProvince = New System.Windows.Forms.Label()
        Me.txtVcardAddressState = New System.Windows.Forms.TextBox()
        Me.lblZipPostalCode = New System.Windows.Forms.Label()
        Me.txtVcardAddressZIP = New System.Windows.Forms.TextBox()
        Me.lblCountryRegion = New System.Windows.Forms.Label()
        Me.txtVcardAddressCountry = New System.Windows.Forms.TextBox()
        Me.lblPhoneNumber = New System.Windows.Forms.Label()
        Me.txtVcardPhoneNumber = New System.Windows.Forms.TextBox()
        Me.lblFaxNumber = New System.Windows.Forms.Label()
        Me.txtVcardFaxNumber = New System.Windows.Forms.TextBox()
        Me.panNDEFBTPairing = New System.Windows.Forms.Panel()
        Me.lblConfigureYourBluetothDevice = New System.Windows.Forms.Label()
        Me.lblBTtype = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_5 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress4 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_4 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress3 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_3 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress2 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_2 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress1 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_1 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress0 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_0 = New System.Windows.Forms.TextBox()
        Me.chkOptLocalName = New System.Windows.Forms.CheckBox()
        Me.txtBTLocalName = New System.Windows.Forms.TextBox()
        Me.chkOptClassOfDevice = New System.Windows.Forms.CheckBox()
        Me.txtBTClassDevice_2 = New System.Windows.Forms.TextBox()
        Me.txtBTClassDevice_1 = New System.Windows.Forms.TextBox()
        Me.txtBTClassDevice_0 = New System.Windows.Forms.TextBox()
        Me.chkOpt16bitServiceClass = New System.Windows.Forms.CheckBox()
        Me.txtBTUUID_1 = New System.Windows.Forms.TextBox()
        Me.txtBTUUID_0 = New System.Windows.Forms.TextBox()
        Me.cboUUDIexamples = New System.Windows.Forms.ComboBox()
        Me.butSetDefaultValues = New System.Windows.Forms.Button()
        Me.panNDEFpreparation = New System.Windows.Forms.Panel()
        Me.butWriteMultiNdefRecords = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkPresentI2CPassword = New System.Windows.Forms.CheckBox()
        Me.rtfMultiNdefRecords = New System.Windows.Forms.RichTextBox()
        Me.tabPasswordManagement = New System.Windows.Forms.TabPage()
        Me.panWriteData.SuspendLayout()
        Me.tabAREAs.SuspendLayout()
        Me.tabEEPROM.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabRAM.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.gridStaticREGISTERS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConfiguration.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.gridStaticSYSTEM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxI2C.SuspendLayout()
        Me.TabOTP.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.gridStaticOTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReadNDEFfile.SuspendLayout()
        Me.tabWriteNDEFfile.SuspendLayout()
        Me.panNDEFformatOptions.SuspendLayout()
        Me.panNDEFTextUriSmartPoster.SuspendLayout()
        Me.panNDEFMIME.SuspendLayout()
        Me.panNDEFMIMEvarious.SuspendLayout()
        Me.panNDEFproprietary.SuspendLayout()
        Me.panNDEFvcard.SuspendLayout()
        Me.panNDEFBTPairing.SuspendLayout()
        Me.panNDEFpreparation.SuspendLayout()
        Me.SuspendLayout()
        '
        'panWriteData
        '
        Me.panWriteData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWriteData.Controls.Add(Me.lblAutoFill)
        Me.panWriteData.Controls.Add(Me.mskFillPage)
        Me.panWriteData.Controls.Add(Me.butCancelWrite)
        Me.panWriteData.Controls.Add(Me.butLaunchWrite)
        Me.panWriteData.Controls.Add(Me.PWData_0)
        Me.panWriteData.Controls.Add(Me.PWData_1)
        Me.panWriteData.Controls.Add(Me.PWData_2)
        Me.panWriteData.Controls.Add(Me.PWData_3)
        Me.panWriteData.Controls.Add(Me.PWData_4)
        Me.panWriteData.Controls.Add(Me.PWData_5)
        Me.panWriteData.Controls.Add(Me.PWData_6)
        Me.panWriteData.Controls.Add(Me.PWData_7)
        Me.panWriteData.Controls.Add(Me.PWData_8)
        Me.panWriteData.Controls.Add(Me.PWData_9)
        Me.panWriteData.Controls.Add(Me.PWData_10)
        Me.panWriteData.Controls.Add(Me.PWData_11)
        Me.panWriteData.Controls.Add(Me.PWData_12)
        Me.panWriteData.Controls.Add(Me.PWData_13)
        Me.panWriteData.Controls.Add(Me.PWData_14)
        Me.panWriteData.Controls.Add(Me.PWData_15)
        Me.panWriteData.Location = New System.Drawing.Point(300, 44)
        Me.panWriteData.Name = "panWriteData"
        Me.panWriteData.Size = New System.Drawing.Size(355, 358)
        Me.panWriteData.TabIndex = 1
        Me.panWriteData.Visible = False
        '
        'lblAutoFill
        '
        Me.lblAutoFill.AutoSize = True
        Me.lblAutoFill.Location = New System.Drawing.Point(248, 331)
        Me.lblAutoFill.Name = "lblAutoFill"
        Me.lblAutoFill.Size = New System.Drawing.Size(41, 13)
        Me.lblAutoFill.TabIndex = 2
        Me.lblAutoFill.Text = "Fill with"
        '
        'mskFillPage
        '
        Me.mskFillPage.Location = New System.Drawing.Point(300, 327)
        Me.mskFillPage.Mask = ">AA"
        Me.mskFillPage.Name = "mskFillPage"
        Me.mskFillPage.Size = New System.Drawing.Size(30, 20)
        Me.mskFillPage.TabIndex = 3
        Me.mskFillPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butCancelWrite
        '
        Me.butCancelWrite.Location = New System.Drawing.Point(20, 318)
        Me.butCancelWrite.Name = "butCancelWrite"
        Me.butCancelWrite.Size = New System.Drawing.Size(87, 33)
        Me.butCancelWrite.TabIndex = 1
        Me.butCancelWrite.Text = "Cancel"
        Me.butCancelWrite.UseVisualStyleBackColor = True
        '
        'butLaunchWrite
        '
        Me.butLaunchWrite.Location = New System.Drawing.Point(128, 318)
        Me.butLaunchWrite.Name = "butLaunchWrite"
        Me.butLaunchWrite.Size = New System.Drawing.Size(87, 33)
        Me.butLaunchWrite.TabIndex = 0
        Me.butLaunchWrite.Text = "Write"
        Me.butLaunchWrite.UseVisualStyleBackColor = True
        '
        'PWData_0
        '
        Me.PWData_0.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_0.Location = New System.Drawing.Point(4, 3)
        Me.PWData_0.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_0.Name = "PWData_0"
        Me.PWData_0.Size = New System.Drawing.Size(344, 22)
        Me.PWData_0.TabIndex = 4
        '
        'PWData_1
        '
        Me.PWData_1.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_1.Location = New System.Drawing.Point(4, 22)
        Me.PWData_1.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_1.Name = "PWData_1"
        Me.PWData_1.Size = New System.Drawing.Size(344, 22)
        Me.PWData_1.TabIndex = 5
        '
        'PWData_2
        '
        Me.PWData_2.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_2.Location = New System.Drawing.Point(4, 41)
        Me.PWData_2.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_2.Name = "PWData_2"
        Me.PWData_2.Size = New System.Drawing.Size(344, 22)
        Me.PWData_2.TabIndex = 6
        '
        'PWData_3
        '
        Me.PWData_3.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_3.Location = New System.Drawing.Point(4, 60)
        Me.PWData_3.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_3.Name = "PWData_3"
        Me.PWData_3.Size = New System.Drawing.Size(344, 22)
        Me.PWData_3.TabIndex = 7
        '
        'PWData_4
        '
        Me.PWData_4.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_4.Location = New System.Drawing.Point(4, 79)
        Me.PWData_4.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_4.Name = "PWData_4"
        Me.PWData_4.Size = New System.Drawing.Size(344, 22)
        Me.PWData_4.TabIndex = 8
        '
        'PWData_5
        '
        Me.PWData_5.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_5.Location = New System.Drawing.Point(4, 98)
        Me.PWData_5.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_5.Name = "PWData_5"
        Me.PWData_5.Size = New System.Drawing.Size(344, 22)
        Me.PWData_5.TabIndex = 9
        '
        'PWData_6
        '
        Me.PWData_6.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_6.Location = New System.Drawing.Point(4, 117)
        Me.PWData_6.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_6.Name = "PWData_6"
        Me.PWData_6.Size = New System.Drawing.Size(344, 22)
        Me.PWData_6.TabIndex = 10
        '
        'PWData_7
        '
        Me.PWData_7.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_7.Location = New System.Drawing.Point(4, 136)
        Me.PWData_7.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_7.Name = "PWData_7"
        Me.PWData_7.Size = New System.Drawing.Size(344, 22)
        Me.PWData_7.TabIndex = 11
        '
        'PWData_8
        '
        Me.PWData_8.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_8.Location = New System.Drawing.Point(4, 155)
        Me.PWData_8.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_8.Name = "PWData_8"
        Me.PWData_8.Size = New System.Drawing.Size(344, 22)
        Me.PWData_8.TabIndex = 12
        '
        'PWData_9
        '
        Me.PWData_9.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_9.Location = New System.Drawing.Point(4, 174)
        Me.PWData_9.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_9.Name = "PWData_9"
        Me.PWData_9.Size = New System.Drawing.Size(344, 22)
        Me.PWData_9.TabIndex = 13
        '
        'PWData_10
        '
        Me.PWData_10.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_10.Location = New System.Drawing.Point(4, 193)
        Me.PWData_10.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_10.Name = "PWData_10"
        Me.PWData_10.Size = New System.Drawing.Size(344, 22)
        Me.PWData_10.TabIndex = 14
        '
        'PWData_11
        '
        Me.PWData_11.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_11.Location = New System.Drawing.Point(4, 212)
        Me.PWData_11.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_11.Name = "PWData_11"
        Me.PWData_11.Size = New System.Drawing.Size(344, 22)
        Me.PWData_11.TabIndex = 15
        '
        'PWData_12
        '
        Me.PWData_12.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_12.Location = New System.Drawing.Point(4, 231)
        Me.PWData_12.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_12.Name = "PWData_12"
        Me.PWData_12.Size = New System.Drawing.Size(344, 22)
        Me.PWData_12.TabIndex = 16
        '
        'PWData_13
        '
        Me.PWData_13.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_13.Location = New System.Drawing.Point(4, 250)
        Me.PWData_13.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_13.Name = "PWData_13"
        Me.PWData_13.Size = New System.Drawing.Size(344, 22)
        Me.PWData_13.TabIndex = 17
        '
        'PWData_14
        '
        Me.PWData_14.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_14.Location = New System.Drawing.Point(4, 269)
        Me.PWData_14.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_14.Name = "PWData_14"
        Me.PWData_14.Size = New System.Drawing.Size(344, 22)
        Me.PWData_14.TabIndex = 18
        '
        'PWData_15
        '
        Me.PWData_15.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWData_15.Location = New System.Drawing.Point(4, 288)
        Me.PWData_15.Mask = ">AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA AA "
        Me.PWData_15.Name = "PWData_15"
        Me.PWData_15.Size = New System.Drawing.Size(344, 22)
        Me.PWData_15.TabIndex = 19
        '
        'tabAREAs
        '
        Me.tabAREAs.Controls.Add(Me.tabEEPROM)
        Me.tabAREAs.Controls.Add(Me.tabRAM)
        Me.tabAREAs.Controls.Add(Me.TabConfiguration)
        Me.tabAREAs.Controls.Add(Me.TabOTP)
        Me.tabAREAs.Controls.Add(Me.tabReadNDEFfile)
        Me.tabAREAs.Controls.Add(Me.tabWriteNDEFfile)
        Me.tabAREAs.Controls.Add(Me.tabPasswordManagement)
        Me.tabAREAs.Location = New System.Drawing.Point(12, 12)
        Me.tabAREAs.Name = "tabAREAs"
        Me.tabAREAs.SelectedIndex = 0
        Me.tabAREAs.Size = New System.Drawing.Size(1127, 600)
        Me.tabAREAs.TabIndex = 0
        '
        'tabEEPROM
        '
        Me.tabEEPROM.Controls.Add(Me.Panel1)
        Me.tabEEPROM.Controls.Add(Me.ListViewEEPROM)
        Me.tabEEPROM.Location = New System.Drawing.Point(4, 22)
        Me.tabEEPROM.Name = "tabEEPROM"
        Me.tabEEPROM.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEEPROM.Size = New System.Drawing.Size(1119, 574)
        Me.tabEEPROM.TabIndex = 0
        Me.tabEEPROM.Text = "EEPROM"
        Me.tabEEPROM.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.butEEPROMreadAll)
        Me.Panel1.Controls.Add(Me.butEEPROMread)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Controls.Add(Me.butEEPROMwrite)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cboEEPROMwriteBytesNumber)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.cboWriteEEPROMStepping)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(262, 260)
        Me.Panel1.TabIndex = 0
        '
        'butEEPROMreadAll
        '
        Me.butEEPROMreadAll.Location = New System.Drawing.Point(10, 10)
        Me.butEEPROMreadAll.Name = "butEEPROMreadAll"
        Me.butEEPROMreadAll.Size = New System.Drawing.Size(120, 30)
        Me.butEEPROMreadAll.TabIndex = 0
        Me.butEEPROMreadAll.Text = "Read All"
        Me.butEEPROMreadAll.UseVisualStyleBackColor = True
        '
        'butEEPROMread
        '
        Me.butEEPROMread.Location = New System.Drawing.Point(10, 56)
        Me.butEEPROMread.Name = "butEEPROMread"
        Me.butEEPROMread.Size = New System.Drawing.Size(120, 30)
        Me.butEEPROMread.TabIndex = 1
        Me.butEEPROMread.Text = "Read"
        Me.butEEPROMread.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEEPROMreadAddressLow, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEEPROMreadAddressHigh, 1, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(140, 44)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(110, 56)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From"
        '
        'txtEEPROMreadAddressLow
        '
        Me.txtEEPROMreadAddressLow.Location = New System.Drawing.Point(58, 3)
        Me.txtEEPROMreadAddressLow.MaxLength = 4
        Me.txtEEPROMreadAddressLow.Name = "txtEEPROMreadAddressLow"
        Me.txtEEPROMreadAddressLow.Size = New System.Drawing.Size(46, 20)
        Me.txtEEPROMreadAddressLow.TabIndex = 1
        Me.txtEEPROMreadAddressLow.Text = "0000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To"
        '
        'txtEEPROMreadAddressHigh
        '
        Me.txtEEPROMreadAddressHigh.Location = New System.Drawing.Point(58, 31)
        Me.txtEEPROMreadAddressHigh.MaxLength = 4
        Me.txtEEPROMreadAddressHigh.Name = "txtEEPROMreadAddressHigh"
        Me.txtEEPROMreadAddressHigh.Size = New System.Drawing.Size(46, 20)
        Me.txtEEPROMreadAddressHigh.TabIndex = 3
        Me.txtEEPROMreadAddressHigh.Text = "000F"
        '
        'butEEPROMwrite
        '
        Me.butEEPROMwrite.Location = New System.Drawing.Point(10, 132)
        Me.butEEPROMwrite.Name = "butEEPROMwrite"
        Me.butEEPROMwrite.Size = New System.Drawing.Size(120, 30)
        Me.butEEPROMwrite.TabIndex = 3
        Me.butEEPROMwrite.Text = "Write"
        Me.butEEPROMwrite.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEEPROMwriteAddressLow, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEEPROMwriteAddressHigh, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(140, 120)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(110, 56)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "From"
        '
        'txtEEPROMwriteAddressLow
        '
        Me.txtEEPROMwriteAddressLow.Location = New System.Drawing.Point(58, 3)
        Me.txtEEPROMwriteAddressLow.MaxLength = 4
        Me.txtEEPROMwriteAddressLow.Name = "txtEEPROMwriteAddressLow"
        Me.txtEEPROMwriteAddressLow.Size = New System.Drawing.Size(46, 20)
        Me.txtEEPROMwriteAddressLow.TabIndex = 1
        Me.txtEEPROMwriteAddressLow.Text = "0000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "To"
        '
        'txtEEPROMwriteAddressHigh
        '
        Me.txtEEPROMwriteAddressHigh.Location = New System.Drawing.Point(58, 31)
        Me.txtEEPROMwriteAddressHigh.MaxLength = 4
        Me.txtEEPROMwriteAddressHigh.Name = "txtEEPROMwriteAddressHigh"
        Me.txtEEPROMwriteAddressHigh.Size = New System.Drawing.Size(46, 20)
        Me.txtEEPROMwriteAddressHigh.TabIndex = 3
        Me.txtEEPROMwriteAddressHigh.Text = "000F"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 196)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Bytes number"
        '
        'cboEEPROMwriteBytesNumber
        '
        Me.cboEEPROMwriteBytesNumber.FormattingEnabled = True
        Me.cboEEPROMwriteBytesNumber.Location = New System.Drawing.Point(140, 193)
        Me.cboEEPROMwriteBytesNumber.Name = "cboEEPROMwriteBytesNumber"
        Me.cboEEPROMwriteBytesNumber.Size = New System.Drawing.Size(60, 21)
        Me.cboEEPROMwriteBytesNumber.TabIndex = 6
        Me.cboEEPROMwriteBytesNumber.Text = "4"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 226)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Stepping"
        '
        'cboWriteEEPROMStepping
        '
        Me.cboWriteEEPROMStepping.FormattingEnabled = True
        Me.cboWriteEEPROMStepping.Location = New System.Drawing.Point(140, 223)
        Me.cboWriteEEPROMStepping.Name = "cboWriteEEPROMStepping"
        Me.cboWriteEEPROMStepping.Size = New System.Drawing.Size(60, 21)
        Me.cboWriteEEPROMStepping.TabIndex = 8
        Me.cboWriteEEPROMStepping.Text = "256"
        '
        'ListViewEEPROM
        '
        Me.ListViewEEPROM.GridLines = True
        Me.ListViewEEPROM.Location = New System.Drawing.Point(280, 6)
        Me.ListViewEEPROM.Name = "ListViewEEPROM"
        Me.ListViewEEPROM.Size = New System.Drawing.Size(570, 560)
        Me.ListViewEEPROM.TabIndex = 1
        Me.ListViewEEPROM.UseCompatibleStateImageBehavior = False
        '
        'tabRAM
        '
        Me.tabRAM.Controls.Add(Me.Panel2)
        Me.tabRAM.Controls.Add(Me.butREGISTERSreadAll)
        Me.tabRAM.Controls.Add(Me.butREGISTERSread)
        Me.tabRAM.Controls.Add(Me.TableLayoutPanel3)
        Me.tabRAM.Controls.Add(Me.gridStaticREGISTERS)
        Me.tabRAM.Controls.Add(Me.ListViewRAM)
        Me.tabRAM.Location = New System.Drawing.Point(4, 22)
        Me.tabRAM.Name = "tabRAM"
        Me.tabRAM.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRAM.Size = New System.Drawing.Size(1119, 574)
        Me.tabRAM.TabIndex = 1
        Me.tabRAM.Text = "RAM"
        Me.tabRAM.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.butRAMreadAll)
        Me.Panel2.Controls.Add(Me.butRAMread)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel2.Controls.Add(Me.butDisplayWriteRAM)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.cboRAMwriteBytesNumber)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(262, 230)
        Me.Panel2.TabIndex = 0
        '
        'butRAMreadAll
        '
        Me.butRAMreadAll.Location = New System.Drawing.Point(10, 10)
        Me.butRAMreadAll.Name = "butRAMreadAll"
        Me.butRAMreadAll.Size = New System.Drawing.Size(120, 30)
        Me.butRAMreadAll.TabIndex = 0
        Me.butRAMreadAll.Text = "Read All"
        Me.butRAMreadAll.UseVisualStyleBackColor = True
        '
        'butRAMread
        '
        Me.butRAMread.Location = New System.Drawing.Point(10, 56)
        Me.butRAMread.Name = "butRAMread"
        Me.butRAMread.Size = New System.Drawing.Size(120, 30)
        Me.butRAMread.TabIndex = 1
        Me.butRAMread.Text = "Read"
        Me.butRAMread.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label16, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtRAMaddressLow, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label15, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtRAMaddressHigh, 1, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(140, 44)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(110, 56)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "From"
        '
        'txtRAMaddressLow
        '
        Me.txtRAMaddressLow.Location = New System.Drawing.Point(58, 3)
        Me.txtRAMaddressLow.MaxLength = 4
        Me.txtRAMaddressLow.Name = "txtRAMaddressLow"
        Me.txtRAMaddressLow.Size = New System.Drawing.Size(46, 20)
        Me.txtRAMaddressLow.TabIndex = 1
        Me.txtRAMaddressLow.Text = "2008"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "To"
        '
        'txtRAMaddressHigh
        '
        Me.txtRAMaddressHigh.Location = New System.Drawing.Point(58, 31)
        Me.txtRAMaddressHigh.MaxLength = 4
        Me.txtRAMaddressHigh.Name = "txtRAMaddressHigh"
        Me.txtRAMaddressHigh.Size = New System.Drawing.Size(46, 20)
        Me.txtRAMaddressHigh.TabIndex = 3
        Me.txtRAMaddressHigh.Text = "2107"
        '
        'butDisplayWriteRAM
        '
        Me.butDisplayWriteRAM.Location = New System.Drawing.Point(10, 132)
        Me.butDisplayWriteRAM.Name = "butDisplayWriteRAM"
        Me.butDisplayWriteRAM.Size = New System.Drawing.Size(120, 30)
        Me.butDisplayWriteRAM.TabIndex = 3
        Me.butDisplayWriteRAM.Text = "Write"
        Me.butDisplayWriteRAM.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Bytes number"
        '
        'cboRAMwriteBytesNumber
        '
        Me.cboRAMwriteBytesNumber.FormattingEnabled = True
        Me.cboRAMwriteBytesNumber.Location = New System.Drawing.Point(140, 193)
        Me.cboRAMwriteBytesNumber.Name = "cboRAMwriteBytesNumber"
        Me.cboRAMwriteBytesNumber.Size = New System.Drawing.Size(60, 21)
        Me.cboRAMwriteBytesNumber.TabIndex = 5
        Me.cboRAMwriteBytesNumber.Text = "256"
        '
        'butREGISTERSreadAll
        '
        Me.butREGISTERSreadAll.Location = New System.Drawing.Point(16, 250)
        Me.butREGISTERSreadAll.Name = "butREGISTERSreadAll"
        Me.butREGISTERSreadAll.Size = New System.Drawing.Size(120, 30)
        Me.butREGISTERSreadAll.TabIndex = 1
        Me.butREGISTERSreadAll.Text = "Read All Registers"
        Me.butREGISTERSreadAll.UseVisualStyleBackColor = True
        '
        'butREGISTERSread
        '
        Me.butREGISTERSread.Location = New System.Drawing.Point(16, 292)
        Me.butREGISTERSread.Name = "butREGISTERSread"
        Me.butREGISTERSread.Size = New System.Drawing.Size(120, 30)
        Me.butREGISTERSread.TabIndex = 2
        Me.butREGISTERSread.Text = "Read Register"
        Me.butREGISTERSread.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtREGISTERSreadAddressLow, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(146, 293)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(56, 28)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'txtREGISTERSreadAddressLow
        '
        Me.txtREGISTERSreadAddressLow.Location = New System.Drawing.Point(3, 3)
        Me.txtREGISTERSreadAddressLow.MaxLength = 4
        Me.txtREGISTERSreadAddressLow.Name = "txtREGISTERSreadAddressLow"
        Me.txtREGISTERSreadAddressLow.Size = New System.Drawing.Size(46, 20)
        Me.txtREGISTERSreadAddressLow.TabIndex = 0
        Me.txtREGISTERSreadAddressLow.Text = "2002"
        '
        'gridStaticREGISTERS
        '
        Me.gridStaticREGISTERS.AllowUserToAddRows = False
        Me.gridStaticREGISTERS.AllowUserToDeleteRows = False
        Me.gridStaticREGISTERS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridStaticREGISTERS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStaticREGISTERS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn0, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.gridStaticREGISTERS.Location = New System.Drawing.Point(16, 334)
        Me.gridStaticREGISTERS.MultiSelect = False
        Me.gridStaticREGISTERS.Name = "gridStaticREGISTERS"
        Me.gridStaticREGISTERS.ReadOnly = True
        Me.gridStaticREGISTERS.RowHeadersVisible = False
        Me.gridStaticREGISTERS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStaticREGISTERS.Size = New System.Drawing.Size(245, 160)
        Me.gridStaticREGISTERS.TabIndex = 4
        '
        'DataGridViewTextBoxColumn0
        '
        Me.DataGridViewTextBoxColumn0.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn0.Name = "DataGridViewTextBoxColumn0"
        Me.DataGridViewTextBoxColumn0.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'ListViewRAM
        '
        Me.ListViewRAM.GridLines = True
        Me.ListViewRAM.Location = New System.Drawing.Point(280, 6)
        Me.ListViewRAM.Name = "ListViewRAM"
        Me.ListViewRAM.Size = New System.Drawing.Size(570, 330)
        Me.ListViewRAM.TabIndex = 5
        Me.ListViewRAM.UseCompatibleStateImageBehavior = False
        '
        'TabConfiguration
        '
        Me.TabConfiguration.Controls.Add(Me.Panel3)
        Me.TabConfiguration.Controls.Add(Me.gridStaticSYSTEM)
        Me.TabConfiguration.Controls.Add(Me.GroupBoxI2C)
        Me.TabConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.TabConfiguration.Name = "TabConfiguration"
        Me.TabConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConfiguration.Size = New System.Drawing.Size(1119, 574)
        Me.TabConfiguration.TabIndex = 2
        Me.TabConfiguration.Text = "CONFIGURATION"
        Me.TabConfiguration.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.butCONFIGreadAll)
        Me.Panel3.Controls.Add(Me.butCONFIGread)
        Me.Panel3.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel3.Controls.Add(Me.butCONFIGwrite)
        Me.Panel3.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel3.Location = New System.Drawing.Point(6, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(262, 200)
        Me.Panel3.TabIndex = 0
        '
        'butCONFIGreadAll
        '
        Me.butCONFIGreadAll.Location = New System.Drawing.Point(10, 10)
        Me.butCONFIGreadAll.Name = "butCONFIGreadAll"
        Me.butCONFIGreadAll.Size = New System.Drawing.Size(120, 30)
        Me.butCONFIGreadAll.TabIndex = 0
        Me.butCONFIGreadAll.Text = "Read All"
        Me.butCONFIGreadAll.UseVisualStyleBackColor = True
        '
        'butCONFIGread
        '
        Me.butCONFIGread.Location = New System.Drawing.Point(10, 56)
        Me.butCONFIGread.Name = "butCONFIGread"
        Me.butCONFIGread.Size = New System.Drawing.Size(120, 30)
        Me.butCONFIGread.TabIndex = 1
        Me.butCONFIGread.Text = "Read"
        Me.butCONFIGread.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label26, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCONFIGaddressLow, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label25, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCONFIGaddressHigh, 1, 1)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(140, 44)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(110, 56)
        Me.TableLayoutPanel6.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(30, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "From"
        '
        'txtCONFIGaddressLow
        '
        Me.txtCONFIGaddressLow.Location = New System.Drawing.Point(58, 3)
        Me.txtCONFIGaddressLow.MaxLength = 4
        Me.txtCONFIGaddressLow.Name = "txtCONFIGaddressLow"
        Me.txtCONFIGaddressLow.Size = New System.Drawing.Size(46, 20)
        Me.txtCONFIGaddressLow.TabIndex = 1
        Me.txtCONFIGaddressLow.Text = "0000"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(20, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "To"
        '
        'txtCONFIGaddressHigh
        '
        Me.txtCONFIGaddressHigh.Location = New System.Drawing.Point(58, 31)
        Me.txtCONFIGaddressHigh.MaxLength = 4
        Me.txtCONFIGaddressHigh.Name = "txtCONFIGaddressHigh"
        Me.txtCONFIGaddressHigh.Size = New System.Drawing.Size(46, 20)
        Me.txtCONFIGaddressHigh.TabIndex = 3
        Me.txtCONFIGaddressHigh.Text = "0000"
        '
        'butCONFIGwrite
        '
        Me.butCONFIGwrite.Location = New System.Drawing.Point(10, 132)
        Me.butCONFIGwrite.Name = "butCONFIGwrite"
        Me.butCONFIGwrite.Size = New System.Drawing.Size(120, 30)
        Me.butCONFIGwrite.TabIndex = 3
        Me.butCONFIGwrite.Text = "Write"
        Me.butCONFIGwrite.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCONFIGwriteAddress, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label10, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtCONFIGwriteData, 1, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(140, 120)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(110, 56)
        Me.TableLayoutPanel5.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Address"
        '
        'txtCONFIGwriteAddress
        '
        Me.txtCONFIGwriteAddress.Location = New System.Drawing.Point(58, 3)
        Me.txtCONFIGwriteAddress.MaxLength = 4
        Me.txtCONFIGwriteAddress.Name = "txtCONFIGwriteAddress"
        Me.txtCONFIGwriteAddress.Size = New System.Drawing.Size(46, 20)
        Me.txtCONFIGwriteAddress.TabIndex = 1
        Me.txtCONFIGwriteAddress.Text = "0000"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Data"
        '
        'txtCONFIGwriteData
        '
        Me.txtCONFIGwriteData.Location = New System.Drawing.Point(58, 31)
        Me.txtCONFIGwriteData.MaxLength = 2
        Me.txtCONFIGwriteData.Name = "txtCONFIGwriteData"
        Me.txtCONFIGwriteData.Size = New System.Drawing.Size(46, 20)
        Me.txtCONFIGwriteData.TabIndex = 3
        Me.txtCONFIGwriteData.Text = "00"
        '
        'gridStaticSYSTEM
        '
        Me.gridStaticSYSTEM.AllowUserToAddRows = False
        Me.gridStaticSYSTEM.AllowUserToDeleteRows = False
        Me.gridStaticSYSTEM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridStaticSYSTEM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStaticSYSTEM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCFileIndex, Me.CCFileData, Me.CCfileLabel})
        Me.gridStaticSYSTEM.Location = New System.Drawing.Point(280, 6)
        Me.gridStaticSYSTEM.MultiSelect = False
        Me.gridStaticSYSTEM.Name = "gridStaticSYSTEM"
        Me.gridStaticSYSTEM.ReadOnly = True
        Me.gridStaticSYSTEM.RowHeadersVisible = False
        Me.gridStaticSYSTEM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStaticSYSTEM.Size = New System.Drawing.Size(265, 468)
        Me.gridStaticSYSTEM.TabIndex = 1
        '
        'CCFileIndex
        '
        Me.CCFileIndex.HeaderText = "Name"
        Me.CCFileIndex.Name = "CCFileIndex"
        Me.CCFileIndex.ReadOnly = True
        '
        'CCFileData
        '
        Me.CCFileData.HeaderText = "Address"
        Me.CCFileData.Name = "CCFileData"
        Me.CCFileData.ReadOnly = True
        '
        'CCfileLabel
        '
        Me.CCfileLabel.HeaderText = "Value"
        Me.CCfileLabel.Name = "CCfileLabel"
        Me.CCfileLabel.ReadOnly = True
        '
        'GroupBoxI2C
        '
        Me.GroupBoxI2C.Controls.Add(Me.LabelE2)
        Me.GroupBoxI2C.Controls.Add(Me.LabelE1)
        Me.GroupBoxI2C.Controls.Add(Me.LabelE0)
        Me.GroupBoxI2C.Controls.Add(Me.LabelRW)
        Me.GroupBoxI2C.Controls.Add(Me.butTargetedDeviceAddE2)
        Me.GroupBoxI2C.Controls.Add(Me.butTargetedDeviceAddE1)
        Me.GroupBoxI2C.Controls.Add(Me.butTargetedDeviceAddE0)
        Me.GroupBoxI2C.Controls.Add(Me.ButtonRW)
        Me.GroupBoxI2C.Location = New System.Drawing.Point(570, 6)
        Me.GroupBoxI2C.Name = "GroupBoxI2C"
        Me.GroupBoxI2C.Size = New System.Drawing.Size(210, 76)
        Me.GroupBoxI2C.TabIndex = 2
        Me.GroupBoxI2C.TabStop = False
        Me.GroupBoxI2C.Text = "I2C device select"
        '
        'LabelE2
        '
        Me.LabelE2.AutoSize = True
        Me.LabelE2.Location = New System.Drawing.Point(18, 20)
        Me.LabelE2.Name = "LabelE2"
        Me.LabelE2.Size = New System.Drawing.Size(20, 13)
        Me.LabelE2.TabIndex = 0
        Me.LabelE2.Text = "E2"
        '
        'LabelE1
        '
        Me.LabelE1.AutoSize = True
        Me.LabelE1.Location = New System.Drawing.Point(68, 20)
        Me.LabelE1.Name = "LabelE1"
        Me.LabelE1.Size = New System.Drawing.Size(20, 13)
        Me.LabelE1.TabIndex = 1
        Me.LabelE1.Text = "E1"
        '
        'LabelE0
        '
        Me.LabelE0.AutoSize = True
        Me.LabelE0.Location = New System.Drawing.Point(118, 20)
        Me.LabelE0.Name = "LabelE0"
        Me.LabelE0.Size = New System.Drawing.Size(20, 13)
        Me.LabelE0.TabIndex = 2
        Me.LabelE0.Text = "E0"
        '
        'LabelRW
        '
        Me.LabelRW.AutoSize = True
        Me.LabelRW.Location = New System.Drawing.Point(166, 20)
        Me.LabelRW.Name = "LabelRW"
        Me.LabelRW.Size = New System.Drawing.Size(23, 13)
        Me.LabelRW.TabIndex = 3
        Me.LabelRW.Text = "RW"
        '
        'butTargetedDeviceAddE2
        '
        Me.butTargetedDeviceAddE2.Location = New System.Drawing.Point(10, 38)
        Me.butTargetedDeviceAddE2.Name = "butTargetedDeviceAddE2"
        Me.butTargetedDeviceAddE2.Size = New System.Drawing.Size(36, 28)
        Me.butTargetedDeviceAddE2.TabIndex = 4
        Me.butTargetedDeviceAddE2.Text = "0"
        Me.butTargetedDeviceAddE2.UseVisualStyleBackColor = True
        '
        'butTargetedDeviceAddE1
        '
        Me.butTargetedDeviceAddE1.Location = New System.Drawing.Point(60, 38)
        Me.butTargetedDeviceAddE1.Name = "butTargetedDeviceAddE1"
        Me.butTargetedDeviceAddE1.Size = New System.Drawing.Size(36, 28)
        Me.butTargetedDeviceAddE1.TabIndex = 5
        Me.butTargetedDeviceAddE1.Text = "1"
        Me.butTargetedDeviceAddE1.UseVisualStyleBackColor = True
        '
        'butTargetedDeviceAddE0
        '
        Me.butTargetedDeviceAddE0.Location = New System.Drawing.Point(110, 38)
        Me.butTargetedDeviceAddE0.Name = "butTargetedDeviceAddE0"
        Me.butTargetedDeviceAddE0.Size = New System.Drawing.Size(36, 28)
        Me.butTargetedDeviceAddE0.TabIndex = 6
        Me.butTargetedDeviceAddE0.Text = "1"
        Me.butTargetedDeviceAddE0.UseVisualStyleBackColor = True
        '
        'ButtonRW
        '
        Me.ButtonRW.Location = New System.Drawing.Point(160, 38)
        Me.ButtonRW.Name = "ButtonRW"
        Me.ButtonRW.Size = New System.Drawing.Size(36, 28)
        Me.ButtonRW.TabIndex = 7
        Me.ButtonRW.Text = "0"
        Me.ButtonRW.UseVisualStyleBackColor = True
        '
        'TabOTP
        '
        Me.TabOTP.Controls.Add(Me.Panel4)
        Me.TabOTP.Controls.Add(Me.Label14)
        Me.TabOTP.Controls.Add(Me.gridStaticOTP)
        Me.TabOTP.Location = New System.Drawing.Point(4, 22)
        Me.TabOTP.Name = "TabOTP"
        Me.TabOTP.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOTP.Size = New System.Drawing.Size(1119, 574)
        Me.TabOTP.TabIndex = 3
        Me.TabOTP.Text = "OTP"
        Me.TabOTP.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.butOTPreadAll)
        Me.Panel4.Location = New System.Drawing.Point(6, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(148, 52)
        Me.Panel4.TabIndex = 0
        '
        'butOTPreadAll
        '
        Me.butOTPreadAll.Location = New System.Drawing.Point(10, 10)
        Me.butOTPreadAll.Name = "butOTPreadAll"
        Me.butOTPreadAll.Size = New System.Drawing.Size(120, 30)
        Me.butOTPreadAll.TabIndex = 0
        Me.butOTPreadAll.Text = "Read All"
        Me.butOTPreadAll.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(170, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Read-only system information"
        '
        'gridStaticOTP
        '
        Me.gridStaticOTP.AllowUserToAddRows = False
        Me.gridStaticOTP.AllowUserToDeleteRows = False
        Me.gridStaticOTP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridStaticOTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStaticOTP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.gridStaticOTP.Location = New System.Drawing.Point(170, 30)
        Me.gridStaticOTP.MultiSelect = False
        Me.gridStaticOTP.Name = "gridStaticOTP"
        Me.gridStaticOTP.ReadOnly = True
        Me.gridStaticOTP.RowHeadersVisible = False
        Me.gridStaticOTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStaticOTP.Size = New System.Drawing.Size(345, 202)
        Me.gridStaticOTP.TabIndex = 2
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'tabReadNDEFfile
        '
        Me.tabReadNDEFfile.Controls.Add(Me.butReadNDEFfile)
        Me.tabReadNDEFfile.Controls.Add(Me.lblNDEFlength)
        Me.tabReadNDEFfile.Controls.Add(Me.txtNDEFlength)
        Me.tabReadNDEFfile.Controls.Add(Me.txtNDEFData)
        Me.tabReadNDEFfile.Controls.Add(Me.txtNDEFbinaryData)
        Me.tabReadNDEFfile.Location = New System.Drawing.Point(4, 22)
        Me.tabReadNDEFfile.Name = "tabReadNDEFfile"
        Me.tabReadNDEFfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReadNDEFfile.Size = New System.Drawing.Size(1119, 574)
        Me.tabReadNDEFfile.TabIndex = 4
        Me.tabReadNDEFfile.Text = "READ NDEF MSG"
        Me.tabReadNDEFfile.UseVisualStyleBackColor = True
        '
        'butReadNDEFfile
        '
        Me.butReadNDEFfile.Location = New System.Drawing.Point(16, 16)
        Me.butReadNDEFfile.Name = "butReadNDEFfile"
        Me.butReadNDEFfile.Size = New System.Drawing.Size(130, 40)
        Me.butReadNDEFfile.TabIndex = 0
        Me.butReadNDEFfile.Text = "Read NDEF Message"
        Me.butReadNDEFfile.UseVisualStyleBackColor = True
        '
        'lblNDEFlength
        '
        Me.lblNDEFlength.AutoSize = True
        Me.lblNDEFlength.Location = New System.Drawing.Point(16, 72)
        Me.lblNDEFlength.Name = "lblNDEFlength"
        Me.lblNDEFlength.Size = New System.Drawing.Size(67, 13)
        Me.lblNDEFlength.TabIndex = 1
        Me.lblNDEFlength.Text = "NDEF length"
        '
        'txtNDEFlength
        '
        Me.txtNDEFlength.Location = New System.Drawing.Point(16, 90)
        Me.txtNDEFlength.Name = "txtNDEFlength"
        Me.txtNDEFlength.Size = New System.Drawing.Size(80, 20)
        Me.txtNDEFlength.TabIndex = 2
        '
        'txtNDEFData
        '
        Me.txtNDEFData.Location = New System.Drawing.Point(170, 16)
        Me.txtNDEFData.Multiline = True
        Me.txtNDEFData.Name = "txtNDEFData"
        Me.txtNDEFData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNDEFData.Size = New System.Drawing.Size(560, 400)
        Me.txtNDEFData.TabIndex = 3
        '
        'txtNDEFbinaryData
        '
        Me.txtNDEFbinaryData.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNDEFbinaryData.Location = New System.Drawing.Point(750, 16)
        Me.txtNDEFbinaryData.Multiline = True
        Me.txtNDEFbinaryData.Name = "txtNDEFbinaryData"
        Me.txtNDEFbinaryData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNDEFbinaryData.Size = New System.Drawing.Size(350, 400)
        Me.txtNDEFbinaryData.TabIndex = 4
        Me.InitializeComponentPart2()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'tabWriteNDEFfile
        '
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFformatOptions)
        Me.tabWriteNDEFfile.Controls.Add(Me.butAddRecordToNDEFfile)
        Me.tabWriteNDEFfile.Controls.Add(Me.butViewNDEFfile2Write)
        Me.tabWriteNDEFfile.Controls.Add(Me.butReturnToMessagePreparation)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFTextUriSmartPoster)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFMIME)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFMIMEvarious)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFproprietary)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFvcard)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFBTPairing)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFpreparation)
        Me.tabWriteNDEFfile.Location = New System.Drawing.Point(4, 22)
        Me.tabWriteNDEFfile.Name = "tabWriteNDEFfile"
        Me.tabWriteNDEFfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWriteNDEFfile.Size = New System.Drawing.Size(1119, 574)
        Me.tabWriteNDEFfile.TabIndex = 5
        Me.tabWriteNDEFfile.Text = "WRITE NDEF MSG"
        Me.tabWriteNDEFfile.UseVisualStyleBackColor = True
        '
        'panNDEFformatOptions
        '
        Me.panNDEFformatOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatText)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatUri)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatSmartPoster)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEvcard)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEBTpairing)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEmedia)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEvarious)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEproprietary)
        Me.panNDEFformatOptions.Location = New System.Drawing.Point(6, 6)
        Me.panNDEFformatOptions.Name = "panNDEFformatOptions"
        Me.panNDEFformatOptions.Size = New System.Drawing.Size(150, 196)
        Me.panNDEFformatOptions.TabIndex = 0
        '
        'rdbNDEFformatText
        '
        Me.rdbNDEFformatText.AutoSize = True
        Me.rdbNDEFformatText.Location = New System.Drawing.Point(10, 6)
        Me.rdbNDEFformatText.Name = "rdbNDEFformatText"
        Me.rdbNDEFformatText.Size = New System.Drawing.Size(46, 17)
        Me.rdbNDEFformatText.TabIndex = 0
        Me.rdbNDEFformatText.TabStop = True
        Me.rdbNDEFformatText.Text = "Text"
        Me.rdbNDEFformatText.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatUri
        '
        Me.rdbNDEFformatUri.AutoSize = True
        Me.rdbNDEFformatUri.Location = New System.Drawing.Point(10, 29)
        Me.rdbNDEFformatUri.Name = "rdbNDEFformatUri"
        Me.rdbNDEFformatUri.Size = New System.Drawing.Size(38, 17)
        Me.rdbNDEFformatUri.TabIndex = 1
        Me.rdbNDEFformatUri.TabStop = True
        Me.rdbNDEFformatUri.Text = "Uri"
        Me.rdbNDEFformatUri.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatSmartPoster
        '
        Me.rdbNDEFformatSmartPoster.AutoSize = True
        Me.rdbNDEFformatSmartPoster.Location = New System.Drawing.Point(10, 52)
        Me.rdbNDEFformatSmartPoster.Name = "rdbNDEFformatSmartPoster"
        Me.rdbNDEFformatSmartPoster.Size = New System.Drawing.Size(80, 17)
        Me.rdbNDEFformatSmartPoster.TabIndex = 2
        Me.rdbNDEFformatSmartPoster.TabStop = True
        Me.rdbNDEFformatSmartPoster.Text = "SmartPoster"
        Me.rdbNDEFformatSmartPoster.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEvcard
        '
        Me.rdbNDEFformatMIMEvcard.AutoSize = True
        Me.rdbNDEFformatMIMEvcard.Location = New System.Drawing.Point(10, 75)
        Me.rdbNDEFformatMIMEvcard.Name = "rdbNDEFformatMIMEvcard"
        Me.rdbNDEFformatMIMEvcard.Size = New System.Drawing.Size(53, 17)
        Me.rdbNDEFformatMIMEvcard.TabIndex = 3
        Me.rdbNDEFformatMIMEvcard.TabStop = True
        Me.rdbNDEFformatMIMEvcard.Text = "vCard"
        Me.rdbNDEFformatMIMEvcard.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEBTpairing
        '
        Me.rdbNDEFformatMIMEBTpairing.AutoSize = True
        Me.rdbNDEFformatMIMEBTpairing.Location = New System.Drawing.Point(10, 98)
        Me.rdbNDEFformatMIMEBTpairing.Name = "rdbNDEFformatMIMEBTpairing"
        Me.rdbNDEFformatMIMEBTpairing.Size = New System.Drawing.Size(75, 17)
        Me.rdbNDEFformatMIMEBTpairing.TabIndex = 4
        Me.rdbNDEFformatMIMEBTpairing.TabStop = True
        Me.rdbNDEFformatMIMEBTpairing.Text = "BT pairing"
        Me.rdbNDEFformatMIMEBTpairing.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEmedia
        '
        Me.rdbNDEFformatMIMEmedia.AutoSize = True
        Me.rdbNDEFformatMIMEmedia.Location = New System.Drawing.Point(10, 121)
        Me.rdbNDEFformatMIMEmedia.Name = "rdbNDEFformatMIMEmedia"
        Me.rdbNDEFformatMIMEmedia.Size = New System.Drawing.Size(50, 17)
        Me.rdbNDEFformatMIMEmedia.TabIndex = 5
        Me.rdbNDEFformatMIMEmedia.TabStop = True
        Me.rdbNDEFformatMIMEmedia.Text = "MIME"
        Me.rdbNDEFformatMIMEmedia.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEvarious
        '
        Me.rdbNDEFformatMIMEvarious.AutoSize = True
        Me.rdbNDEFformatMIMEvarious.Location = New System.Drawing.Point(10, 144)
        Me.rdbNDEFformatMIMEvarious.Name = "rdbNDEFformatMIMEvarious"
        Me.rdbNDEFformatMIMEvarious.Size = New System.Drawing.Size(130, 17)
        Me.rdbNDEFformatMIMEvarious.TabIndex = 6
        Me.rdbNDEFformatMIMEvarious.TabStop = True
        Me.rdbNDEFformatMIMEvarious.Text = "MIME various / External"
        Me.rdbNDEFformatMIMEvarious.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEproprietary
        '
        Me.rdbNDEFformatMIMEproprietary.AutoSize = True
        Me.rdbNDEFformatMIMEproprietary.Location = New System.Drawing.Point(10, 167)
        Me.rdbNDEFformatMIMEproprietary.Name = "rdbNDEFformatMIMEproprietary"
        Me.rdbNDEFformatMIMEproprietary.Size = New System.Drawing.Size(79, 17)
        Me.rdbNDEFformatMIMEproprietary.TabIndex = 7
        Me.rdbNDEFformatMIMEproprietary.TabStop = True
        Me.rdbNDEFformatMIMEproprietary.Text = "Proprietary"
        Me.rdbNDEFformatMIMEproprietary.UseVisualStyleBackColor = True
        '
        'butAddRecordToNDEFfile
        '
        Me.butAddRecordToNDEFfile.Location = New System.Drawing.Point(6, 208)
        Me.butAddRecordToNDEFfile.Name = "butAddRecordToNDEFfile"
        Me.butAddRecordToNDEFfile.Size = New System.Drawing.Size(150, 40)
        Me.butAddRecordToNDEFfile.TabIndex = 1
        Me.butAddRecordToNDEFfile.Text = "Create NDEF Message with selected record"
        Me.butAddRecordToNDEFfile.UseVisualStyleBackColor = True
        '
        'butViewNDEFfile2Write
        '
        Me.butViewNDEFfile2Write.Location = New System.Drawing.Point(6, 254)
        Me.butViewNDEFfile2Write.Name = "butViewNDEFfile2Write"
        Me.butViewNDEFfile2Write.Size = New System.Drawing.Size(150, 40)
        Me.butViewNDEFfile2Write.TabIndex = 2
        Me.butViewNDEFfile2Write.Text = "View prepared NDEF Message"
        Me.butViewNDEFfile2Write.UseVisualStyleBackColor = True
        '
        'butReturnToMessagePreparation
        '
        Me.butReturnToMessagePreparation.Location = New System.Drawing.Point(6, 300)
        Me.butReturnToMessagePreparation.Name = "butReturnToMessagePreparation"
        Me.butReturnToMessagePreparation.Size = New System.Drawing.Size(150, 40)
        Me.butReturnToMessagePreparation.TabIndex = 3
        Me.butReturnToMessagePreparation.Text = "Return to message preparation"
        Me.butReturnToMessagePreparation.UseVisualStyleBackColor = True
        '
        'panNDEFTextUriSmartPoster
        '
        Me.panNDEFTextUriSmartPoster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblTextUriSp)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblPleaseTypeText)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.txtNdefMessageText)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblUriPrefix)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lstListOfUriPrefix)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblPleaseTypeUri)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.txtNdefMessageUri)
        Me.panNDEFTextUriSmartPoster.Location = New System.Drawing.Point(162, 6)
        Me.panNDEFTextUriSmartPoster.Name = "panNDEFTextUriSmartPoster"
        Me.panNDEFTextUriSmartPoster.Size = New System.Drawing.Size(470, 150)
        Me.panNDEFTextUriSmartPoster.TabIndex = 4
        '
        'lblTextUriSp
        '
        Me.lblTextUriSp.AutoSize = True
        Me.lblTextUriSp.Location = New System.Drawing.Point(6, 4)
        Me.lblTextUriSp.Name = "lblTextUriSp"
        Me.lblTextUriSp.Size = New System.Drawing.Size(160, 13)
        Me.lblTextUriSp.TabIndex = 0
        Me.lblTextUriSp.Text = "Text / Uri / SmartPoster record"
        '
        'lblPleaseTypeText
        '
        Me.lblPleaseTypeText.AutoSize = True
        Me.lblPleaseTypeText.Location = New System.Drawing.Point(6, 24)
        Me.lblPleaseTypeText.Name = "lblPleaseTypeText"
        Me.lblPleaseTypeText.Size = New System.Drawing.Size(110, 13)
        Me.lblPleaseTypeText.TabIndex = 1
        Me.lblPleaseTypeText.Text = "Please type your text"
        '
        'txtNdefMessageText
        '
        Me.txtNdefMessageText.Location = New System.Drawing.Point(6, 42)
        Me.txtNdefMessageText.Name = "txtNdefMessageText"
        Me.txtNdefMessageText.Size = New System.Drawing.Size(456, 20)
        Me.txtNdefMessageText.TabIndex = 2
        '
        'lblUriPrefix
        '
        Me.lblUriPrefix.AutoSize = True
        Me.lblUriPrefix.Location = New System.Drawing.Point(6, 68)
        Me.lblUriPrefix.Name = "lblUriPrefix"
        Me.lblUriPrefix.Size = New System.Drawing.Size(52, 13)
        Me.lblUriPrefix.TabIndex = 3
        Me.lblUriPrefix.Text = "Uri prefix"
        '
        'lstListOfUriPrefix
        '
        Me.lstListOfUriPrefix.FormattingEnabled = True
        Me.lstListOfUriPrefix.Location = New System.Drawing.Point(6, 86)
        Me.lstListOfUriPrefix.Name = "lstListOfUriPrefix"
        Me.lstListOfUriPrefix.Size = New System.Drawing.Size(160, 56)
        Me.lstListOfUriPrefix.TabIndex = 4
        '
        'lblPleaseTypeUri
        '
        Me.lblPleaseTypeUri.AutoSize = True
        Me.lblPleaseTypeUri.Location = New System.Drawing.Point(172, 68)
        Me.lblPleaseTypeUri.Name = "lblPleaseTypeUri"
        Me.lblPleaseTypeUri.Size = New System.Drawing.Size(105, 13)
        Me.lblPleaseTypeUri.TabIndex = 5
        Me.lblPleaseTypeUri.Text = "Please type your Uri"
        '
        'txtNdefMessageUri
        '
        Me.txtNdefMessageUri.Location = New System.Drawing.Point(172, 86)
        Me.txtNdefMessageUri.Name = "txtNdefMessageUri"
        Me.txtNdefMessageUri.Size = New System.Drawing.Size(290, 20)
        Me.txtNdefMessageUri.TabIndex = 6
        '
        'panNDEFMIME
        '
        Me.panNDEFMIME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFMIME.Controls.Add(Me.Label18)
        Me.panNDEFMIME.Controls.Add(Me.Label7)
        Me.panNDEFMIME.Controls.Add(Me.cboMIMEtype)
        Me.panNDEFMIME.Controls.Add(Me.Label9)
        Me.panNDEFMIME.Controls.Add(Me.txtMIMEmessage)
        Me.panNDEFMIME.Location = New System.Drawing.Point(162, 162)
        Me.panNDEFMIME.Name = "panNDEFMIME"
        Me.panNDEFMIME.Size = New System.Drawing.Size(470, 96)
        Me.panNDEFMIME.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "MIME record"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "MIME type"
        '
        'cboMIMEtype
        '
        Me.cboMIMEtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMIMEtype.FormattingEnabled = True
        Me.cboMIMEtype.Location = New System.Drawing.Point(90, 25)
        Me.cboMIMEtype.Name = "cboMIMEtype"
        Me.cboMIMEtype.Size = New System.Drawing.Size(372, 21)
        Me.cboMIMEtype.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Message"
        '
        'txtMIMEmessage
        '
        Me.txtMIMEmessage.Location = New System.Drawing.Point(90, 52)
        Me.txtMIMEmessage.Multiline = True
        Me.txtMIMEmessage.Name = "txtMIMEmessage"
        Me.txtMIMEmessage.Size = New System.Drawing.Size(372, 36)
        Me.txtMIMEmessage.TabIndex = 4
        '
        'panNDEFMIMEvarious
        '
        Me.panNDEFMIMEvarious.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFMIMEvarious.Controls.Add(Me.Label6)
        Me.panNDEFMIMEvarious.Controls.Add(Me.rdbTNF_MIME)
        Me.panNDEFMIMEvarious.Controls.Add(Me.rdbTNF_EXTERNAL)
        Me.panNDEFMIMEvarious.Controls.Add(Me.Label8)
        Me.panNDEFMIMEvarious.Controls.Add(Me.txtMIMEvarioustype)
        Me.panNDEFMIMEvarious.Controls.Add(Me.lblMIMEvariousmessage)
        Me.panNDEFMIMEvarious.Controls.Add(Me.txtMIMEvariousMessage)
        Me.panNDEFMIMEvarious.Location = New System.Drawing.Point(162, 264)
        Me.panNDEFMIMEvarious.Name = "panNDEFMIMEvarious"
        Me.panNDEFMIMEvarious.Size = New System.Drawing.Size(470, 96)
        Me.panNDEFMIMEvarious.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Record TNF"
        '
        'rdbTNF_MIME
        '
        Me.rdbTNF_MIME.AutoSize = True
        Me.rdbTNF_MIME.Location = New System.Drawing.Point(90, 2)
        Me.rdbTNF_MIME.Name = "rdbTNF_MIME"
        Me.rdbTNF_MIME.Size = New System.Drawing.Size(100, 17)
        Me.rdbTNF_MIME.TabIndex = 1
        Me.rdbTNF_MIME.TabStop = True
        Me.rdbTNF_MIME.Text = "MIME (0x02)"
        Me.rdbTNF_MIME.UseVisualStyleBackColor = True
        '
        'rdbTNF_EXTERNAL
        '
        Me.rdbTNF_EXTERNAL.AutoSize = True
        Me.rdbTNF_EXTERNAL.Location = New System.Drawing.Point(220, 2)
        Me.rdbTNF_EXTERNAL.Name = "rdbTNF_EXTERNAL"
        Me.rdbTNF_EXTERNAL.Size = New System.Drawing.Size(110, 17)
        Me.rdbTNF_EXTERNAL.TabIndex = 2
        Me.rdbTNF_EXTERNAL.TabStop = True
        Me.rdbTNF_EXTERNAL.Text = "External (0x04)"
        Me.rdbTNF_EXTERNAL.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Type"
        '
        'txtMIMEvarioustype
        '
        Me.txtMIMEvarioustype.Location = New System.Drawing.Point(90, 25)
        Me.txtMIMEvarioustype.Name = "txtMIMEvarioustype"
        Me.txtMIMEvarioustype.Size = New System.Drawing.Size(372, 20)
        Me.txtMIMEvarioustype.TabIndex = 4
        '
        'lblMIMEvariousmessage
        '
        Me.lblMIMEvariousmessage.AutoSize = True
        Me.lblMIMEvariousmessage.Location = New System.Drawing.Point(6, 54)
        Me.lblMIMEvariousmessage.Name = "lblMIMEvariousmessage"
        Me.lblMIMEvariousmessage.Size = New System.Drawing.Size(50, 13)
        Me.lblMIMEvariousmessage.TabIndex = 5
        Me.lblMIMEvariousmessage.Text = "Message"
        '
        'txtMIMEvariousMessage
        '
        Me.txtMIMEvariousMessage.Location = New System.Drawing.Point(90, 52)
        Me.txtMIMEvariousMessage.Multiline = True
        Me.txtMIMEvariousMessage.Name = "txtMIMEvariousMessage"
        Me.txtMIMEvariousMessage.Size = New System.Drawing.Size(372, 36)
        Me.txtMIMEvariousMessage.TabIndex = 6
        '
        'panNDEFproprietary
        '
        Me.panNDEFproprietary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFproprietary.Controls.Add(Me.lblNDEFproprietary)
        Me.panNDEFproprietary.Controls.Add(Me.txtBINARYmessage)
        Me.panNDEFproprietary.Controls.Add(Me.lblNDEFproprietaryWarning)
        Me.panNDEFproprietary.Location = New System.Drawing.Point(162, 366)
        Me.panNDEFproprietary.Name = "panNDEFproprietary"
        Me.panNDEFproprietary.Size = New System.Drawing.Size(470, 78)
        Me.panNDEFproprietary.TabIndex = 7
        '
        'lblNDEFproprietary
        '
        Me.lblNDEFproprietary.AutoSize = True
        Me.lblNDEFproprietary.Location = New System.Drawing.Point(6, 4)
        Me.lblNDEFproprietary.Name = "lblNDEFproprietary"
        Me.lblNDEFproprietary.Size = New System.Drawing.Size(230, 13)
        Me.lblNDEFproprietary.TabIndex = 0
        Me.lblNDEFproprietary.Text = "Proprietary record: binary data (hexadecimal)"
        '
        'txtBINARYmessage
        '
        Me.txtBINARYmessage.Location = New System.Drawing.Point(6, 22)
        Me.txtBINARYmessage.Multiline = True
        Me.txtBINARYmessage.Name = "txtBINARYmessage"
        Me.txtBINARYmessage.Size = New System.Drawing.Size(456, 34)
        Me.txtBINARYmessage.TabIndex = 1
        '
        'lblNDEFproprietaryWarning
        '
        Me.lblNDEFproprietaryWarning.AutoSize = True
        Me.lblNDEFproprietaryWarning.Location = New System.Drawing.Point(6, 60)
        Me.lblNDEFproprietaryWarning.Name = "lblNDEFproprietaryWarning"
        Me.lblNDEFproprietaryWarning.Size = New System.Drawing.Size(300, 13)
        Me.lblNDEFproprietaryWarning.TabIndex = 2
        Me.lblNDEFproprietaryWarning.Text = "Warning: only hexadecimal characters (0-9, A-F) are allowed"
        '
        'panNDEFvcard
        '
        Me.panNDEFvcard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFvcard.Controls.Add(Me.rdbVcardConfigByField)
        Me.panNDEFvcard.Controls.Add(Me.rdbVcardConfigByFile)
        Me.panNDEFvcard.Controls.Add(Me.butImportVcard)
        Me.panNDEFvcard.Controls.Add(Me.lblTitle)
        Me.panNDEFvcard.Controls.Add(Me.cboVcardTitle)
        Me.panNDEFvcard.Controls.Add(Me.lblName)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardName)
        Me.panNDEFvcard.Controls.Add(Me.lblFirstName)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardFirstName)
        Me.panNDEFvcard.Controls.Add(Me.lblemail2)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardEmail)
        Me.panNDEFvcard.Controls.Add(Me.lblOrganisation)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardOrganisation)
        Me.panNDEFvcard.Controls.Add(Me.lblGroupeDivision)
        Me.panNDEFvcard.Controls.Add(Me.TextBox5)
        Me.panNDEFvcard.Controls.Add(Me.lblJobTitle)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardJobTitle)
        Me.panNDEFvcard.Controls.Add(Me.lblUri)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardUrl)
        Me.panNDEFvcard.Controls.Add(Me.lblStreet)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressStreet)
        Me.panNDEFvcard.Controls.Add(Me.lblCity)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressCity)
        Me.panNDEFvcard.Controls.Add(Me.lblStateProvince)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressState)
        Me.panNDEFvcard.Controls.Add(Me.lblZipPostalCode)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressZIP)
        Me.panNDEFvcard.Controls.Add(Me.lblCountryRegion)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressCountry)
        Me.panNDEFvcard.Controls.Add(Me.lblPhoneNumber)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardPhoneNumber)
        Me.panNDEFvcard.Controls.Add(Me.lblFaxNumber)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardFaxNumber)
        Me.panNDEFvcard.Location = New System.Drawing.Point(638, 6)
        Me.panNDEFvcard.Name = "panNDEFvcard"
        Me.panNDEFvcard.Size = New System.Drawing.Size(475, 238)
        Me.panNDEFvcard.TabIndex = 8
        '
        'rdbVcardConfigByField
        '
        Me.rdbVcardConfigByField.AutoSize = True
        Me.rdbVcardConfigByField.Location = New System.Drawing.Point(6, 4)
        Me.rdbVcardConfigByField.Name = "rdbVcardConfigByField"
        Me.rdbVcardConfigByField.Size = New System.Drawing.Size(115, 17)
        Me.rdbVcardConfigByField.TabIndex = 0
        Me.rdbVcardConfigByField.TabStop = True
        Me.rdbVcardConfigByField.Text = "Configure by field"
        Me.rdbVcardConfigByField.UseVisualStyleBackColor = True
        '
        'rdbVcardConfigByFile
        '
        Me.rdbVcardConfigByFile.AutoSize = True
        Me.rdbVcardConfigByFile.Location = New System.Drawing.Point(140, 4)
        Me.rdbVcardConfigByFile.Name = "rdbVcardConfigByFile"
        Me.rdbVcardConfigByFile.Size = New System.Drawing.Size(120, 17)
        Me.rdbVcardConfigByFile.TabIndex = 1
        Me.rdbVcardConfigByFile.TabStop = True
        Me.rdbVcardConfigByFile.Text = "Configure from file"
        Me.rdbVcardConfigByFile.UseVisualStyleBackColor = True
        '
        'butImportVcard
        '
        Me.butImportVcard.Location = New System.Drawing.Point(330, 2)
        Me.butImportVcard.Name = "butImportVcard"
        Me.butImportVcard.Size = New System.Drawing.Size(135, 24)
        Me.butImportVcard.TabIndex = 2
        Me.butImportVcard.Text = "Import vCard file"
        Me.butImportVcard.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(6, 37)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(27, 13)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "Title"
        '
        'cboVcardTitle
        '
        Me.cboVcardTitle.FormattingEnabled = True
        Me.cboVcardTitle.Location = New System.Drawing.Point(90, 34)
        Me.cboVcardTitle.Name = "cboVcardTitle"
        Me.cboVcardTitle.Size = New System.Drawing.Size(140, 21)
        Me.cboVcardTitle.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(6, 62)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Name"
        '
        'txtVcardName
        '
        Me.txtVcardName.Location = New System.Drawing.Point(90, 59)
        Me.txtVcardName.Name = "txtVcardName"
        Me.txtVcardName.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardName.TabIndex = 6
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(6, 87)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(55, 13)
        Me.lblFirstName.TabIndex = 7
        Me.lblFirstName.Text = "First name"
        '
        'txtVcardFirstName
        '
        Me.txtVcardFirstName.Location = New System.Drawing.Point(90, 84)
        Me.txtVcardFirstName.Name = "txtVcardFirstName"
        Me.txtVcardFirstName.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardFirstName.TabIndex = 8
        '
        'lblemail2
        '
        Me.lblemail2.AutoSize = True
        Me.lblemail2.Location = New System.Drawing.Point(6, 112)
        Me.lblemail2.Name = "lblemail2"
        Me.lblemail2.Size = New System.Drawing.Size(35, 13)
        Me.lblemail2.TabIndex = 9
        Me.lblemail2.Text = "E-mail"
        '
        'txtVcardEmail
        '
        Me.txtVcardEmail.Location = New System.Drawing.Point(90, 109)
        Me.txtVcardEmail.Name = "txtVcardEmail"
        Me.txtVcardEmail.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardEmail.TabIndex = 10
        '
        'lblOrganisation
        '
        Me.lblOrganisation.AutoSize = True
        Me.lblOrganisation.Location = New System.Drawing.Point(6, 137)
        Me.lblOrganisation.Name = "lblOrganisation"
        Me.lblOrganisation.Size = New System.Drawing.Size(66, 13)
        Me.lblOrganisation.TabIndex = 11
        Me.lblOrganisation.Text = "Organisation"
        '
        'txtVcardOrganisation
        '
        Me.txtVcardOrganisation.Location = New System.Drawing.Point(90, 134)
        Me.txtVcardOrganisation.Name = "txtVcardOrganisation"
        Me.txtVcardOrganisation.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardOrganisation.TabIndex = 12
        '
        'lblGroupeDivision
        '
        Me.lblGroupeDivision.AutoSize = True
        Me.lblGroupeDivision.Location = New System.Drawing.Point(6, 162)
        Me.lblGroupeDivision.Name = "lblGroupeDivision"
        Me.lblGroupeDivision.Size = New System.Drawing.Size(82, 13)
        Me.lblGroupeDivision.TabIndex = 13
        Me.lblGroupeDivision.Text = "Group / Division"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(90, 159)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(140, 20)
        Me.TextBox5.TabIndex = 14
        '
        'lblJobTitle
        '
        Me.lblJobTitle.AutoSize = True
        Me.lblJobTitle.Location = New System.Drawing.Point(6, 187)
        Me.lblJobTitle.Name = "lblJobTitle"
        Me.lblJobTitle.Size = New System.Drawing.Size(45, 13)
        Me.lblJobTitle.TabIndex = 15
        Me.lblJobTitle.Text = "Job title"
        '
        'txtVcardJobTitle
        '
        Me.txtVcardJobTitle.Location = New System.Drawing.Point(90, 184)
        Me.txtVcardJobTitle.Name = "txtVcardJobTitle"
        Me.txtVcardJobTitle.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardJobTitle.TabIndex = 16
        '
        'lblUri
        '
        Me.lblUri.AutoSize = True
        Me.lblUri.Location = New System.Drawing.Point(6, 212)
        Me.lblUri.Name = "lblUri"
        Me.lblUri.Size = New System.Drawing.Size(20, 13)
        Me.lblUri.TabIndex = 17
        Me.lblUri.Text = "Url"
        '
        'txtVcardUrl
        '
        Me.txtVcardUrl.Location = New System.Drawing.Point(90, 209)
        Me.txtVcardUrl.Name = "txtVcardUrl"
        Me.txtVcardUrl.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardUrl.TabIndex = 18
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(240, 37)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(35, 13)
        Me.lblStreet.TabIndex = 19
        Me.lblStreet.Text = "Street"
        '
        'txtVcardAddressStreet
        '
        Me.txtVcardAddressStreet.Location = New System.Drawing.Point(324, 34)
        Me.txtVcardAddressStreet.Name = "txtVcardAddressStreet"
        Me.txtVcardAddressStreet.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardAddressStreet.TabIndex = 20
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(240, 62)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 13)
        Me.lblCity.TabIndex = 21
        Me.lblCity.Text = "City"
        '
        'txtVcardAddressCity
        '
        Me.txtVcardAddressCity.Location = New System.Drawing.Point(324, 59)
        Me.txtVcardAddressCity.Name = "txtVcardAddressCity"
        Me.txtVcardAddressCity.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardAddressCity.TabIndex = 22
        '
        'lblStateProvince
        '
        Me.lblStateProvince.AutoSize = True
        Me.lblStateProvince.Location = New System.Drawing.Point(240, 87)
        Me.lblStateProvince.Name = "lblStateProvince"
        Me.lblStateProvince.Size = New System.Drawing.Size(82, 13)
        Me.lblStateProvince.TabIndex = 23
        Me.lblStateProvince.Text = "State / Province"
        '
        'txtVcardAddressState
        '
        Me.txtVcardAddressState.Location = New System.Drawing.Point(324, 84)
        Me.txtVcardAddressState.Name = "txtVcardAddressState"
        Me.txtVcardAddressState.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardAddressState.TabIndex = 24
        '
        'lblZipPostalCode
        '
        Me.lblZipPostalCode.AutoSize = True
        Me.lblZipPostalCode.Location = New System.Drawing.Point(240, 112)
        Me.lblZipPostalCode.Name = "lblZipPostalCode"
        Me.lblZipPostalCode.Size = New System.Drawing.Size(83, 13)
        Me.lblZipPostalCode.TabIndex = 25
        Me.lblZipPostalCode.Text = "ZIP / Postal code"
        '
        'txtVcardAddressZIP
        '
        Me.txtVcardAddressZIP.Location = New System.Drawing.Point(324, 109)
        Me.txtVcardAddressZIP.Name = "txtVcardAddressZIP"
        Me.txtVcardAddressZIP.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardAddressZIP.TabIndex = 26
        '
        'lblCountryRegion
        '
        Me.lblCountryRegion.AutoSize = True
        Me.lblCountryRegion.Location = New System.Drawing.Point(240, 137)
        Me.lblCountryRegion.Name = "lblCountryRegion"
        Me.lblCountryRegion.Size = New System.Drawing.Size(84, 13)
        Me.lblCountryRegion.TabIndex = 27
        Me.lblCountryRegion.Text = "Country / Region"
        '
        'txtVcardAddressCountry
        '
        Me.txtVcardAddressCountry.Location = New System.Drawing.Point(324, 134)
        Me.txtVcardAddressCountry.Name = "txtVcardAddressCountry"
        Me.txtVcardAddressCountry.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardAddressCountry.TabIndex = 28
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.AutoSize = True
        Me.lblPhoneNumber.Location = New System.Drawing.Point(240, 162)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(73, 13)
        Me.lblPhoneNumber.TabIndex = 29
        Me.lblPhoneNumber.Text = "Phone number"
        '
        'txtVcardPhoneNumber
        '
        Me.txtVcardPhoneNumber.Location = New System.Drawing.Point(324, 159)
        Me.txtVcardPhoneNumber.Name = "txtVcardPhoneNumber"
        Me.txtVcardPhoneNumber.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardPhoneNumber.TabIndex = 30
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.AutoSize = True
        Me.lblFaxNumber.Location = New System.Drawing.Point(240, 187)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(59, 13)
        Me.lblFaxNumber.TabIndex = 31
        Me.lblFaxNumber.Text = "Fax number"
        '
        'txtVcardFaxNumber
        '
        Me.txtVcardFaxNumber.Location = New System.Drawing.Point(324, 184)
        Me.txtVcardFaxNumber.Name = "txtVcardFaxNumber"
        Me.txtVcardFaxNumber.Size = New System.Drawing.Size(140, 20)
        Me.txtVcardFaxNumber.TabIndex = 32
        '
        'panNDEFBTPairing
        '
        Me.panNDEFBTPairing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFBTPairing.Controls.Add(Me.lblConfigureYourBluetothDevice)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTtype)
        Me.panNDEFBTPairing.Controls.Add(Me.Label5)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_5)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress4)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_4)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress3)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_3)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress2)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_2)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_1)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress0)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_0)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOptLocalName)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTLocalName)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOptClassOfDevice)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_2)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_0)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOpt16bitServiceClass)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTUUID_1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTUUID_0)
        Me.panNDEFBTPairing.Controls.Add(Me.cboUUDIexamples)
        Me.panNDEFBTPairing.Controls.Add(Me.butSetDefaultValues)
        Me.panNDEFBTPairing.Location = New System.Drawing.Point(638, 250)
        Me.panNDEFBTPairing.Name = "panNDEFBTPairing"
        Me.panNDEFBTPairing.Size = New System.Drawing.Size(475, 194)
        Me.panNDEFBTPairing.TabIndex = 9
        '
        'lblConfigureYourBluetothDevice
        '
        Me.lblConfigureYourBluetothDevice.AutoSize = True
        Me.lblConfigureYourBluetothDevice.Location = New System.Drawing.Point(6, 4)
        Me.lblConfigureYourBluetothDevice.Name = "lblConfigureYourBluetothDevice"
        Me.lblConfigureYourBluetothDevice.Size = New System.Drawing.Size(160, 13)
        Me.lblConfigureYourBluetothDevice.TabIndex = 0
        Me.lblConfigureYourBluetothDevice.Text = "Configure your Bluetooth device"
        '
        'lblBTtype
        '
        Me.lblBTtype.AutoSize = True
        Me.lblBTtype.Location = New System.Drawing.Point(240, 4)
        Me.lblBTtype.Name = "lblBTtype"
        Me.lblBTtype.Size = New System.Drawing.Size(200, 13)
        Me.lblBTtype.TabIndex = 1
        Me.lblBTtype.Text = "Type: application/vnd.bluetooth.ep.oob"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Device address"
        '
        'txtBTdeviceAddress_5
        '
        Me.txtBTdeviceAddress_5.Location = New System.Drawing.Point(110, 27)
        Me.txtBTdeviceAddress_5.MaxLength = 2
        Me.txtBTdeviceAddress_5.Name = "txtBTdeviceAddress_5"
        Me.txtBTdeviceAddress_5.Size = New System.Drawing.Size(26, 20)
        Me.txtBTdeviceAddress_5.TabIndex = 3
        '
        'lblBTdeviceAddress4
        '
        Me.lblBTdeviceAddress4.AutoSize = True
        Me.lblBTdeviceAddress4.Location = New System.Drawing.Point(137, 30)
        Me.lblBTdeviceAddress4.Name = "lblBTdeviceAddress4"
        Me.lblBTdeviceAddress4.Size = New System.Drawing.Size(10, 13)
        Me.lblBTdeviceAddress4.TabIndex = 4
        Me.lblBTdeviceAddress4.Text = ":"
        '
        'txtBTdeviceAddress_4
        '
        Me.txtBTdeviceAddress_4.Location = New System.Drawing.Point(146, 27)
        Me.txtBTdeviceAddress_4.MaxLength = 2
        Me.txtBTdeviceAddress_4.Name = "txtBTdeviceAddress_4"
        Me.txtBTdeviceAddress_4.Size = New System.Drawing.Size(26, 20)
        Me.txtBTdeviceAddress_4.TabIndex = 5
        '
        'lblBTdeviceAddress3
        '
        Me.lblBTdeviceAddress3.AutoSize = True
        Me.lblBTdeviceAddress3.Location = New System.Drawing.Point(173, 30)
        Me.lblBTdeviceAddress3.Name = "lblBTdeviceAddress3"
        Me.lblBTdeviceAddress3.Size = New System.Drawing.Size(10, 13)
        Me.lblBTdeviceAddress3.TabIndex = 6
        Me.lblBTdeviceAddress3.Text = ":"
        '
        'txtBTdeviceAddress_3
        '
        Me.txtBTdeviceAddress_3.Location = New System.Drawing.Point(182, 27)
        Me.txtBTdeviceAddress_3.MaxLength = 2
        Me.txtBTdeviceAddress_3.Name = "txtBTdeviceAddress_3"
        Me.txtBTdeviceAddress_3.Size = New System.Drawing.Size(26, 20)
        Me.txtBTdeviceAddress_3.TabIndex = 7
        '
        'lblBTdeviceAddress2
        '
        Me.lblBTdeviceAddress2.AutoSize = True
        Me.lblBTdeviceAddress2.Location = New System.Drawing.Point(209, 30)
        Me.lblBTdeviceAddress2.Name = "lblBTdeviceAddress2"
        Me.lblBTdeviceAddress2.Size = New System.Drawing.Size(10, 13)
        Me.lblBTdeviceAddress2.TabIndex = 8
        Me.lblBTdeviceAddress2.Text = ":"
        '
        'txtBTdeviceAddress_2
        '
        Me.txtBTdeviceAddress_2.Location = New System.Drawing.Point(218, 27)
        Me.txtBTdeviceAddress_2.MaxLength = 2
        Me.txtBTdeviceAddress_2.Name = "txtBTdeviceAddress_2"
        Me.txtBTdeviceAddress_2.Size = New System.Drawing.Size(26, 20)
        Me.txtBTdeviceAddress_2.TabIndex = 9
        '
        'lblBTdeviceAddress1
        '
        Me.lblBTdeviceAddress1.AutoSize = True
        Me.lblBTdeviceAddress1.Location = New System.Drawing.Point(245, 30)
        Me.lblBTdeviceAddress1.Name = "lblBTdeviceAddress1"
        Me.lblBTdeviceAddress1.Size = New System.Drawing.Size(10, 13)
        Me.lblBTdeviceAddress1.TabIndex = 10
        Me.lblBTdeviceAddress1.Text = ":"
        '
        'txtBTdeviceAddress_1
        '
        Me.txtBTdeviceAddress_1.Location = New System.Drawing.Point(254, 27)
        Me.txtBTdeviceAddress_1.MaxLength = 2
        Me.txtBTdeviceAddress_1.Name = "txtBTdeviceAddress_1"
        Me.txtBTdeviceAddress_1.Size = New System.Drawing.Size(26, 20)
        Me.txtBTdeviceAddress_1.TabIndex = 11
        '
        'lblBTdeviceAddress0
        '
        Me.lblBTdeviceAddress0.AutoSize = True
        Me.lblBTdeviceAddress0.Location = New System.Drawing.Point(281, 30)
        Me.lblBTdeviceAddress0.Name = "lblBTdeviceAddress0"
        Me.lblBTdeviceAddress0.Size = New System.Drawing.Size(10, 13)
        Me.lblBTdeviceAddress0.TabIndex = 12
        Me.lblBTdeviceAddress0.Text = ":"
        '
        'txtBTdeviceAddress_0
        '
        Me.txtBTdeviceAddress_0.Location = New System.Drawing.Point(290, 27)
        Me.txtBTdeviceAddress_0.MaxLength = 2
        Me.txtBTdeviceAddress_0.Name = "txtBTdeviceAddress_0"
        Me.txtBTdeviceAddress_0.Size = New System.Drawing.Size(26, 20)
        Me.txtBTdeviceAddress_0.TabIndex = 13
        '
        'chkOptLocalName
        '
        Me.chkOptLocalName.AutoSize = True
        Me.chkOptLocalName.Location = New System.Drawing.Point(6, 58)
        Me.chkOptLocalName.Name = "chkOptLocalName"
        Me.chkOptLocalName.Size = New System.Drawing.Size(80, 17)
        Me.chkOptLocalName.TabIndex = 14
        Me.chkOptLocalName.Text = "Local name"
        Me.chkOptLocalName.UseVisualStyleBackColor = True
        '
        'txtBTLocalName
        '
        Me.txtBTLocalName.Location = New System.Drawing.Point(160, 56)
        Me.txtBTLocalName.Name = "txtBTLocalName"
        Me.txtBTLocalName.Size = New System.Drawing.Size(305, 20)
        Me.txtBTLocalName.TabIndex = 15
        '
        'chkOptClassOfDevice
        '
        Me.chkOptClassOfDevice.AutoSize = True
        Me.chkOptClassOfDevice.Location = New System.Drawing.Point(6, 86)
        Me.chkOptClassOfDevice.Name = "chkOptClassOfDevice"
        Me.chkOptClassOfDevice.Size = New System.Drawing.Size(100, 17)
        Me.chkOptClassOfDevice.TabIndex = 16
        Me.chkOptClassOfDevice.Text = "Class of device"
        Me.chkOptClassOfDevice.UseVisualStyleBackColor = True
        '
        'txtBTClassDevice_2
        '
        Me.txtBTClassDevice_2.Location = New System.Drawing.Point(160, 84)
        Me.txtBTClassDevice_2.MaxLength = 2
        Me.txtBTClassDevice_2.Name = "txtBTClassDevice_2"
        Me.txtBTClassDevice_2.Size = New System.Drawing.Size(26, 20)
        Me.txtBTClassDevice_2.TabIndex = 17
        '
        'txtBTClassDevice_1
        '
        Me.txtBTClassDevice_1.Location = New System.Drawing.Point(192, 84)
        Me.txtBTClassDevice_1.MaxLength = 2
        Me.txtBTClassDevice_1.Name = "txtBTClassDevice_1"
        Me.txtBTClassDevice_1.Size = New System.Drawing.Size(26, 20)
        Me.txtBTClassDevice_1.TabIndex = 18
        '
        'txtBTClassDevice_0
        '
        Me.txtBTClassDevice_0.Location = New System.Drawing.Point(224, 84)
        Me.txtBTClassDevice_0.MaxLength = 2
        Me.txtBTClassDevice_0.Name = "txtBTClassDevice_0"
        Me.txtBTClassDevice_0.Size = New System.Drawing.Size(26, 20)
        Me.txtBTClassDevice_0.TabIndex = 19
        '
        'chkOpt16bitServiceClass
        '
        Me.chkOpt16bitServiceClass.AutoSize = True
        Me.chkOpt16bitServiceClass.Location = New System.Drawing.Point(6, 114)
        Me.chkOpt16bitServiceClass.Name = "chkOpt16bitServiceClass"
        Me.chkOpt16bitServiceClass.Size = New System.Drawing.Size(148, 17)
        Me.chkOpt16bitServiceClass.TabIndex = 20
        Me.chkOpt16bitServiceClass.Text = "16-bit service class UUID"
        Me.chkOpt16bitServiceClass.UseVisualStyleBackColor = True
        '
        'txtBTUUID_1
        '
        Me.txtBTUUID_1.Location = New System.Drawing.Point(160, 112)
        Me.txtBTUUID_1.MaxLength = 2
        Me.txtBTUUID_1.Name = "txtBTUUID_1"
        Me.txtBTUUID_1.Size = New System.Drawing.Size(26, 20)
        Me.txtBTUUID_1.TabIndex = 21
        '
        'txtBTUUID_0
        '
        Me.txtBTUUID_0.Location = New System.Drawing.Point(192, 112)
        Me.txtBTUUID_0.MaxLength = 2
        Me.txtBTUUID_0.Name = "txtBTUUID_0"
        Me.txtBTUUID_0.Size = New System.Drawing.Size(26, 20)
        Me.txtBTUUID_0.TabIndex = 22
        '
        'cboUUDIexamples
        '
        Me.cboUUDIexamples.FormattingEnabled = True
        Me.cboUUDIexamples.Location = New System.Drawing.Point(230, 112)
        Me.cboUUDIexamples.Name = "cboUUDIexamples"
        Me.cboUUDIexamples.Size = New System.Drawing.Size(235, 21)
        Me.cboUUDIexamples.TabIndex = 23
        '
        'butSetDefaultValues
        '
        Me.butSetDefaultValues.Location = New System.Drawing.Point(6, 146)
        Me.butSetDefaultValues.Name = "butSetDefaultValues"
        Me.butSetDefaultValues.Size = New System.Drawing.Size(150, 30)
        Me.butSetDefaultValues.TabIndex = 24
        Me.butSetDefaultValues.Text = "Set default values"
        Me.butSetDefaultValues.UseVisualStyleBackColor = True
        '
        'panNDEFpreparation
        '
        Me.panNDEFpreparation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFpreparation.Controls.Add(Me.butWriteMultiNdefRecords)
        Me.panNDEFpreparation.Controls.Add(Me.Button1)
        Me.panNDEFpreparation.Controls.Add(Me.chkPresentI2CPassword)
        Me.panNDEFpreparation.Controls.Add(Me.rtfMultiNdefRecords)
        Me.panNDEFpreparation.Location = New System.Drawing.Point(6, 450)
        Me.panNDEFpreparation.Name = "panNDEFpreparation"
        Me.panNDEFpreparation.Size = New System.Drawing.Size(1107, 118)
        Me.panNDEFpreparation.TabIndex = 10
        '
        'butWriteMultiNdefRecords
        '
        Me.butWriteMultiNdefRecords.Location = New System.Drawing.Point(6, 6)
        Me.butWriteMultiNdefRecords.Name = "butWriteMultiNdefRecords"
        Me.butWriteMultiNdefRecords.Size = New System.Drawing.Size(140, 40)
        Me.butWriteMultiNdefRecords.TabIndex = 0
        Me.butWriteMultiNdefRecords.Text = "Write NDEF Message to your tag"
        Me.butWriteMultiNdefRecords.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 28)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Clear NDEF Message"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chkPresentI2CPassword
        '
        Me.chkPresentI2CPassword.AutoSize = True
        Me.chkPresentI2CPassword.Location = New System.Drawing.Point(6, 86)
        Me.chkPresentI2CPassword.Name = "chkPresentI2CPassword"
        Me.chkPresentI2CPassword.Size = New System.Drawing.Size(124, 17)
        Me.chkPresentI2CPassword.TabIndex = 2
        Me.chkPresentI2CPassword.Text = "Present I2C password"
        Me.chkPresentI2CPassword.UseVisualStyleBackColor = True
        '
        'rtfMultiNdefRecords
        '
        Me.rtfMultiNdefRecords.Location = New System.Drawing.Point(156, 6)
        Me.rtfMultiNdefRecords.Name = "rtfMultiNdefRecords"
        Me.rtfMultiNdefRecords.Size = New System.Drawing.Size(940, 104)
        Me.rtfMultiNdefRecords.TabIndex = 3
        Me.rtfMultiNdefRecords.Text = ""
        Me.rtfMultiNdefRecords.WordWrap = False
        '
        'tabPasswordManagement
        '
        Me.tabPasswordManagement.Location = New System.Drawing.Point(4, 22)
        Me.tabPasswordManagement.Name = "tabPasswordManagement"
        Me.tabPasswordManagement.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPasswordManagement.Size = New System.Drawing.Size(1119, 574)
        Me.tabPasswordManagement.TabIndex = 6
        Me.tabPasswordManagement.Text = "PASSWORD MANAGEMENT"
        Me.tabPasswordManagement.UseVisualStyleBackColor = True
        '
        'frm_X_NUCLEO_NFC02A1_UI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 624)
        Me.Controls.Add(Me.panWriteData)
        Me.Controls.Add(Me.tabAREAs)
        Me.Name = "frm_X_NUCLEO_NFC02A1_UI"
        Me.Text = "X-NUCLEO-NFC02A1 USER INTERFACE"
        Me.panWriteData.ResumeLayout(False)
        Me.panWriteData.PerformLayout()
        Me.tabAREAs.ResumeLayout(False)
        Me.tabEEPROM.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tabRAM.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.gridStaticREGISTERS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConfiguration.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.gridStaticSYSTEM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxI2C.ResumeLayout(False)
        Me.GroupBoxI2C.PerformLayout()
        Me.TabOTP.ResumeLayout(False)
        Me.TabOTP.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.gridStaticOTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReadNDEFfile.ResumeLayout(False)
        Me.tabReadNDEFfile.PerformLayout()
        Me.tabWriteNDEFfile.ResumeLayout(False)
        Me.panNDEFformatOptions.ResumeLayout(False)
        Me.panNDEFformatOptions.PerformLayout()
        Me.panNDEFTextUriSmartPoster.ResumeLayout(False)
        Me.panNDEFTextUriSmartPoster.PerformLayout()
        Me.panNDEFMIME.ResumeLayout(False)
        Me.panNDEFMIME.PerformLayout()
        Me.panNDEFMIMEvarious.ResumeLayout(False)
        Me.panNDEFMIMEvarious.PerformLayout()
        Me.panNDEFproprietary.ResumeLayout(False)
        Me.panNDEFproprietary.PerformLayout()
        Me.panNDEFvcard.ResumeLayout(False)
        Me.panNDEFvcard.PerformLayout()
        Me.panNDEFBTPairing.ResumeLayout(False)
        Me.panNDEFBTPairing.PerformLayout()
        Me.panNDEFpreparation.ResumeLayout(False)
        Me.panNDEFpreparation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
