Partial Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabAREAs = New System.Windows.Forms.TabControl()
        Me.tabEEPROM = New System.Windows.Forms.TabPage()
        Me.panWriteDataEEPROM = New System.Windows.Forms.Panel()
        Me.lblAutoFillEEPROM = New System.Windows.Forms.Label()
        Me.mskFillEEPROM = New System.Windows.Forms.MaskedTextBox()
        Me.butCancelWriteEEPROM = New System.Windows.Forms.Button()
        Me.butWriteEEPROM = New System.Windows.Forms.Button()
        Me.PWDataEEPROM_11 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_15 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_14 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_13 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_12 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_10 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_9 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_8 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_7 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_6 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_5 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_4 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_3 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_2 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_1 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataEEPROM_0 = New System.Windows.Forms.MaskedTextBox()
        Me.lstReadEEPROMView = New System.Windows.Forms.ListBox()
        Me.panEEPROM = New System.Windows.Forms.Panel()
        Me.cboEEPROMwriteBytesNumber = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtEEPROMwriteAddressLow = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtEEPROMwriteAddressHigh = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtEEPROMreadAddressLow = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEEPROMreadAddressHigh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butEEPROMreadAll = New System.Windows.Forms.Button()
        Me.butDisplayWriteEEPROM = New System.Windows.Forms.Button()
        Me.butEEPROMread = New System.Windows.Forms.Button()
        Me.tabFTM = New System.Windows.Forms.TabPage()
        Me.lblMBdynRegister = New System.Windows.Forms.Label()
        Me.panWriteDataMBdynReg = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtMBdynRegData = New System.Windows.Forms.TextBox()
        Me.butCancelWriteMBdynReg = New System.Windows.Forms.Button()
        Me.butWriteMBdynReg = New System.Windows.Forms.Button()
        Me.butWriteDynamicRegister_MB_CTRL = New System.Windows.Forms.Button()
        Me.butReadDynamicRegister_MB_CTRL = New System.Windows.Forms.Button()
        Me.gridDynamicRegister_MB_CTRL = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panFTM = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtFTMaddressLow = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFTMaddressHigh = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFTMlength = New System.Windows.Forms.TextBox()
        Me.cboFTMwriteBytesNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.butFTMlengthread = New System.Windows.Forms.Button()
        Me.butDisplayWriteFTM = New System.Windows.Forms.Button()
        Me.butFTMread = New System.Windows.Forms.Button()
        Me.panWriteDataFTM = New System.Windows.Forms.Panel()
        Me.lblAutoFillFTM = New System.Windows.Forms.Label()
        Me.mskFillFTM = New System.Windows.Forms.MaskedTextBox()
        Me.butCancelWriteFTM = New System.Windows.Forms.Button()
        Me.butWriteFTM = New System.Windows.Forms.Button()
        Me.PWDataFTM_11 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_15 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_14 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_13 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_12 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_10 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_9 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_8 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_7 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_6 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_5 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_4 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_3 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_2 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_1 = New System.Windows.Forms.MaskedTextBox()
        Me.PWDataFTM_0 = New System.Windows.Forms.MaskedTextBox()
        Me.lstReadFTMView = New System.Windows.Forms.ListBox()
        Me.tabStaticRegisters = New System.Windows.Forms.TabPage()
        Me.panWriteDataStaticREGISTER = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtStaticREGISTERdataWrite = New System.Windows.Forms.TextBox()
        Me.butCancelStaticREGISTERwrite = New System.Windows.Forms.Button()
        Me.butStaticREGISTERwrite = New System.Windows.Forms.Button()
        Me.gridStaticREGISTERSbits = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pictStaticREGISTERSarrow = New System.Windows.Forms.PictureBox()
        Me.panStaticREGISTERS = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtStaticREGISTERaddress = New System.Windows.Forms.TextBox()
        Me.butStaticREGISTERSreadAll = New System.Windows.Forms.Button()
        Me.butDisplayWriteStaticREGISTER = New System.Windows.Forms.Button()
        Me.butStaticREGISTERSread = New System.Windows.Forms.Button()
        Me.gridStaticREGISTERS = New System.Windows.Forms.DataGridView()
        Me.CCFileIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCFileData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCfileLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabDynamicRegisters = New System.Windows.Forms.TabPage()
        Me.panWriteDataDynamicREGISTER = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDynamicREGISTERdataWrite = New System.Windows.Forms.TextBox()
        Me.butCancelDynamicREGISTERwrite = New System.Windows.Forms.Button()
        Me.butDynamicREGISTERwrite = New System.Windows.Forms.Button()
        Me.panDynamicREGISTERS = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtDynamicREGISTERSaddress = New System.Windows.Forms.TextBox()
        Me.butDynamicREGISTERSreadAll = New System.Windows.Forms.Button()
        Me.butDisplayWriteDynamicREGISTER = New System.Windows.Forms.Button()
        Me.butDynamicREGISTERSread = New System.Windows.Forms.Button()
        Me.pictDynamicREGISTERSarrow = New System.Windows.Forms.PictureBox()
        Me.gridDynamicREGISTERSbits = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gridDynamicREGISTERS = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabStaticRegistersRFinfos = New System.Windows.Forms.TabPage()
        Me.panRFINFOS = New System.Windows.Forms.Panel()
        Me.butStaticREGISTERSRFinfosReadAll = New System.Windows.Forms.Button()
        Me.gridStaticREGISERTSRFInfos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabPasswordManagement = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.butDynamicREGISTERSread_I2CSSO = New System.Windows.Forms.Button()
        Me.pictDynamicREGISTERSarrow_PASSWORD = New System.Windows.Forms.PictureBox()
        Me.gridDynamicREGISTERSbits_I2CSSO = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gridDynamicREGISTERS_PASSWORD = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panPresentWriteDataPASSWORD = New System.Windows.Forms.Panel()
        Me.butPresentPASSWORD = New System.Windows.Forms.Button()
        Me.lblAutoFillPASSWORD = New System.Windows.Forms.Label()
        Me.mskFillPASSWORD = New System.Windows.Forms.MaskedTextBox()
        Me.butCancelPresentWritePASSWORD = New System.Windows.Forms.Button()
        Me.butWritePASSWORD = New System.Windows.Forms.Button()
        Me.PWDataPASSWORD_0 = New System.Windows.Forms.MaskedTextBox()
        Me.panPASSWORD = New System.Windows.Forms.Panel()
        Me.butDisplayPresentPASSWORD = New System.Windows.Forms.Button()
        Me.butDisplayWritePASSWORD = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblLPD = New System.Windows.Forms.Label()
        Me.but_SetLPDpin = New System.Windows.Forms.Button()
        Me.but_ResetLPDpin = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblGPO = New System.Windows.Forms.Label()
        Me.lblGPOpinValue = New System.Windows.Forms.Label()
        Me.txtGPOpinValue = New System.Windows.Forms.TextBox()
        Me.but_ReadGPOpin = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.tabSeparator = New System.Windows.Forms.TabPage()
        Me.tabCCfile = New System.Windows.Forms.TabPage()
        Me.panCCFileBlock0 = New System.Windows.Forms.Panel()
        Me.pictCCfile_Block1 = New System.Windows.Forms.PictureBox()
        Me.pictCCfile_Block0_3 = New System.Windows.Forms.PictureBox()
        Me.lblByte67_2 = New System.Windows.Forms.Label()
        Me.lblByte67_1 = New System.Windows.Forms.Label()
        Me.lblByte67_0 = New System.Windows.Forms.Label()
        Me.lblByte5_RFU = New System.Windows.Forms.Label()
        Me.lblByte4_RFU = New System.Windows.Forms.Label()
        Me.lblByte7 = New System.Windows.Forms.Label()
        Me.txtCCFileByte7 = New System.Windows.Forms.TextBox()
        Me.lblByte6 = New System.Windows.Forms.Label()
        Me.txtCCFileByte6 = New System.Windows.Forms.TextBox()
        Me.lblByte5 = New System.Windows.Forms.Label()
        Me.txtCCFileByte5 = New System.Windows.Forms.TextBox()
        Me.lblByte4 = New System.Windows.Forms.Label()
        Me.lblBlock1 = New System.Windows.Forms.Label()
        Me.txtCCFileByte4 = New System.Windows.Forms.TextBox()
        Me.chkUse8BytesCCFile = New System.Windows.Forms.CheckBox()
        Me.chkCCFileByte3Bit0 = New System.Windows.Forms.CheckBox()
        Me.chkCCFileByte3Bit3 = New System.Windows.Forms.CheckBox()
        Me.chkCCFileByte3Bit4 = New System.Windows.Forms.CheckBox()
        Me.rdbUseEXTENDEDCommands = New System.Windows.Forms.RadioButton()
        Me.rdbUseSTDCommands = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCCFileByte3 = New System.Windows.Forms.Label()
        Me.txtCCFileByte3 = New System.Windows.Forms.TextBox()
        Me.lblCCFileByte2 = New System.Windows.Forms.Label()
        Me.txtCCFileByte2 = New System.Windows.Forms.TextBox()
        Me.lblCCFileByte1 = New System.Windows.Forms.Label()
        Me.txtCCFileByte1 = New System.Windows.Forms.TextBox()
        Me.lblCCFileByte0 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCCFileByte0 = New System.Windows.Forms.TextBox()
        Me.pictCCfile_Block0_1 = New System.Windows.Forms.PictureBox()
        Me.pictCCfile_Block0_2 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.butWriteCCfile = New System.Windows.Forms.Button()
        Me.butCCfile = New System.Windows.Forms.Button()
        Me.tabReadNDEFfile = New System.Windows.Forms.TabPage()
        Me.butReadNDEFfile = New System.Windows.Forms.Button()
        Me.txtReadNdefMessage = New System.Windows.Forms.TextBox()
        Me.txtReadNdefBinaryData = New System.Windows.Forms.TextBox()
        Me.tabPrepareNDEFfile = New System.Windows.Forms.TabPage()
        Me.panNDEFMIME = New System.Windows.Forms.Panel()
        Me.cboMIMEtype = New System.Windows.Forms.ComboBox()
        Me.txtMIMEmessage = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.panNDEFTextUriSmartPoster = New System.Windows.Forms.Panel()
        Me.lblPleaseTypeText = New System.Windows.Forms.Label()
        Me.lstListOfUriPrefix = New System.Windows.Forms.ListBox()
        Me.lblUriPrefix = New System.Windows.Forms.Label()
        Me.txtNdefMessageUri = New System.Windows.Forms.TextBox()
        Me.lblPleaseTypeUri = New System.Windows.Forms.Label()
        Me.lblTextUriSp = New System.Windows.Forms.Label()
        Me.txtNdefMessageText = New System.Windows.Forms.TextBox()
        Me.panNDEFBTPairing = New System.Windows.Forms.Panel()
        Me.lblBTtype = New System.Windows.Forms.Label()
        Me.butSetDefaultValues = New System.Windows.Forms.Button()
        Me.cboUUDIexamples = New System.Windows.Forms.ComboBox()
        Me.txtBTUUID_1 = New System.Windows.Forms.TextBox()
        Me.txtBTUUID_0 = New System.Windows.Forms.TextBox()
        Me.txtBTClassDevice_2 = New System.Windows.Forms.TextBox()
        Me.txtBTClassDevice_1 = New System.Windows.Forms.TextBox()
        Me.txtBTClassDevice_0 = New System.Windows.Forms.TextBox()
        Me.txtBTLocalName = New System.Windows.Forms.TextBox()
        Me.chkOpt16bitServiceClass = New System.Windows.Forms.CheckBox()
        Me.chkOptClassOfDevice = New System.Windows.Forms.CheckBox()
        Me.chkOptLocalName = New System.Windows.Forms.CheckBox()
        Me.txtBTdeviceAddress_5 = New System.Windows.Forms.TextBox()
        Me.txtBTdeviceAddress_4 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress4 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_3 = New System.Windows.Forms.TextBox()
        Me.txtBTdeviceAddress_2 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress2 = New System.Windows.Forms.Label()
        Me.lblBTdeviceAddress3 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_1 = New System.Windows.Forms.TextBox()
        Me.txtBTdeviceAddress_0 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblConfigureYourBluetothDevice = New System.Windows.Forms.Label()
        Me.lblBTdeviceAddress0 = New System.Windows.Forms.Label()
        Me.lblBTdeviceAddress1 = New System.Windows.Forms.Label()
        Me.panNDEFproprietary = New System.Windows.Forms.Panel()
        Me.lblNDEFproprietaryWarning = New System.Windows.Forms.Label()
        Me.lblNDEFproprietary = New System.Windows.Forms.Label()
        Me.txtBINARYmessage = New System.Windows.Forms.TextBox()
        Me.panNDEFvcard = New System.Windows.Forms.Panel()
        Me.cboVcardTitle = New System.Windows.Forms.ComboBox()
        Me.lblCountryRegion = New System.Windows.Forms.Label()
        Me.lblZipPostalCode = New System.Windows.Forms.Label()
        Me.lblStateProvince = New System.Windows.Forms.Label()
        Me.panNDEFMIMEvarious = New System.Windows.Forms.Panel()
        Me.txtMIMEvarioustype = New System.Windows.Forms.TextBox()
        Me.rdbTNF_EXTERNAL = New System.Windows.Forms.RadioButton()
        Me.rdbTNF_MIME = New System.Windows.Forms.RadioButton()
        Me.txtMIMEvariousMessage = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblMIMEvariousmessage = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.lblPhoneNumber = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblUri = New System.Windows.Forms.Label()
        Me.txtVcardUrl = New System.Windows.Forms.TextBox()
        Me.txtVcardFaxNumber = New System.Windows.Forms.TextBox()
        Me.txtVcardPhoneNumber = New System.Windows.Forms.TextBox()
        Me.txtVcardAddressCountry = New System.Windows.Forms.TextBox()
        Me.txtVcardAddressZIP = New System.Windows.Forms.TextBox()
        Me.txtVcardAddressState = New System.Windows.Forms.TextBox()
        Me.txtVcardAddressCity = New System.Windows.Forms.TextBox()
        Me.txtVcardAddressStreet = New System.Windows.Forms.TextBox()
        Me.txtVcardJobTitle = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.txtVcardOrganisation = New System.Windows.Forms.TextBox()
        Me.txtVcardEmail = New System.Windows.Forms.TextBox()
        Me.txtVcardFirstName = New System.Windows.Forms.TextBox()
        Me.txtVcardName = New System.Windows.Forms.TextBox()
        Me.lblJobTitle = New System.Windows.Forms.Label()
        Me.lblGroupeDivision = New System.Windows.Forms.Label()
        Me.lblOrganisation = New System.Windows.Forms.Label()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.lblemail2 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.butImportVcard = New System.Windows.Forms.Button()
        Me.rdbVcardConfigByField = New System.Windows.Forms.RadioButton()
        Me.rdbVcardConfigByFile = New System.Windows.Forms.RadioButton()
        Me.panNDEFformatOptions = New System.Windows.Forms.Panel()
        Me.rdbNDEFformatMIMEproprietary = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEvarious = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEmedia = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEBTpairing = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatMIMEvcard = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatSmartPoster = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatUri = New System.Windows.Forms.RadioButton()
        Me.rdbNDEFformatText = New System.Windows.Forms.RadioButton()
        Me.butAddRecordToNDEFfile = New System.Windows.Forms.Button()
        Me.butViewNDEFfile2Write = New System.Windows.Forms.Button()
        Me.butReturnToMessagePreparation = New System.Windows.Forms.Button()
        Me.tabWriteNDEFfile = New System.Windows.Forms.TabPage()
        Me.panNDEFpreparation = New System.Windows.Forms.Panel()
        Me.butReturn2NDEFMessage = New System.Windows.Forms.Button()
        Me.butWriteMultiNdefRecords = New System.Windows.Forms.Button()
        Me.butClearNDEFMessage = New System.Windows.Forms.Button()
        Me.rtfMultiNdefRecords = New System.Windows.Forms.RichTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDlg = New System.Windows.Forms.SaveFileDialog()
        Me.panI2CcommunicationStatus = New System.Windows.Forms.Panel()
        Me.lblI2CcommunicationStatus = New System.Windows.Forms.Label()
        Me.lblI2Ccommunication = New System.Windows.Forms.Label()
        Me.tabAREAs.SuspendLayout()
        Me.tabEEPROM.SuspendLayout()
        Me.panWriteDataEEPROM.SuspendLayout()
        Me.panEEPROM.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tabFTM.SuspendLayout()
        Me.panWriteDataMBdynReg.SuspendLayout()
        CType(Me.gridDynamicRegister_MB_CTRL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFTM.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.panWriteDataFTM.SuspendLayout()
        Me.tabStaticRegisters.SuspendLayout()
        Me.panWriteDataStaticREGISTER.SuspendLayout()
        CType(Me.gridStaticREGISTERSbits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictStaticREGISTERSarrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panStaticREGISTERS.SuspendLayout()
        CType(Me.gridStaticREGISTERS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDynamicRegisters.SuspendLayout()
        Me.panWriteDataDynamicREGISTER.SuspendLayout()
        Me.panDynamicREGISTERS.SuspendLayout()
        CType(Me.pictDynamicREGISTERSarrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDynamicREGISTERSbits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDynamicREGISTERS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStaticRegistersRFinfos.SuspendLayout()
        Me.panRFINFOS.SuspendLayout()
        CType(Me.gridStaticREGISERTSRFInfos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPasswordManagement.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.pictDynamicREGISTERSarrow_PASSWORD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDynamicREGISTERSbits_I2CSSO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDynamicREGISTERS_PASSWORD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPresentWriteDataPASSWORD.SuspendLayout()
        Me.panPASSWORD.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCCfile.SuspendLayout()
        Me.panCCFileBlock0.SuspendLayout()
        CType(Me.pictCCfile_Block1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictCCfile_Block0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictCCfile_Block0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictCCfile_Block0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReadNDEFfile.SuspendLayout()
        Me.tabPrepareNDEFfile.SuspendLayout()
        Me.panNDEFMIME.SuspendLayout()
        Me.panNDEFTextUriSmartPoster.SuspendLayout()
        Me.panNDEFBTPairing.SuspendLayout()
        Me.panNDEFproprietary.SuspendLayout()
        Me.panNDEFvcard.SuspendLayout()
        Me.panNDEFMIMEvarious.SuspendLayout()
        Me.panNDEFformatOptions.SuspendLayout()
        Me.tabWriteNDEFfile.SuspendLayout()
        Me.panNDEFpreparation.SuspendLayout()
        Me.panI2CcommunicationStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAREAs
        '
        Me.tabAREAs.Controls.Add(Me.tabEEPROM)
        Me.tabAREAs.Controls.Add(Me.tabFTM)
        Me.tabAREAs.Controls.Add(Me.tabStaticRegisters)
        Me.tabAREAs.Controls.Add(Me.tabDynamicRegisters)
        Me.tabAREAs.Controls.Add(Me.tabStaticRegistersRFinfos)
        Me.tabAREAs.Controls.Add(Me.tabPasswordManagement)
        Me.tabAREAs.Controls.Add(Me.tabSeparator)
        Me.tabAREAs.Controls.Add(Me.tabCCfile)
        Me.tabAREAs.Controls.Add(Me.tabReadNDEFfile)
        Me.tabAREAs.Controls.Add(Me.tabPrepareNDEFfile)
        Me.tabAREAs.Controls.Add(Me.tabWriteNDEFfile)
        Me.tabAREAs.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAREAs.Location = New System.Drawing.Point(12, 12)
        Me.tabAREAs.Name = "tabAREAs"
        Me.tabAREAs.SelectedIndex = 0
        Me.tabAREAs.Size = New System.Drawing.Size(1127, 408)
        Me.tabAREAs.TabIndex = 62
        '
        'tabEEPROM
        '
        Me.tabEEPROM.Controls.Add(Me.panWriteDataEEPROM)
        Me.tabEEPROM.Controls.Add(Me.lstReadEEPROMView)
        Me.tabEEPROM.Controls.Add(Me.panEEPROM)
        Me.tabEEPROM.Location = New System.Drawing.Point(4, 24)
        Me.tabEEPROM.Name = "tabEEPROM"
        Me.tabEEPROM.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEEPROM.Size = New System.Drawing.Size(1119, 380)
        Me.tabEEPROM.TabIndex = 0
        Me.tabEEPROM.Text = " EEPROM "
        Me.tabEEPROM.UseVisualStyleBackColor = True
        '
        'panWriteDataEEPROM
        '
        Me.panWriteDataEEPROM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panWriteDataEEPROM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWriteDataEEPROM.Controls.Add(Me.lblAutoFillEEPROM)
        Me.panWriteDataEEPROM.Controls.Add(Me.mskFillEEPROM)
        Me.panWriteDataEEPROM.Controls.Add(Me.butCancelWriteEEPROM)
        Me.panWriteDataEEPROM.Controls.Add(Me.butWriteEEPROM)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_11)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_15)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_14)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_13)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_12)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_10)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_9)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_8)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_7)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_6)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_5)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_4)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_3)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_2)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_1)
        Me.panWriteDataEEPROM.Controls.Add(Me.PWDataEEPROM_0)
        Me.panWriteDataEEPROM.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panWriteDataEEPROM.Location = New System.Drawing.Point(307, 14)
        Me.panWriteDataEEPROM.Name = "panWriteDataEEPROM"
        Me.panWriteDataEEPROM.Size = New System.Drawing.Size(355, 358)
        Me.panWriteDataEEPROM.TabIndex = 87
        Me.panWriteDataEEPROM.Visible = False
        '
        'lblAutoFillEEPROM
        '
        Me.lblAutoFillEEPROM.AutoSize = True
        Me.lblAutoFillEEPROM.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoFillEEPROM.Location = New System.Drawing.Point(250, 336)
        Me.lblAutoFillEEPROM.Name = "lblAutoFillEEPROM"
        Me.lblAutoFillEEPROM.Size = New System.Drawing.Size(52, 15)
        Me.lblAutoFillEEPROM.TabIndex = 65
        Me.lblAutoFillEEPROM.Text = "Fill with"
        '
        'mskFillEEPROM
        '
        Me.mskFillEEPROM.Location = New System.Drawing.Point(297, 329)
        Me.mskFillEEPROM.Mask = ">AA"
        Me.mskFillEEPROM.Name = "mskFillEEPROM"
        Me.mskFillEEPROM.Size = New System.Drawing.Size(30, 23)
        Me.mskFillEEPROM.TabIndex = 65
        Me.mskFillEEPROM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butCancelWriteEEPROM
        '
        Me.butCancelWriteEEPROM.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancelWriteEEPROM.Location = New System.Drawing.Point(37, 316)
        Me.butCancelWriteEEPROM.Name = "butCancelWriteEEPROM"
        Me.butCancelWriteEEPROM.Size = New System.Drawing.Size(87, 33)
        Me.butCancelWriteEEPROM.TabIndex = 62
        Me.butCancelWriteEEPROM.Text = "Cancel"
        Me.butCancelWriteEEPROM.UseVisualStyleBackColor = True
        '
        'butWriteEEPROM
        '
        Me.butWriteEEPROM.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butWriteEEPROM.Location = New System.Drawing.Point(145, 316)
        Me.butWriteEEPROM.Name = "butWriteEEPROM"
        Me.butWriteEEPROM.Size = New System.Drawing.Size(87, 33)
        Me.butWriteEEPROM.TabIndex = 63
        Me.butWriteEEPROM.Text = "Write"
        Me.butWriteEEPROM.UseVisualStyleBackColor = True
        '
        'PWDataEEPROM_11
        '
        Me.PWDataEEPROM_11.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_11.Location = New System.Drawing.Point(4, 212)
        Me.PWDataEEPROM_11.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_11.Name = "PWDataEEPROM_11"
        Me.PWDataEEPROM_11.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_11.TabIndex = 55
        '
        'PWDataEEPROM_15
        '
        Me.PWDataEEPROM_15.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_15.Location = New System.Drawing.Point(4, 288)
        Me.PWDataEEPROM_15.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_15.Name = "PWDataEEPROM_15"
        Me.PWDataEEPROM_15.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_15.TabIndex = 59
        '
        'PWDataEEPROM_14
        '
        Me.PWDataEEPROM_14.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_14.Location = New System.Drawing.Point(4, 269)
        Me.PWDataEEPROM_14.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_14.Name = "PWDataEEPROM_14"
        Me.PWDataEEPROM_14.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_14.TabIndex = 58
        '
        'PWDataEEPROM_13
        '
        Me.PWDataEEPROM_13.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_13.Location = New System.Drawing.Point(4, 250)
        Me.PWDataEEPROM_13.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_13.Name = "PWDataEEPROM_13"
        Me.PWDataEEPROM_13.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_13.TabIndex = 57
        '
        'PWDataEEPROM_12
        '
        Me.PWDataEEPROM_12.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_12.Location = New System.Drawing.Point(4, 231)
        Me.PWDataEEPROM_12.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_12.Name = "PWDataEEPROM_12"
        Me.PWDataEEPROM_12.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_12.TabIndex = 56
        '
        'PWDataEEPROM_10
        '
        Me.PWDataEEPROM_10.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_10.Location = New System.Drawing.Point(4, 193)
        Me.PWDataEEPROM_10.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_10.Name = "PWDataEEPROM_10"
        Me.PWDataEEPROM_10.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_10.TabIndex = 54
        '
        'PWDataEEPROM_9
        '
        Me.PWDataEEPROM_9.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_9.Location = New System.Drawing.Point(4, 174)
        Me.PWDataEEPROM_9.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_9.Name = "PWDataEEPROM_9"
        Me.PWDataEEPROM_9.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_9.TabIndex = 53
        '
        'PWDataEEPROM_8
        '
        Me.PWDataEEPROM_8.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_8.Location = New System.Drawing.Point(4, 155)
        Me.PWDataEEPROM_8.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_8.Name = "PWDataEEPROM_8"
        Me.PWDataEEPROM_8.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_8.TabIndex = 52
        '
        'PWDataEEPROM_7
        '
        Me.PWDataEEPROM_7.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_7.Location = New System.Drawing.Point(4, 136)
        Me.PWDataEEPROM_7.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_7.Name = "PWDataEEPROM_7"
        Me.PWDataEEPROM_7.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_7.TabIndex = 51
        '
        'PWDataEEPROM_6
        '
        Me.PWDataEEPROM_6.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_6.Location = New System.Drawing.Point(4, 117)
        Me.PWDataEEPROM_6.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_6.Name = "PWDataEEPROM_6"
        Me.PWDataEEPROM_6.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_6.TabIndex = 50
        '
        'PWDataEEPROM_5
        '
        Me.PWDataEEPROM_5.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_5.Location = New System.Drawing.Point(4, 98)
        Me.PWDataEEPROM_5.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_5.Name = "PWDataEEPROM_5"
        Me.PWDataEEPROM_5.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_5.TabIndex = 49
        '
        'PWDataEEPROM_4
        '
        Me.PWDataEEPROM_4.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_4.Location = New System.Drawing.Point(4, 79)
        Me.PWDataEEPROM_4.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_4.Name = "PWDataEEPROM_4"
        Me.PWDataEEPROM_4.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_4.TabIndex = 48
        '
        'PWDataEEPROM_3
        '
        Me.PWDataEEPROM_3.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_3.Location = New System.Drawing.Point(4, 60)
        Me.PWDataEEPROM_3.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_3.Name = "PWDataEEPROM_3"
        Me.PWDataEEPROM_3.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_3.TabIndex = 47
        '
        'PWDataEEPROM_2
        '
        Me.PWDataEEPROM_2.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_2.Location = New System.Drawing.Point(4, 41)
        Me.PWDataEEPROM_2.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_2.Name = "PWDataEEPROM_2"
        Me.PWDataEEPROM_2.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_2.TabIndex = 46
        '
        'PWDataEEPROM_1
        '
        Me.PWDataEEPROM_1.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_1.Location = New System.Drawing.Point(4, 22)
        Me.PWDataEEPROM_1.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_1.Name = "PWDataEEPROM_1"
        Me.PWDataEEPROM_1.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_1.TabIndex = 45
        '
        'PWDataEEPROM_0
        '
        Me.PWDataEEPROM_0.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataEEPROM_0.Location = New System.Drawing.Point(4, 3)
        Me.PWDataEEPROM_0.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataEEPROM_0.Name = "PWDataEEPROM_0"
        Me.PWDataEEPROM_0.Size = New System.Drawing.Size(344, 22)
        Me.PWDataEEPROM_0.TabIndex = 44
        '
        'lstReadEEPROMView
        '
        Me.lstReadEEPROMView.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstReadEEPROMView.FormattingEnabled = True
        Me.lstReadEEPROMView.ItemHeight = 15
        Me.lstReadEEPROMView.Location = New System.Drawing.Point(293, 21)
        Me.lstReadEEPROMView.Name = "lstReadEEPROMView"
        Me.lstReadEEPROMView.Size = New System.Drawing.Size(389, 244)
        Me.lstReadEEPROMView.TabIndex = 86
        '
        'panEEPROM
        '
        Me.panEEPROM.Controls.Add(Me.cboEEPROMwriteBytesNumber)
        Me.panEEPROM.Controls.Add(Me.Label3)
        Me.panEEPROM.Controls.Add(Me.TableLayoutPanel1)
        Me.panEEPROM.Controls.Add(Me.TableLayoutPanel2)
        Me.panEEPROM.Controls.Add(Me.butEEPROMreadAll)
        Me.panEEPROM.Controls.Add(Me.butDisplayWriteEEPROM)
        Me.panEEPROM.Controls.Add(Me.butEEPROMread)
        Me.panEEPROM.Location = New System.Drawing.Point(14, 14)
        Me.panEEPROM.Name = "panEEPROM"
        Me.panEEPROM.Size = New System.Drawing.Size(246, 341)
        Me.panEEPROM.TabIndex = 85
        '
        'cboEEPROMwriteBytesNumber
        '
        Me.cboEEPROMwriteBytesNumber.FormattingEnabled = True
        Me.cboEEPROMwriteBytesNumber.Location = New System.Drawing.Point(139, 290)
        Me.cboEEPROMwriteBytesNumber.Name = "cboEEPROMwriteBytesNumber"
        Me.cboEEPROMwriteBytesNumber.Size = New System.Drawing.Size(56, 23)
        Me.cboEEPROMwriteBytesNumber.TabIndex = 46
        Me.cboEEPROMwriteBytesNumber.Text = "256"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(52, 293)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 15)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Bytes number"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.78049!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.21951!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtEEPROMwriteAddressLow, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEEPROMwriteAddressHigh, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(139, 212)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(93, 66)
        Me.TableLayoutPanel1.TabIndex = 45
        '
        'txtEEPROMwriteAddressLow
        '
        Me.txtEEPROMwriteAddressLow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEEPROMwriteAddressLow.Location = New System.Drawing.Point(48, 3)
        Me.txtEEPROMwriteAddressLow.MaxLength = 4
        Me.txtEEPROMwriteAddressLow.Name = "txtEEPROMwriteAddressLow"
        Me.txtEEPROMwriteAddressLow.Size = New System.Drawing.Size(36, 23)
        Me.txtEEPROMwriteAddressLow.TabIndex = 6
        Me.txtEEPROMwriteAddressLow.Text = "0000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(3, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "To"
        '
        'txtEEPROMwriteAddressHigh
        '
        Me.txtEEPROMwriteAddressHigh.Location = New System.Drawing.Point(48, 36)
        Me.txtEEPROMwriteAddressHigh.MaxLength = 4
        Me.txtEEPROMwriteAddressHigh.Name = "txtEEPROMwriteAddressHigh"
        Me.txtEEPROMwriteAddressHigh.Size = New System.Drawing.Size(36, 23)
        Me.txtEEPROMwriteAddressHigh.TabIndex = 5
        Me.txtEEPROMwriteAddressHigh.Text = "000F"
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 33)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "From"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.78049!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.21951!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtEEPROMreadAddressLow, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEEPROMreadAddressHigh, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(139, 73)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(93, 66)
        Me.TableLayoutPanel2.TabIndex = 43
        '
        'txtEEPROMreadAddressLow
        '
        Me.txtEEPROMreadAddressLow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEEPROMreadAddressLow.Location = New System.Drawing.Point(48, 3)
        Me.txtEEPROMreadAddressLow.MaxLength = 4
        Me.txtEEPROMreadAddressLow.Name = "txtEEPROMreadAddressLow"
        Me.txtEEPROMreadAddressLow.Size = New System.Drawing.Size(36, 23)
        Me.txtEEPROMreadAddressLow.TabIndex = 6
        Me.txtEEPROMreadAddressLow.Text = "0000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "To"
        '
        'txtEEPROMreadAddressHigh
        '
        Me.txtEEPROMreadAddressHigh.Location = New System.Drawing.Point(48, 36)
        Me.txtEEPROMreadAddressHigh.MaxLength = 4
        Me.txtEEPROMreadAddressHigh.Name = "txtEEPROMreadAddressHigh"
        Me.txtEEPROMreadAddressHigh.Size = New System.Drawing.Size(36, 23)
        Me.txtEEPROMreadAddressHigh.TabIndex = 5
        Me.txtEEPROMreadAddressHigh.Text = "000F"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 33)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "From"
        '
        'butEEPROMreadAll
        '
        Me.butEEPROMreadAll.Location = New System.Drawing.Point(15, 20)
        Me.butEEPROMreadAll.Name = "butEEPROMreadAll"
        Me.butEEPROMreadAll.Size = New System.Drawing.Size(118, 33)
        Me.butEEPROMreadAll.TabIndex = 42
        Me.butEEPROMreadAll.Text = "Read All"
        Me.butEEPROMreadAll.UseVisualStyleBackColor = True
        '
        'butDisplayWriteEEPROM
        '
        Me.butDisplayWriteEEPROM.Location = New System.Drawing.Point(15, 212)
        Me.butDisplayWriteEEPROM.Name = "butDisplayWriteEEPROM"
        Me.butDisplayWriteEEPROM.Size = New System.Drawing.Size(118, 32)
        Me.butDisplayWriteEEPROM.TabIndex = 41
        Me.butDisplayWriteEEPROM.Text = "Write"
        Me.butDisplayWriteEEPROM.UseVisualStyleBackColor = True
        '
        'butEEPROMread
        '
        Me.butEEPROMread.Location = New System.Drawing.Point(15, 73)
        Me.butEEPROMread.Name = "butEEPROMread"
        Me.butEEPROMread.Size = New System.Drawing.Size(118, 36)
        Me.butEEPROMread.TabIndex = 40
        Me.butEEPROMread.Text = "Read"
        Me.butEEPROMread.UseVisualStyleBackColor = True
        '
        'tabFTM
        '
        Me.tabFTM.Controls.Add(Me.lblMBdynRegister)
        Me.tabFTM.Controls.Add(Me.panWriteDataMBdynReg)
        Me.tabFTM.Controls.Add(Me.butWriteDynamicRegister_MB_CTRL)
        Me.tabFTM.Controls.Add(Me.butReadDynamicRegister_MB_CTRL)
        Me.tabFTM.Controls.Add(Me.gridDynamicRegister_MB_CTRL)
        Me.tabFTM.Controls.Add(Me.panFTM)
        Me.tabFTM.Controls.Add(Me.panWriteDataFTM)
        Me.tabFTM.Controls.Add(Me.lstReadFTMView)
        Me.tabFTM.Location = New System.Drawing.Point(4, 24)
        Me.tabFTM.Name = "tabFTM"
        Me.tabFTM.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFTM.Size = New System.Drawing.Size(1119, 380)
        Me.tabFTM.TabIndex = 1
        Me.tabFTM.Text = "FTM"
        Me.tabFTM.UseVisualStyleBackColor = True
        '
        'lblMBdynRegister
        '
        Me.lblMBdynRegister.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMBdynRegister.AutoSize = True
        Me.lblMBdynRegister.BackColor = System.Drawing.Color.Transparent
        Me.lblMBdynRegister.Location = New System.Drawing.Point(744, 24)
        Me.lblMBdynRegister.Name = "lblMBdynRegister"
        Me.lblMBdynRegister.Size = New System.Drawing.Size(187, 15)
        Me.lblMBdynRegister.TabIndex = 91
        Me.lblMBdynRegister.Text = "Dynamic Register : MB_CTRL_Dyn"
        '
        'panWriteDataMBdynReg
        '
        Me.panWriteDataMBdynReg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panWriteDataMBdynReg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWriteDataMBdynReg.Controls.Add(Me.Label31)
        Me.panWriteDataMBdynReg.Controls.Add(Me.txtMBdynRegData)
        Me.panWriteDataMBdynReg.Controls.Add(Me.butCancelWriteMBdynReg)
        Me.panWriteDataMBdynReg.Controls.Add(Me.butWriteMBdynReg)
        Me.panWriteDataMBdynReg.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panWriteDataMBdynReg.Location = New System.Drawing.Point(864, 319)
        Me.panWriteDataMBdynReg.Name = "panWriteDataMBdynReg"
        Me.panWriteDataMBdynReg.Size = New System.Drawing.Size(249, 53)
        Me.panWriteDataMBdynReg.TabIndex = 90
        Me.panWriteDataMBdynReg.Visible = False
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(156, 26)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 15)
        Me.Label31.TabIndex = 66
        Me.Label31.Text = "data"
        '
        'txtMBdynRegData
        '
        Me.txtMBdynRegData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMBdynRegData.Location = New System.Drawing.Point(194, 22)
        Me.txtMBdynRegData.MaxLength = 2
        Me.txtMBdynRegData.Name = "txtMBdynRegData"
        Me.txtMBdynRegData.Size = New System.Drawing.Size(29, 23)
        Me.txtMBdynRegData.TabIndex = 65
        Me.txtMBdynRegData.Text = "00"
        Me.txtMBdynRegData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butCancelWriteMBdynReg
        '
        Me.butCancelWriteMBdynReg.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancelWriteMBdynReg.Location = New System.Drawing.Point(14, 12)
        Me.butCancelWriteMBdynReg.Name = "butCancelWriteMBdynReg"
        Me.butCancelWriteMBdynReg.Size = New System.Drawing.Size(65, 33)
        Me.butCancelWriteMBdynReg.TabIndex = 62
        Me.butCancelWriteMBdynReg.Text = "Cancel"
        Me.butCancelWriteMBdynReg.UseVisualStyleBackColor = True
        '
        'butWriteMBdynReg
        '
        Me.butWriteMBdynReg.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butWriteMBdynReg.Location = New System.Drawing.Point(85, 12)
        Me.butWriteMBdynReg.Name = "butWriteMBdynReg"
        Me.butWriteMBdynReg.Size = New System.Drawing.Size(65, 33)
        Me.butWriteMBdynReg.TabIndex = 63
        Me.butWriteMBdynReg.Text = "Write"
        Me.butWriteMBdynReg.UseVisualStyleBackColor = True
        '
        'butWriteDynamicRegister_MB_CTRL
        '
        Me.butWriteDynamicRegister_MB_CTRL.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butWriteDynamicRegister_MB_CTRL.Location = New System.Drawing.Point(892, 264)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
