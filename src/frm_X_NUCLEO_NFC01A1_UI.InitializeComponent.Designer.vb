Partial Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabFILES = New System.Windows.Forms.TabControl()
        Me.tabCCFile = New System.Windows.Forms.TabPage()
        Me.butReadCCfile = New System.Windows.Forms.Button()
        Me.gridCCfile = New System.Windows.Forms.DataGridView()
        Me.CCFileIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCFileData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCfileLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabSYSTEMfile = New System.Windows.Forms.TabPage()
        Me.butReadSYSTEMFile = New System.Windows.Forms.Button()
        Me.gridSYSTEMfile = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblOffsetWriteSYSTEMfile = New System.Windows.Forms.Label()
        Me.txtOffsetWriteSYSTEMfile = New System.Windows.Forms.TextBox()
        Me.lblDataWriteSYSTEMfile = New System.Windows.Forms.Label()
        Me.txtDataWriteSYSTEMfile = New System.Windows.Forms.TextBox()
        Me.butWriteSYSTEMFile = New System.Windows.Forms.Button()
        Me.tabReadNDEFfile = New System.Windows.Forms.TabPage()
        Me.butReadNDEFfile = New System.Windows.Forms.Button()
        Me.lblNDEFlength = New System.Windows.Forms.Label()
        Me.txtNDEFlength = New System.Windows.Forms.TextBox()
        Me.txtEEPROM = New System.Windows.Forms.TextBox()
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
        Me.panNDEFpreparation = New System.Windows.Forms.Panel()
        Me.butWriteMultiNdefRecords = New System.Windows.Forms.Button()
        Me.butClearNDEFMessage = New System.Windows.Forms.Button()
        Me.rtfMultiNdefRecords = New System.Windows.Forms.RichTextBox()
        Me.panNDEFTextUriSmartPoster = New System.Windows.Forms.Panel()
        Me.lblTextUriSp = New System.Windows.Forms.Label()
        Me.lblPleaseTypeText = New System.Windows.Forms.Label()
        Me.txtNdefMessageText = New System.Windows.Forms.TextBox()
        Me.lblUriPrefix = New System.Windows.Forms.Label()
        Me.lstListOfUriPrefix = New System.Windows.Forms.ListBox()
        Me.lblPleaseTypeUri = New System.Windows.Forms.Label()
        Me.txtNdefMessageUri = New System.Windows.Forms.TextBox()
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
        Me.panNDEFMIME = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboMIMEtype = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtMIMEmessage = New System.Windows.Forms.TextBox()
        Me.panNDEFBTPairing = New System.Windows.Forms.Panel()
        Me.lblConfigureYourBluetothDevice = New System.Windows.Forms.Label()
        Me.lblBTtype = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_0 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress0 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_1 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress1 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_2 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress2 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_3 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress3 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_4 = New System.Windows.Forms.TextBox()
        Me.lblBTdeviceAddress4 = New System.Windows.Forms.Label()
        Me.txtBTdeviceAddress_5 = New System.Windows.Forms.TextBox()
        Me.chkOptLocalName = New System.Windows.Forms.CheckBox()
        Me.txtBTLocalName = New System.Windows.Forms.TextBox()
        Me.chkOptClassOfDevice = New System.Windows.Forms.CheckBox()
        Me.txtBTClassDevice_0 = New System.Windows.Forms.TextBox()
        Me.txtBTClassDevice_1 = New System.Windows.Forms.TextBox()
        Me.txtBTClassDevice_2 = New System.Windows.Forms.TextBox()
        Me.chkOpt16bitServiceClass = New System.Windows.Forms.CheckBox()
        Me.txtBTUUID_0 = New System.Windows.Forms.TextBox()
        Me.txtBTUUID_1 = New System.Windows.Forms.TextBox()
        Me.cboUUDIexamples = New System.Windows.Forms.ComboBox()
        Me.butSetDefaultValues = New System.Windows.Forms.Button()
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
        Me.lblNDEFproprietaryWarning = New System.Windows.Forms.Label()
        Me.txtBINARYmessage = New System.Windows.Forms.TextBox()
        Me.tabPasswordLock = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.butREADReadAccessRights = New System.Windows.Forms.Button()
        Me.txtReadAccessRights = New System.Windows.Forms.TextBox()
        Me.butEnableVerificationRequirementOnRead = New System.Windows.Forms.Button()
        Me.butDisableVerificationRequirementOnRead = New System.Windows.Forms.Button()
        Me.butEnablePermanentStateOnRead = New System.Windows.Forms.Button()
        Me.butDisablePermanentStateOnRead = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butREADWriteAccessRights = New System.Windows.Forms.Button()
        Me.txtWriteAccessRights = New System.Windows.Forms.TextBox()
        Me.butEnableVerificationRequirementOnWrite = New System.Windows.Forms.Button()
        Me.butDisableVerificationRequirementOnWrite = New System.Windows.Forms.Button()
        Me.butEnablePermanentStateOnWrite = New System.Windows.Forms.Button()
        Me.butDisablePermanentStateOnWrite = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butClickChangeI2Cpassword = New System.Windows.Forms.Button()
        Me.panChangeI2CPassword = New System.Windows.Forms.Panel()
        Me.lblNewI2Cpassword = New System.Windows.Forms.Label()
        Me.txtNewI2Cpassword = New System.Windows.Forms.TextBox()
        Me.butChangeI2Cpassword = New System.Windows.Forms.Button()
        Me.butCloseChangeI2CpasswordWindow = New System.Windows.Forms.Button()
        Me.tabGPO = New System.Windows.Forms.TabPage()
        Me.lblRfGpo = New System.Windows.Forms.Label()
        Me.cboGPOconfigurationRF = New System.Windows.Forms.ComboBox()
        Me.txtGPOconfigurationRF = New System.Windows.Forms.TextBox()
        Me.lblGpoI2C = New System.Windows.Forms.Label()
        Me.cboGPOconfigurationI2C = New System.Windows.Forms.ComboBox()
        Me.txtGPOconfigurationI2C = New System.Windows.Forms.TextBox()
        Me.butReadGPOconfiguration = New System.Windows.Forms.Button()
        Me.butWriteGPOconfiguration = New System.Windows.Forms.Button()
        Me.TextGPObyte = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblGpoInterrupt = New System.Windows.Forms.Label()
        Me.butSendInterruptCommand = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblGPOStateControl = New System.Windows.Forms.Label()
        Me.rdbStateControl_ResetValue = New System.Windows.Forms.RadioButton()
        Me.rdbStateControl_SetValue = New System.Windows.Forms.RadioButton()
        Me.butManageStateControl = New System.Windows.Forms.Button()
        Me.tabDatasheetCommands = New System.Windows.Forms.TabPage()
        Me.butGetI2CSession = New System.Windows.Forms.Button()
        Me.butKillRFSession = New System.Windows.Forms.Button()
        Me.butSendInterrupt = New System.Windows.Forms.Button()
        Me.butDeselect = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtAnswer = New System.Windows.Forms.TextBox()
        Me.butSelectAppli = New System.Windows.Forms.Button()
        Me.butSelectCCFile = New System.Windows.Forms.Button()
        Me.butSelectSystemFile = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.butSelectNdefFile = New System.Windows.Forms.Button()
        Me.lblSelectNDEFfileName = New System.Windows.Forms.Label()
        Me.txtNdefFileID = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.butReadGPOpinValue = New System.Windows.Forms.Button()
        Me.txtGPOpinValue = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butReadBinary = New System.Windows.Forms.Button()
        Me.lblReadBinaryIndex = New System.Windows.Forms.Label()
        Me.txtOffset2Read = New System.Windows.Forms.TextBox()
        Me.lblReadBinaryLe = New System.Windows.Forms.Label()
        Me.cboNbBytes2Read = New System.Windows.Forms.ComboBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.butExtendedReadBinary = New System.Windows.Forms.Button()
        Me.lblExtendedReadBinaryIndex = New System.Windows.Forms.Label()
        Me.txtOffset2ExtendedRead = New System.Windows.Forms.TextBox()
        Me.lblExtendedReadBinaryLe = New System.Windows.Forms.Label()
        Me.cboNbBytes2ExtendedRead = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.butUpdateBinary = New System.Windows.Forms.Button()
        Me.lbUpdateBinaryIndex = New System.Windows.Forms.Label()
        Me.txtOffset2Write = New System.Windows.Forms.TextBox()
        Me.lbUpdateBinaryData = New System.Windows.Forms.Label()
        Me.txtData2Write = New System.Windows.Forms.TextBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.butStateControl = New System.Windows.Forms.Button()
        Me.lblStateControlData = New System.Windows.Forms.Label()
        Me.cboStateControlData = New System.Windows.Forms.ComboBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.butEnablePermanentState = New System.Windows.Forms.Button()
        Me.lblEnablePermanentStateAttribute = New System.Windows.Forms.Label()
        Me.cboEnablePermanentStateAttribute = New System.Windows.Forms.ComboBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.butDisablePermanentState = New System.Windows.Forms.Button()
        Me.lblDisablePermanentStateAttribute = New System.Windows.Forms.Label()
        Me.cboDisablePermanentStateAttribute = New System.Windows.Forms.ComboBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.butVerify = New System.Windows.Forms.Button()
        Me.lblVerifyPasswordIdentification = New System.Windows.Forms.Label()
        Me.cboVerifyPasswordIdentification = New System.Windows.Forms.ComboBox()
        Me.lblVerifyLc = New System.Windows.Forms.Label()
        Me.cboVerifyLc = New System.Windows.Forms.ComboBox()
        Me.lblVerifyData = New System.Windows.Forms.Label()
        Me.txtVerifyData = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.butChangeReferenceData = New System.Windows.Forms.Button()
        Me.lbChangeRefDataPasswordIdentification = New System.Windows.Forms.Label()
        Me.cboChangeRefDataPasswordIdentification = New System.Windows.Forms.ComboBox()
        Me.lbChangeRefDataData = New System.Windows.Forms.Label()
        Me.txtChangeRefDataData = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.butEnableVerificationRequirement = New System.Windows.Forms.Button()
        Me.lblEnableVerificationRequirementAttribute = New System.Windows.Forms.Label()
        Me.cboEnableVerificationRequirementAttribute = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.butDisableVerificationRequirement = New System.Windows.Forms.Button()
        Me.lblDisableVerificationRequirementAttribute = New System.Windows.Forms.Label()
        Me.cboDisableVerificationRequirementAttribute = New System.Windows.Forms.ComboBox()
        Me.panTools = New System.Windows.Forms.Panel()
        Me.labelPortList = New System.Windows.Forms.Label()
        Me.panGetKillSessionChoise = New System.Windows.Forms.Panel()
        Me.lblSelectGetKillSession = New System.Windows.Forms.Label()
        Me.rdbGetSession = New System.Windows.Forms.RadioButton()
        Me.rdbKillSession = New System.Windows.Forms.RadioButton()
        Me.panI2CPasswordUsed = New System.Windows.Forms.Panel()
        Me.chkPresentI2CPassword = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtI2CPasswordValue = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.panNDEFfileNameUsed = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNDEFfileName = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDlg = New System.Windows.Forms.SaveFileDialog()
        Me.tabFILES.SuspendLayout()
        Me.tabCCFile.SuspendLayout()
        CType(Me.gridCCfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSYSTEMfile.SuspendLayout()
        CType(Me.gridSYSTEMfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReadNDEFfile.SuspendLayout()
        Me.tabWriteNDEFfile.SuspendLayout()
        Me.panNDEFformatOptions.SuspendLayout()
        Me.panNDEFpreparation.SuspendLayout()
        Me.panNDEFTextUriSmartPoster.SuspendLayout()
        Me.panNDEFvcard.SuspendLayout()
        Me.panNDEFMIME.SuspendLayout()
        Me.panNDEFBTPairing.SuspendLayout()
        Me.panNDEFMIMEvarious.SuspendLayout()
        Me.panNDEFproprietary.SuspendLayout()
        Me.tabPasswordLock.SuspendLayout()
        Me.panChangeI2CPassword.SuspendLayout()
        Me.tabGPO.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tabDatasheetCommands.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.panTools.SuspendLayout()
        Me.panGetKillSessionChoise.SuspendLayout()
        Me.panI2CPasswordUsed.SuspendLayout()
        Me.panNDEFfileNameUsed.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabFILES
        '
        Me.tabFILES.Controls.Add(Me.tabCCFile)
        Me.tabFILES.Controls.Add(Me.tabSYSTEMfile)
        Me.tabFILES.Controls.Add(Me.tabReadNDEFfile)
        Me.tabFILES.Controls.Add(Me.tabWriteNDEFfile)
        Me.tabFILES.Controls.Add(Me.tabPasswordLock)
        Me.tabFILES.Controls.Add(Me.tabGPO)
        Me.tabFILES.Controls.Add(Me.tabDatasheetCommands)
        Me.tabFILES.Location = New System.Drawing.Point(12, 12)
        Me.tabFILES.Name = "tabFILES"
        Me.tabFILES.SelectedIndex = 0
        Me.tabFILES.Size = New System.Drawing.Size(1130, 354)
        Me.tabFILES.TabIndex = 0
        '
        'tabCCFile
        '
        Me.tabCCFile.Controls.Add(Me.butReadCCfile)
        Me.tabCCFile.Controls.Add(Me.gridCCfile)
        Me.tabCCFile.Location = New System.Drawing.Point(4, 22)
        Me.tabCCFile.Name = "tabCCFile"
        Me.tabCCFile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCCFile.Size = New System.Drawing.Size(1122, 328)
        Me.tabCCFile.TabIndex = 0
        Me.tabCCFile.Text = "CC FILE"
        Me.tabCCFile.UseVisualStyleBackColor = True
        '
        'butReadCCfile
        '
        Me.butReadCCfile.Location = New System.Drawing.Point(16, 19)
        Me.butReadCCfile.Name = "butReadCCfile"
        Me.butReadCCfile.Size = New System.Drawing.Size(124, 43)
        Me.butReadCCfile.TabIndex = 0
        Me.butReadCCfile.Text = "Read CC File"
        Me.butReadCCfile.UseVisualStyleBackColor = True
        '
        'gridCCfile
        '
        Me.gridCCfile.AllowUserToAddRows = False
        Me.gridCCfile.AllowUserToDeleteRows = False
        Me.gridCCfile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCCfile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCFileIndex, Me.CCFileData, Me.CCfileLabel})
        Me.gridCCfile.Location = New System.Drawing.Point(160, 12)
        Me.gridCCfile.Name = "gridCCfile"
        Me.gridCCfile.ReadOnly = True
        Me.gridCCfile.RowHeadersVisible = False
        Me.gridCCfile.Size = New System.Drawing.Size(563, 250)
        Me.gridCCfile.TabIndex = 1
        '
        'CCFileIndex
        '
        Me.CCFileIndex.HeaderText = "Offset"
        Me.CCFileIndex.Name = "CCFileIndex"
        Me.CCFileIndex.Width = 80
        '
        'CCFileData
        '
        Me.CCFileData.HeaderText = "Value"
        Me.CCFileData.Name = "CCFileData"
        Me.CCFileData.Width = 120
        '
        'CCfileLabel
        '
        Me.CCfileLabel.HeaderText = "Description"
        Me.CCfileLabel.Name = "CCfileLabel"
        Me.CCfileLabel.Width = 360
        '
        'tabSYSTEMfile
        '
        Me.tabSYSTEMfile.Controls.Add(Me.butReadSYSTEMFile)
        Me.tabSYSTEMfile.Controls.Add(Me.gridSYSTEMfile)
        Me.tabSYSTEMfile.Controls.Add(Me.lblOffsetWriteSYSTEMfile)
        Me.tabSYSTEMfile.Controls.Add(Me.txtOffsetWriteSYSTEMfile)
        Me.tabSYSTEMfile.Controls.Add(Me.lblDataWriteSYSTEMfile)
        Me.tabSYSTEMfile.Controls.Add(Me.txtDataWriteSYSTEMfile)
        Me.tabSYSTEMfile.Controls.Add(Me.butWriteSYSTEMFile)
        Me.tabSYSTEMfile.Location = New System.Drawing.Point(4, 22)
        Me.tabSYSTEMfile.Name = "tabSYSTEMfile"
        Me.tabSYSTEMfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSYSTEMfile.Size = New System.Drawing.Size(1122, 328)
        Me.tabSYSTEMfile.TabIndex = 1
        Me.tabSYSTEMfile.Text = "SYSTEM FILE"
        Me.tabSYSTEMfile.UseVisualStyleBackColor = True
        '
        'butReadSYSTEMFile
        '
        Me.butReadSYSTEMFile.Location = New System.Drawing.Point(16, 19)
        Me.butReadSYSTEMFile.Name = "butReadSYSTEMFile"
        Me.butReadSYSTEMFile.Size = New System.Drawing.Size(124, 43)
        Me.butReadSYSTEMFile.TabIndex = 0
        Me.butReadSYSTEMFile.Text = "Read SYSTEM File"
        Me.butReadSYSTEMFile.UseVisualStyleBackColor = True
        '
        'gridSYSTEMfile
        '
        Me.gridSYSTEMfile.AllowUserToAddRows = False
        Me.gridSYSTEMfile.AllowUserToDeleteRows = False
        Me.gridSYSTEMfile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSYSTEMfile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.gridSYSTEMfile.Location = New System.Drawing.Point(160, 12)
        Me.gridSYSTEMfile.Name = "gridSYSTEMfile"
        Me.gridSYSTEMfile.ReadOnly = True
        Me.gridSYSTEMfile.RowHeadersVisible = False
        Me.gridSYSTEMfile.Size = New System.Drawing.Size(563, 250)
        Me.gridSYSTEMfile.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Offset"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 360
        '
        'lblOffsetWriteSYSTEMfile
        '
        Me.lblOffsetWriteSYSTEMfile.AutoSize = True
        Me.lblOffsetWriteSYSTEMfile.Location = New System.Drawing.Point(760, 22)
        Me.lblOffsetWriteSYSTEMfile.Name = "lblOffsetWriteSYSTEMfile"
        Me.lblOffsetWriteSYSTEMfile.Size = New System.Drawing.Size(75, 13)
        Me.lblOffsetWriteSYSTEMfile.TabIndex = 2
        Me.lblOffsetWriteSYSTEMfile.Text = "Offset (hex)"
        '
        'txtOffsetWriteSYSTEMfile
        '
        Me.txtOffsetWriteSYSTEMfile.Location = New System.Drawing.Point(840, 19)
        Me.txtOffsetWriteSYSTEMfile.MaxLength = 4
        Me.txtOffsetWriteSYSTEMfile.Name = "txtOffsetWriteSYSTEMfile"
        Me.txtOffsetWriteSYSTEMfile.Size = New System.Drawing.Size(45, 20)
        Me.txtOffsetWriteSYSTEMfile.TabIndex = 3
        Me.txtOffsetWriteSYSTEMfile.Text = "0000"
        '
        'lblDataWriteSYSTEMfile
        '
        Me.lblDataWriteSYSTEMfile.AutoSize = True
        Me.lblDataWriteSYSTEMfile.Location = New System.Drawing.Point(760, 50)
        Me.lblDataWriteSYSTEMfile.Name = "lblDataWriteSYSTEMfile"
        Me.lblDataWriteSYSTEMfile.Size = New System.Drawing.Size(63, 13)
        Me.lblDataWriteSYSTEMfile.TabIndex = 4
        Me.lblDataWriteSYSTEMfile.Text = "Data (hex)"
        '
        'txtDataWriteSYSTEMfile
        '
        Me.txtDataWriteSYSTEMfile.Location = New System.Drawing.Point(840, 47)
        Me.txtDataWriteSYSTEMfile.MaxLength = 2
        Me.txtDataWriteSYSTEMfile.Name = "txtDataWriteSYSTEMfile"
        Me.txtDataWriteSYSTEMfile.Size = New System.Drawing.Size(30, 20)
        Me.txtDataWriteSYSTEMfile.TabIndex = 5
        Me.txtDataWriteSYSTEMfile.Text = "00"
        '
        'butWriteSYSTEMFile
        '
        Me.butWriteSYSTEMFile.Location = New System.Drawing.Point(760, 80)
        Me.butWriteSYSTEMFile.Name = "butWriteSYSTEMFile"
        Me.butWriteSYSTEMFile.Size = New System.Drawing.Size(125, 43)
        Me.butWriteSYSTEMFile.TabIndex = 6
        Me.butWriteSYSTEMFile.Text = "Write SYSTEM File"
        Me.butWriteSYSTEMFile.UseVisualStyleBackColor = True
        '
        'tabReadNDEFfile
        '
        Me.tabReadNDEFfile.Controls.Add(Me.butReadNDEFfile)
        Me.tabReadNDEFfile.Controls.Add(Me.lblNDEFlength)
        Me.tabReadNDEFfile.Controls.Add(Me.txtNDEFlength)
        Me.tabReadNDEFfile.Controls.Add(Me.txtEEPROM)
        Me.tabReadNDEFfile.Controls.Add(Me.txtNDEFbinaryData)
        Me.tabReadNDEFfile.Location = New System.Drawing.Point(4, 22)
        Me.tabReadNDEFfile.Name = "tabReadNDEFfile"
        Me.tabReadNDEFfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReadNDEFfile.Size = New System.Drawing.Size(1122, 328)
        Me.tabReadNDEFfile.TabIndex = 2
        Me.tabReadNDEFfile.Text = "READ NDEF FILE"
        Me.tabReadNDEFfile.UseVisualStyleBackColor = True
        '
        'butReadNDEFfile
        '
        Me.butReadNDEFfile.Location = New System.Drawing.Point(16, 19)
        Me.butReadNDEFfile.Name = "butReadNDEFfile"
        Me.butReadNDEFfile.Size = New System.Drawing.Size(124, 43)
        Me.butReadNDEFfile.TabIndex = 0
        Me.butReadNDEFfile.Text = "Read NDEF File"
        Me.butReadNDEFfile.UseVisualStyleBackColor = True
        '
        'lblNDEFlength
        '
        Me.lblNDEFlength.AutoSize = True
        Me.lblNDEFlength.Location = New System.Drawing.Point(16, 80)
        Me.lblNDEFlength.Name = "lblNDEFlength"
        Me.lblNDEFlength.Size = New System.Drawing.Size(69, 13)
        Me.lblNDEFlength.TabIndex = 1
        Me.lblNDEFlength.Text = "NDEF length"
        '
        'txtNDEFlength
        '
        Me.txtNDEFlength.Location = New System.Drawing.Point(16, 98)
        Me.txtNDEFlength.Name = "txtNDEFlength"
        Me.txtNDEFlength.Size = New System.Drawing.Size(124, 20)
        Me.txtNDEFlength.TabIndex = 2
        '
        'txtEEPROM
        '
        Me.txtEEPROM.Location = New System.Drawing.Point(160, 12)
        Me.txtEEPROM.Multiline = True
        Me.txtEEPROM.Name = "txtEEPROM"
        Me.txtEEPROM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEEPROM.Size = New System.Drawing.Size(560, 265)
        Me.txtEEPROM.TabIndex = 3
        '
        'txtNDEFbinaryData
        '
        Me.txtNDEFbinaryData.Location = New System.Drawing.Point(735, 12)
        Me.txtNDEFbinaryData.Multiline = True
        Me.txtNDEFbinaryData.Name = "txtNDEFbinaryData"
        Me.txtNDEFbinaryData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNDEFbinaryData.Size = New System.Drawing.Size(370, 265)
        Me.txtNDEFbinaryData.TabIndex = 4
        '
        'tabPasswordLock
        '
        Me.tabPasswordLock.Controls.Add(Me.Label3)
        Me.tabPasswordLock.Controls.Add(Me.butREADReadAccessRights)
        Me.tabPasswordLock.Controls.Add(Me.txtReadAccessRights)
        Me.tabPasswordLock.Controls.Add(Me.butEnableVerificationRequirementOnRead)
        Me.tabPasswordLock.Controls.Add(Me.butDisableVerificationRequirementOnRead)
        Me.tabPasswordLock.Controls.Add(Me.butEnablePermanentStateOnRead)
        Me.tabPasswordLock.Controls.Add(Me.butDisablePermanentStateOnRead)
        Me.tabPasswordLock.Controls.Add(Me.Label4)
        Me.tabPasswordLock.Controls.Add(Me.butREADWriteAccessRights)
        Me.tabPasswordLock.Controls.Add(Me.txtWriteAccessRights)
        Me.tabPasswordLock.Controls.Add(Me.butEnableVerificationRequirementOnWrite)
        Me.tabPasswordLock.Controls.Add(Me.butDisableVerificationRequirementOnWrite)
        Me.tabPasswordLock.Controls.Add(Me.butEnablePermanentStateOnWrite)
        Me.tabPasswordLock.Controls.Add(Me.butDisablePermanentStateOnWrite)
        Me.tabPasswordLock.Controls.Add(Me.Label1)
        Me.tabPasswordLock.Controls.Add(Me.butClickChangeI2Cpassword)
        Me.tabPasswordLock.Controls.Add(Me.panChangeI2CPassword)
        Me.tabPasswordLock.Location = New System.Drawing.Point(4, 22)
        Me.tabPasswordLock.Name = "tabPasswordLock"
        Me.tabPasswordLock.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPasswordLock.Size = New System.Drawing.Size(1122, 328)
        Me.tabPasswordLock.TabIndex = 4
        Me.tabPasswordLock.Text = "PASSWORD / LOCK"
        Me.tabPasswordLock.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "READ ACCESS (NDEF file)"
        '
        'butREADReadAccessRights
        '
        Me.butREADReadAccessRights.Location = New System.Drawing.Point(16, 35)
        Me.butREADReadAccessRights.Name = "butREADReadAccessRights"
        Me.butREADReadAccessRights.Size = New System.Drawing.Size(180, 30)
        Me.butREADReadAccessRights.TabIndex = 1
        Me.butREADReadAccessRights.Text = "Read 'Read access' byte"
        Me.butREADReadAccessRights.UseVisualStyleBackColor = True
        '
        'txtReadAccessRights
        '
        Me.txtReadAccessRights.Location = New System.Drawing.Point(206, 40)
        Me.txtReadAccessRights.Name = "txtReadAccessRights"
        Me.txtReadAccessRights.Size = New System.Drawing.Size(30, 20)
        Me.txtReadAccessRights.TabIndex = 2
        '
        'butEnableVerificationRequirementOnRead
        '
        Me.butEnableVerificationRequirementOnRead.Location = New System.Drawing.Point(16, 75)
        Me.butEnableVerificationRequirementOnRead.Name = "butEnableVerificationRequirementOnRead"
        Me.butEnableVerificationRequirementOnRead.Size = New System.Drawing.Size(220, 30)
        Me.butEnableVerificationRequirementOnRead.TabIndex = 3
        Me.butEnableVerificationRequirementOnRead.Text = "Enable verification requirement"
        Me.butEnableVerificationRequirementOnRead.UseVisualStyleBackColor = True
        '
        'butDisableVerificationRequirementOnRead
        '
        Me.butDisableVerificationRequirementOnRead.Location = New System.Drawing.Point(16, 110)
        Me.butDisableVerificationRequirementOnRead.Name = "butDisableVerificationRequirementOnRead"
        Me.butDisableVerificationRequirementOnRead.Size = New System.Drawing.Size(220, 30)
        Me.butDisableVerificationRequirementOnRead.TabIndex = 4
        Me.butDisableVerificationRequirementOnRead.Text = "Disable verification requirement"
        Me.butDisableVerificationRequirementOnRead.UseVisualStyleBackColor = True
        '
        'butEnablePermanentStateOnRead
        '
        Me.butEnablePermanentStateOnRead.Location = New System.Drawing.Point(16, 145)
        Me.butEnablePermanentStateOnRead.Name = "butEnablePermanentStateOnRead"
        Me.butEnablePermanentStateOnRead.Size = New System.Drawing.Size(220, 30)
        Me.butEnablePermanentStateOnRead.TabIndex = 5
        Me.butEnablePermanentStateOnRead.Text = "Enable permanent state"
        Me.butEnablePermanentStateOnRead.UseVisualStyleBackColor = True
        '
        'butDisablePermanentStateOnRead
        '
        Me.butDisablePermanentStateOnRead.Location = New System.Drawing.Point(16, 180)
        Me.butDisablePermanentStateOnRead.Name = "butDisablePermanentStateOnRead"
        Me.butDisablePermanentStateOnRead.Size = New System.Drawing.Size(220, 30)
        Me.butDisablePermanentStateOnRead.TabIndex = 6
        Me.butDisablePermanentStateOnRead.Text = "Disable permanent state"
        Me.butDisablePermanentStateOnRead.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(280, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "WRITE ACCESS (NDEF file)"
        '
        'butREADWriteAccessRights
        '
        Me.butREADWriteAccessRights.Location = New System.Drawing.Point(280, 35)
        Me.butREADWriteAccessRights.Name = "butREADWriteAccessRights"
        Me.butREADWriteAccessRights.Size = New System.Drawing.Size(180, 30)
        Me.butREADWriteAccessRights.TabIndex = 8
        Me.butREADWriteAccessRights.Text = "Read 'Write access' byte"
        Me.butREADWriteAccessRights.UseVisualStyleBackColor = True
        '
        'txtWriteAccessRights
        '
        Me.txtWriteAccessRights.Location = New System.Drawing.Point(470, 40)
        Me.txtWriteAccessRights.Name = "txtWriteAccessRights"
        Me.txtWriteAccessRights.Size = New System.Drawing.Size(30, 20)
        Me.txtWriteAccessRights.TabIndex = 9
        '
        'butEnableVerificationRequirementOnWrite
        '
        Me.butEnableVerificationRequirementOnWrite.Location = New System.Drawing.Point(280, 75)
        Me.butEnableVerificationRequirementOnWrite.Name = "butEnableVerificationRequirementOnWrite"
        Me.butEnableVerificationRequirementOnWrite.Size = New System.Drawing.Size(220, 30)
        Me.butEnableVerificationRequirementOnWrite.TabIndex = 10
        Me.butEnableVerificationRequirementOnWrite.Text = "Enable verification requirement"
        Me.butEnableVerificationRequirementOnWrite.UseVisualStyleBackColor = True
        '
        'butDisableVerificationRequirementOnWrite
        '
        Me.butDisableVerificationRequirementOnWrite.Location = New System.Drawing.Point(280, 110)
        Me.butDisableVerificationRequirementOnWrite.Name = "butDisableVerificationRequirementOnWrite"
        Me.butDisableVerificationRequirementOnWrite.Size = New System.Drawing.Size(220, 30)
        Me.butDisableVerificationRequirementOnWrite.TabIndex = 11
        Me.butDisableVerificationRequirementOnWrite.Text = "Disable verification requirement"
        Me.butDisableVerificationRequirementOnWrite.UseVisualStyleBackColor = True
        '
        'butEnablePermanentStateOnWrite
        '
        Me.butEnablePermanentStateOnWrite.Location = New System.Drawing.Point(280, 145)
        Me.butEnablePermanentStateOnWrite.Name = "butEnablePermanentStateOnWrite"
        Me.butEnablePermanentStateOnWrite.Size = New System.Drawing.Size(220, 30)
        Me.butEnablePermanentStateOnWrite.TabIndex = 12
        Me.butEnablePermanentStateOnWrite.Text = "Enable permanent state"
        Me.butEnablePermanentStateOnWrite.UseVisualStyleBackColor = True
        '
        'butDisablePermanentStateOnWrite
        '
        Me.butDisablePermanentStateOnWrite.Location = New System.Drawing.Point(280, 180)
        Me.butDisablePermanentStateOnWrite.Name = "butDisablePermanentStateOnWrite"
        Me.butDisablePermanentStateOnWrite.Size = New System.Drawing.Size(220, 30)
        Me.butDisablePermanentStateOnWrite.TabIndex = 13
        Me.butDisablePermanentStateOnWrite.Text = "Disable permanent state"
        Me.butDisablePermanentStateOnWrite.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(560, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "I2C PASSWORD"
        '
        'butClickChangeI2Cpassword
        '
        Me.butClickChangeI2Cpassword.Location = New System.Drawing.Point(560, 35)
        Me.butClickChangeI2Cpassword.Name = "butClickChangeI2Cpassword"
        Me.butClickChangeI2Cpassword.Size = New System.Drawing.Size(180, 30)
        Me.butClickChangeI2Cpassword.TabIndex = 15
        Me.butClickChangeI2Cpassword.Text = "Change I2C password"
        Me.butClickChangeI2Cpassword.UseVisualStyleBackColor = True
        '
        'panChangeI2CPassword
        '
        Me.panChangeI2CPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panChangeI2CPassword.Controls.Add(Me.lblNewI2Cpassword)
        Me.panChangeI2CPassword.Controls.Add(Me.txtNewI2Cpassword)
        Me.panChangeI2CPassword.Controls.Add(Me.butChangeI2Cpassword)
        Me.panChangeI2CPassword.Controls.Add(Me.butCloseChangeI2CpasswordWindow)
        Me.panChangeI2CPassword.Location = New System.Drawing.Point(560, 75)
        Me.panChangeI2CPassword.Name = "panChangeI2CPassword"
        Me.panChangeI2CPassword.Size = New System.Drawing.Size(400, 110)
        Me.panChangeI2CPassword.TabIndex = 16
        Me.panChangeI2CPassword.Visible = False
        '
        'lblNewI2Cpassword
        '
        Me.lblNewI2Cpassword.AutoSize = True
        Me.lblNewI2Cpassword.Location = New System.Drawing.Point(10, 12)
        Me.lblNewI2Cpassword.Name = "lblNewI2Cpassword"
        Me.lblNewI2Cpassword.Size = New System.Drawing.Size(258, 13)
        Me.lblNewI2Cpassword.TabIndex = 0
        Me.lblNewI2Cpassword.Text = "New I2C password (16 bytes, hexadecimal) :"
        '
        'txtNewI2Cpassword
        '
        Me.txtNewI2Cpassword.Location = New System.Drawing.Point(10, 30)
        Me.txtNewI2Cpassword.MaxLength = 32
        Me.txtNewI2Cpassword.Name = "txtNewI2Cpassword"
        Me.txtNewI2Cpassword.Size = New System.Drawing.Size(250, 20)
        Me.txtNewI2Cpassword.TabIndex = 1
        Me.txtNewI2Cpassword.Text = "00000000000000000000000000000000"
        '
        'butChangeI2Cpassword
        '
        Me.butChangeI2Cpassword.Location = New System.Drawing.Point(10, 62)
        Me.butChangeI2Cpassword.Name = "butChangeI2Cpassword"
        Me.butChangeI2Cpassword.Size = New System.Drawing.Size(150, 30)
        Me.butChangeI2Cpassword.TabIndex = 2
        Me.butChangeI2Cpassword.Text = "Change I2C password"
        Me.butChangeI2Cpassword.UseVisualStyleBackColor = True
        '
        'butCloseChangeI2CpasswordWindow
        '
        Me.butCloseChangeI2CpasswordWindow.Location = New System.Drawing.Point(170, 62)
        Me.butCloseChangeI2CpasswordWindow.Name = "butCloseChangeI2CpasswordWindow"
        Me.butCloseChangeI2CpasswordWindow.Size = New System.Drawing.Size(100, 30)
        Me.butCloseChangeI2CpasswordWindow.TabIndex = 3
        Me.butCloseChangeI2CpasswordWindow.Text = "Close"
        Me.butCloseChangeI2CpasswordWindow.UseVisualStyleBackColor = True
        '
        'tabGPO
        '
        Me.tabGPO.Controls.Add(Me.lblRfGpo)
        Me.tabGPO.Controls.Add(Me.cboGPOconfigurationRF)
        Me.tabGPO.Controls.Add(Me.txtGPOconfigurationRF)
        Me.tabGPO.Controls.Add(Me.lblGpoI2C)
        Me.tabGPO.Controls.Add(Me.cboGPOconfigurationI2C)
        Me.tabGPO.Controls.Add(Me.txtGPOconfigurationI2C)
        Me.tabGPO.Controls.Add(Me.butReadGPOconfiguration)
        Me.tabGPO.Controls.Add(Me.butWriteGPOconfiguration)
        Me.tabGPO.Controls.Add(Me.TextGPObyte)
        Me.tabGPO.Controls.Add(Me.Panel2)
        Me.tabGPO.Controls.Add(Me.Panel3)
        Me.tabGPO.Location = New System.Drawing.Point(4, 22)
        Me.tabGPO.Name = "tabGPO"
        Me.tabGPO.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGPO.Size = New System.Drawing.Size(1122, 328)
        Me.tabGPO.TabIndex = 5
        Me.tabGPO.Text = "GPO"
        Me.tabGPO.UseVisualStyleBackColor = True
        '
        'lblRfGpo
        '
        Me.lblRfGpo.AutoSize = True
        Me.lblRfGpo.Location = New System.Drawing.Point(16, 20)
        Me.lblRfGpo.Name = "lblRfGpo"
        Me.lblRfGpo.Size = New System.Drawing.Size(124, 13)
        Me.lblRfGpo.TabIndex = 0
        Me.lblRfGpo.Text = "RF GPO configuration"
        '
        'cboGPOconfigurationRF
        '
        Me.cboGPOconfigurationRF.FormattingEnabled = True
        Me.cboGPOconfigurationRF.Location = New System.Drawing.Point(180, 17)
        Me.cboGPOconfigurationRF.Name = "cboGPOconfigurationRF"
        Me.cboGPOconfigurationRF.Size = New System.Drawing.Size(250, 21)
        Me.cboGPOconfigurationRF.TabIndex = 1
        '
        'txtGPOconfigurationRF
        '
        Me.txtGPOconfigurationRF.Location = New System.Drawing.Point(450, 17)
        Me.txtGPOconfigurationRF.Name = "txtGPOconfigurationRF"
        Me.txtGPOconfigurationRF.Size = New System.Drawing.Size(200, 20)
        Me.txtGPOconfigurationRF.TabIndex = 2
        '
        'lblGpoI2C
        '
        Me.lblGpoI2C.AutoSize = True
        Me.lblGpoI2C.Location = New System.Drawing.Point(16, 50)
        Me.lblGpoI2C.Name = "lblGpoI2C"
        Me.lblGpoI2C.Size = New System.Drawing.Size(130, 13)
        Me.lblGpoI2C.TabIndex = 3
        Me.lblGpoI2C.Text = "I2C GPO configuration"
        '
        'cboGPOconfigurationI2C
        '
        Me.cboGPOconfigurationI2C.FormattingEnabled = True
        Me.cboGPOconfigurationI2C.Location = New System.Drawing.Point(180, 47)
        Me.cboGPOconfigurationI2C.Name = "cboGPOconfigurationI2C"
        Me.cboGPOconfigurationI2C.Size = New System.Drawing.Size(250, 21)
        Me.cboGPOconfigurationI2C.TabIndex = 4
        '
        'txtGPOconfigurationI2C
        '
        Me.txtGPOconfigurationI2C.Location = New System.Drawing.Point(450, 47)
        Me.txtGPOconfigurationI2C.Name = "txtGPOconfigurationI2C"
        Me.txtGPOconfigurationI2C.Size = New System.Drawing.Size(200, 20)
        Me.txtGPOconfigurationI2C.TabIndex = 5
        '
        'butReadGPOconfiguration
        '
        Me.butReadGPOconfiguration.Location = New System.Drawing.Point(180, 80)
        Me.butReadGPOconfiguration.Name = "butReadGPOconfiguration"
        Me.butReadGPOconfiguration.Size = New System.Drawing.Size(140, 35)
        Me.butReadGPOconfiguration.TabIndex = 6
        Me.butReadGPOconfiguration.Text = "Read GPO configuration"
        Me.butReadGPOconfiguration.UseVisualStyleBackColor = True
        '
        'butWriteGPOconfiguration
        '
        Me.butWriteGPOconfiguration.Location = New System.Drawing.Point(330, 80)
        Me.butWriteGPOconfiguration.Name = "butWriteGPOconfiguration"
        Me.butWriteGPOconfiguration.Size = New System.Drawing.Size(140, 35)
        Me.butWriteGPOconfiguration.TabIndex = 7
        Me.butWriteGPOconfiguration.Text = "Write GPO configuration"
        Me.butWriteGPOconfiguration.UseVisualStyleBackColor = True
        '
        'TextGPObyte
        '
        Me.TextGPObyte.Location = New System.Drawing.Point(490, 87)
        Me.TextGPObyte.Name = "TextGPObyte"
        Me.TextGPObyte.Size = New System.Drawing.Size(40, 20)
        Me.TextGPObyte.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblGpoInterrupt)
        Me.Panel2.Controls.Add(Me.butSendInterruptCommand)
        Me.Panel2.Location = New System.Drawing.Point(16, 135)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(300, 90)
        Me.Panel2.TabIndex = 9
        '
        'lblGpoInterrupt
        '
        Me.lblGpoInterrupt.AutoSize = True
        Me.lblGpoInterrupt.Location = New System.Drawing.Point(10, 10)
        Me.lblGpoInterrupt.Name = "lblGpoInterrupt"
        Me.lblGpoInterrupt.Size = New System.Drawing.Size(81, 13)
        Me.lblGpoInterrupt.TabIndex = 0
        Me.lblGpoInterrupt.Text = "GPO INTERRUPT"
        '
        'butSendInterruptCommand
        '
        Me.butSendInterruptCommand.Location = New System.Drawing.Point(10, 35)
        Me.butSendInterruptCommand.Name = "butSendInterruptCommand"
        Me.butSendInterruptCommand.Size = New System.Drawing.Size(200, 35)
        Me.butSendInterruptCommand.TabIndex = 1
        Me.butSendInterruptCommand.Text = "Send interrupt"
        Me.butSendInterruptCommand.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblGPOStateControl)
        Me.Panel3.Controls.Add(Me.rdbStateControl_ResetValue)
        Me.Panel3.Controls.Add(Me.rdbStateControl_SetValue)
        Me.Panel3.Controls.Add(Me.butManageStateControl)
        Me.Panel3.Location = New System.Drawing.Point(330, 135)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 120)
        Me.Panel3.TabIndex = 10
        '
        'lblGPOStateControl
        '
        Me.lblGPOStateControl.AutoSize = True
        Me.lblGPOStateControl.Location = New System.Drawing.Point(10, 10)
        Me.lblGPOStateControl.Name = "lblGPOStateControl"
        Me.lblGPOStateControl.Size = New System.Drawing.Size(106, 13)
        Me.lblGPOStateControl.TabIndex = 0
        Me.lblGPOStateControl.Text = "GPO STATE CONTROL"
        '
        'rdbStateControl_ResetValue
        '
        Me.rdbStateControl_ResetValue.AutoSize = True
        Me.rdbStateControl_ResetValue.Checked = True
        Me.rdbStateControl_ResetValue.Location = New System.Drawing.Point(10, 35)
        Me.rdbStateControl_ResetValue.Name = "rdbStateControl_ResetValue"
        Me.rdbStateControl_ResetValue.Size = New System.Drawing.Size(105, 17)
        Me.rdbStateControl_ResetValue.TabIndex = 1
        Me.rdbStateControl_ResetValue.TabStop = True
        Me.rdbStateControl_ResetValue.Text = "Reset GPO (00)"
        Me.rdbStateControl_ResetValue.UseVisualStyleBackColor = True
        '
        'rdbStateControl_SetValue
        '
        Me.rdbStateControl_SetValue.AutoSize = True
        Me.rdbStateControl_SetValue.Location = New System.Drawing.Point(10, 58)
        Me.rdbStateControl_SetValue.Name = "rdbStateControl_SetValue"
        Me.rdbStateControl_SetValue.Size = New System.Drawing.Size(93, 17)
        Me.rdbStateControl_SetValue.TabIndex = 2
        Me.rdbStateControl_SetValue.TabStop = True
        Me.rdbStateControl_SetValue.Text = "Set GPO (01)"
        Me.rdbStateControl_SetValue.UseVisualStyleBackColor = True
        '
        'butManageStateControl
        '
        Me.butManageStateControl.Location = New System.Drawing.Point(10, 82)
        Me.butManageStateControl.Name = "butManageStateControl"
        Me.butManageStateControl.Size = New System.Drawing.Size(200, 30)
        Me.butManageStateControl.TabIndex = 3
        Me.butManageStateControl.Text = "Send state control"
        Me.butManageStateControl.UseVisualStyleBackColor = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
