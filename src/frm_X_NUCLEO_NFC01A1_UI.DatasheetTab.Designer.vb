Partial Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'tabDatasheetCommands
        '
        Me.tabDatasheetCommands.Controls.Add(Me.butGetI2CSession)
        Me.tabDatasheetCommands.Controls.Add(Me.butKillRFSession)
        Me.tabDatasheetCommands.Controls.Add(Me.butSendInterrupt)
        Me.tabDatasheetCommands.Controls.Add(Me.butDeselect)
        Me.tabDatasheetCommands.Controls.Add(Me.Label13)
        Me.tabDatasheetCommands.Controls.Add(Me.txtAnswer)
        Me.tabDatasheetCommands.Controls.Add(Me.butSelectAppli)
        Me.tabDatasheetCommands.Controls.Add(Me.butSelectCCFile)
        Me.tabDatasheetCommands.Controls.Add(Me.butSelectSystemFile)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel8)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel14)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel1)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel4)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel5)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel13)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel11)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel12)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel6)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel7)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel9)
        Me.tabDatasheetCommands.Controls.Add(Me.Panel10)
        Me.tabDatasheetCommands.Location = New System.Drawing.Point(4, 22)
        Me.tabDatasheetCommands.Name = "tabDatasheetCommands"
        Me.tabDatasheetCommands.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDatasheetCommands.Size = New System.Drawing.Size(1122, 328)
        Me.tabDatasheetCommands.TabIndex = 6
        Me.tabDatasheetCommands.Text = "DATASHEET COMMANDS"
        Me.tabDatasheetCommands.UseVisualStyleBackColor = True
        '
        'butGetI2CSession
        '
        Me.butGetI2CSession.Location = New System.Drawing.Point(10, 10)
        Me.butGetI2CSession.Name = "butGetI2CSession"
        Me.butGetI2CSession.Size = New System.Drawing.Size(150, 28)
        Me.butGetI2CSession.TabIndex = 0
        Me.butGetI2CSession.Text = "Get Session"
        Me.butGetI2CSession.UseVisualStyleBackColor = True
        '
        'butKillRFSession
        '
        Me.butKillRFSession.Location = New System.Drawing.Point(10, 42)
        Me.butKillRFSession.Name = "butKillRFSession"
        Me.butKillRFSession.Size = New System.Drawing.Size(150, 28)
        Me.butKillRFSession.TabIndex = 1
        Me.butKillRFSession.Text = "Kill RF Session"
        Me.butKillRFSession.UseVisualStyleBackColor = True
        '
        'butSendInterrupt
        '
        Me.butSendInterrupt.Location = New System.Drawing.Point(10, 74)
        Me.butSendInterrupt.Name = "butSendInterrupt"
        Me.butSendInterrupt.Size = New System.Drawing.Size(150, 28)
        Me.butSendInterrupt.TabIndex = 2
        Me.butSendInterrupt.Text = "Send Interrupt"
        Me.butSendInterrupt.UseVisualStyleBackColor = True
        '
        'butDeselect
        '
        Me.butDeselect.Location = New System.Drawing.Point(10, 106)
        Me.butDeselect.Name = "butDeselect"
        Me.butDeselect.Size = New System.Drawing.Size(150, 28)
        Me.butDeselect.TabIndex = 3
        Me.butDeselect.Text = "Deselect"
        Me.butDeselect.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(170, 113)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Answer :"
        '
        'txtAnswer
        '
        Me.txtAnswer.Location = New System.Drawing.Point(225, 110)
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(80, 20)
        Me.txtAnswer.TabIndex = 5
        '
        'butSelectAppli
        '
        Me.butSelectAppli.Location = New System.Drawing.Point(10, 138)
        Me.butSelectAppli.Name = "butSelectAppli"
        Me.butSelectAppli.Size = New System.Drawing.Size(150, 28)
        Me.butSelectAppli.TabIndex = 6
        Me.butSelectAppli.Text = "Select NDEF Application"
        Me.butSelectAppli.UseVisualStyleBackColor = True
        '
        'butSelectCCFile
        '
        Me.butSelectCCFile.Location = New System.Drawing.Point(10, 170)
        Me.butSelectCCFile.Name = "butSelectCCFile"
        Me.butSelectCCFile.Size = New System.Drawing.Size(150, 28)
        Me.butSelectCCFile.TabIndex = 7
        Me.butSelectCCFile.Text = "Select CC File"
        Me.butSelectCCFile.UseVisualStyleBackColor = True
        '
        'butSelectSystemFile
        '
        Me.butSelectSystemFile.Location = New System.Drawing.Point(10, 202)
        Me.butSelectSystemFile.Name = "butSelectSystemFile"
        Me.butSelectSystemFile.Size = New System.Drawing.Size(150, 28)
        Me.butSelectSystemFile.TabIndex = 8
        Me.butSelectSystemFile.Text = "Select System File"
        Me.butSelectSystemFile.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.butSelectNdefFile)
        Me.Panel8.Controls.Add(Me.lblSelectNDEFfileName)
        Me.Panel8.Controls.Add(Me.txtNdefFileID)
        Me.Panel8.Location = New System.Drawing.Point(5, 234)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(310, 40)
        Me.Panel8.TabIndex = 9
        '
        'butSelectNdefFile
        '
        Me.butSelectNdefFile.Location = New System.Drawing.Point(5, 5)
        Me.butSelectNdefFile.Name = "butSelectNdefFile"
        Me.butSelectNdefFile.Size = New System.Drawing.Size(150, 28)
        Me.butSelectNdefFile.TabIndex = 0
        Me.butSelectNdefFile.Text = "Select NDEF File"
        Me.butSelectNdefFile.UseVisualStyleBackColor = True
        '
        'lblSelectNDEFfileName
        '
        Me.lblSelectNDEFfileName.AutoSize = True
        Me.lblSelectNDEFfileName.Location = New System.Drawing.Point(165, 13)
        Me.lblSelectNDEFfileName.Name = "lblSelectNDEFfileName"
        Me.lblSelectNDEFfileName.Size = New System.Drawing.Size(45, 13)
        Me.lblSelectNDEFfileName.TabIndex = 1
        Me.lblSelectNDEFfileName.Text = "File ID"
        '
        'txtNdefFileID
        '
        Me.txtNdefFileID.Location = New System.Drawing.Point(215, 10)
        Me.txtNdefFileID.MaxLength = 4
        Me.txtNdefFileID.Name = "txtNdefFileID"
        Me.txtNdefFileID.Size = New System.Drawing.Size(45, 20)
        Me.txtNdefFileID.TabIndex = 2
        Me.txtNdefFileID.Text = "0001"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.butReadGPOpinValue)
        Me.Panel14.Controls.Add(Me.txtGPOpinValue)
        Me.Panel14.Location = New System.Drawing.Point(5, 278)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(310, 40)
        Me.Panel14.TabIndex = 10
        '
        'butReadGPOpinValue
        '
        Me.butReadGPOpinValue.Location = New System.Drawing.Point(5, 5)
        Me.butReadGPOpinValue.Name = "butReadGPOpinValue"
        Me.butReadGPOpinValue.Size = New System.Drawing.Size(150, 28)
        Me.butReadGPOpinValue.TabIndex = 0
        Me.butReadGPOpinValue.Text = "Read GPO pin value"
        Me.butReadGPOpinValue.UseVisualStyleBackColor = True
        '
        'txtGPOpinValue
        '
        Me.txtGPOpinValue.Location = New System.Drawing.Point(165, 10)
        Me.txtGPOpinValue.Name = "txtGPOpinValue"
        Me.txtGPOpinValue.Size = New System.Drawing.Size(30, 20)
        Me.txtGPOpinValue.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.butReadBinary)
        Me.Panel1.Controls.Add(Me.lblReadBinaryIndex)
        Me.Panel1.Controls.Add(Me.txtOffset2Read)
        Me.Panel1.Controls.Add(Me.lblReadBinaryLe)
        Me.Panel1.Controls.Add(Me.cboNbBytes2Read)
        Me.Panel1.Location = New System.Drawing.Point(330, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(370, 40)
        Me.Panel1.TabIndex = 11
        '
        'butReadBinary
        '
        Me.butReadBinary.Location = New System.Drawing.Point(5, 5)
        Me.butReadBinary.Name = "butReadBinary"
        Me.butReadBinary.Size = New System.Drawing.Size(150, 28)
        Me.butReadBinary.TabIndex = 0
        Me.butReadBinary.Text = "Read Binary"
        Me.butReadBinary.UseVisualStyleBackColor = True
        '
        'lblReadBinaryIndex
        '
        Me.lblReadBinaryIndex.AutoSize = True
        Me.lblReadBinaryIndex.Location = New System.Drawing.Point(165, 13)
        Me.lblReadBinaryIndex.Name = "lblReadBinaryIndex"
        Me.lblReadBinaryIndex.Size = New System.Drawing.Size(39, 13)
        Me.lblReadBinaryIndex.TabIndex = 1
        Me.lblReadBinaryIndex.Text = "Offset"
        '
        'txtOffset2Read
        '
        Me.txtOffset2Read.Location = New System.Drawing.Point(205, 10)
        Me.txtOffset2Read.MaxLength = 4
        Me.txtOffset2Read.Name = "txtOffset2Read"
        Me.txtOffset2Read.Size = New System.Drawing.Size(45, 20)
        Me.txtOffset2Read.TabIndex = 2
        Me.txtOffset2Read.Text = "0000"
        '
        'lblReadBinaryLe
        '
        Me.lblReadBinaryLe.AutoSize = True
        Me.lblReadBinaryLe.Location = New System.Drawing.Point(265, 13)
        Me.lblReadBinaryLe.Name = "lblReadBinaryLe"
        Me.lblReadBinaryLe.Size = New System.Drawing.Size(14, 13)
        Me.lblReadBinaryLe.TabIndex = 3
        Me.lblReadBinaryLe.Text = "Le"
        '
        'cboNbBytes2Read
        '
        Me.cboNbBytes2Read.FormattingEnabled = True
        Me.cboNbBytes2Read.Location = New System.Drawing.Point(290, 10)
        Me.cboNbBytes2Read.Name = "cboNbBytes2Read"
        Me.cboNbBytes2Read.Size = New System.Drawing.Size(50, 21)
        Me.cboNbBytes2Read.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.butExtendedReadBinary)
        Me.Panel4.Controls.Add(Me.lblExtendedReadBinaryIndex)
        Me.Panel4.Controls.Add(Me.txtOffset2ExtendedRead)
        Me.Panel4.Controls.Add(Me.lblExtendedReadBinaryLe)
        Me.Panel4.Controls.Add(Me.cboNbBytes2ExtendedRead)
        Me.Panel4.Location = New System.Drawing.Point(330, 49)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(370, 40)
        Me.Panel4.TabIndex = 12
        '
        'butExtendedReadBinary
        '
        Me.butExtendedReadBinary.Location = New System.Drawing.Point(5, 5)
        Me.butExtendedReadBinary.Name = "butExtendedReadBinary"
        Me.butExtendedReadBinary.Size = New System.Drawing.Size(150, 28)
        Me.butExtendedReadBinary.TabIndex = 0
        Me.butExtendedReadBinary.Text = "Extended Read Binary"
        Me.butExtendedReadBinary.UseVisualStyleBackColor = True
        '
        'lblExtendedReadBinaryIndex
        '
        Me.lblExtendedReadBinaryIndex.AutoSize = True
        Me.lblExtendedReadBinaryIndex.Location = New System.Drawing.Point(165, 13)
        Me.lblExtendedReadBinaryIndex.Name = "lblExtendedReadBinaryIndex"
        Me.lblExtendedReadBinaryIndex.Size = New System.Drawing.Size(39, 13)
        Me.lblExtendedReadBinaryIndex.TabIndex = 1
        Me.lblExtendedReadBinaryIndex.Text = "Offset"
        '
        'txtOffset2ExtendedRead
        '
        Me.txtOffset2ExtendedRead.Location = New System.Drawing.Point(205, 10)
        Me.txtOffset2ExtendedRead.MaxLength = 4
        Me.txtOffset2ExtendedRead.Name = "txtOffset2ExtendedRead"
        Me.txtOffset2ExtendedRead.Size = New System.Drawing.Size(45, 20)
        Me.txtOffset2ExtendedRead.TabIndex = 2
        Me.txtOffset2ExtendedRead.Text = "0000"
        '
        'lblExtendedReadBinaryLe
        '
        Me.lblExtendedReadBinaryLe.AutoSize = True
        Me.lblExtendedReadBinaryLe.Location = New System.Drawing.Point(265, 13)
        Me.lblExtendedReadBinaryLe.Name = "lblExtendedReadBinaryLe"
        Me.lblExtendedReadBinaryLe.Size = New System.Drawing.Size(14, 13)
        Me.lblExtendedReadBinaryLe.TabIndex = 3
        Me.lblExtendedReadBinaryLe.Text = "Le"
        '
        'cboNbBytes2ExtendedRead
        '
        Me.cboNbBytes2ExtendedRead.FormattingEnabled = True
        Me.cboNbBytes2ExtendedRead.Location = New System.Drawing.Point(290, 10)
        Me.cboNbBytes2ExtendedRead.Name = "cboNbBytes2ExtendedRead"
        Me.cboNbBytes2ExtendedRead.Size = New System.Drawing.Size(50, 21)
        Me.cboNbBytes2ExtendedRead.TabIndex = 4
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.butUpdateBinary)
        Me.Panel5.Controls.Add(Me.lbUpdateBinaryIndex)
        Me.Panel5.Controls.Add(Me.txtOffset2Write)
        Me.Panel5.Controls.Add(Me.lbUpdateBinaryData)
        Me.Panel5.Controls.Add(Me.txtData2Write)
        Me.Panel5.Location = New System.Drawing.Point(330, 93)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(370, 70)
        Me.Panel5.TabIndex = 13
        '
        'butUpdateBinary
        '
        Me.butUpdateBinary.Location = New System.Drawing.Point(5, 5)
        Me.butUpdateBinary.Name = "butUpdateBinary"
        Me.butUpdateBinary.Size = New System.Drawing.Size(150, 28)
        Me.butUpdateBinary.TabIndex = 0
        Me.butUpdateBinary.Text = "Update Binary"
        Me.butUpdateBinary.UseVisualStyleBackColor = True
        '
        'lbUpdateBinaryIndex
        '
        Me.lbUpdateBinaryIndex.AutoSize = True
        Me.lbUpdateBinaryIndex.Location = New System.Drawing.Point(165, 13)
        Me.lbUpdateBinaryIndex.Name = "lbUpdateBinaryIndex"
        Me.lbUpdateBinaryIndex.Size = New System.Drawing.Size(39, 13)
        Me.lbUpdateBinaryIndex.TabIndex = 1
        Me.lbUpdateBinaryIndex.Text = "Offset"
        '
        'txtOffset2Write
        '
        Me.txtOffset2Write.Location = New System.Drawing.Point(205, 10)
        Me.txtOffset2Write.MaxLength = 4
        Me.txtOffset2Write.Name = "txtOffset2Write"
        Me.txtOffset2Write.Size = New System.Drawing.Size(45, 20)
        Me.txtOffset2Write.TabIndex = 2
        Me.txtOffset2Write.Text = "0000"
        '
        'lbUpdateBinaryData
        '
        Me.lbUpdateBinaryData.AutoSize = True
        Me.lbUpdateBinaryData.Location = New System.Drawing.Point(165, 43)
        Me.lbUpdateBinaryData.Name = "lbUpdateBinaryData"
        Me.lbUpdateBinaryData.Size = New System.Drawing.Size(26, 13)
        Me.lbUpdateBinaryData.TabIndex = 3
        Me.lbUpdateBinaryData.Text = "Data"
        '
        'txtData2Write
        '
        Me.txtData2Write.Location = New System.Drawing.Point(205, 40)
        Me.txtData2Write.Name = "txtData2Write"
        Me.txtData2Write.Size = New System.Drawing.Size(155, 20)
        Me.txtData2Write.TabIndex = 4
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.butStateControl)
        Me.Panel13.Controls.Add(Me.lblStateControlData)
        Me.Panel13.Controls.Add(Me.cboStateControlData)
        Me.Panel13.Location = New System.Drawing.Point(330, 167)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(370, 40)
        Me.Panel13.TabIndex = 14
        '
        'butStateControl
        '
        Me.butStateControl.Location = New System.Drawing.Point(5, 5)
        Me.butStateControl.Name = "butStateControl"
        Me.butStateControl.Size = New System.Drawing.Size(150, 28)
        Me.butStateControl.TabIndex = 0
        Me.butStateControl.Text = "State Control"
        Me.butStateControl.UseVisualStyleBackColor = True
        '
        'lblStateControlData
        '
        Me.lblStateControlData.AutoSize = True
        Me.lblStateControlData.Location = New System.Drawing.Point(165, 13)
        Me.lblStateControlData.Name = "lblStateControlData"
        Me.lblStateControlData.Size = New System.Drawing.Size(26, 13)
        Me.lblStateControlData.TabIndex = 1
        Me.lblStateControlData.Text = "Data"
        '
        'cboStateControlData
        '
        Me.cboStateControlData.FormattingEnabled = True
        Me.cboStateControlData.Location = New System.Drawing.Point(240, 10)
        Me.cboStateControlData.Name = "cboStateControlData"
        Me.cboStateControlData.Size = New System.Drawing.Size(60, 21)
        Me.cboStateControlData.TabIndex = 2
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.butEnablePermanentState)
        Me.Panel11.Controls.Add(Me.lblEnablePermanentStateAttribute)
        Me.Panel11.Controls.Add(Me.cboEnablePermanentStateAttribute)
        Me.Panel11.Location = New System.Drawing.Point(330, 211)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(370, 40)
        Me.Panel11.TabIndex = 15
        '
        'butEnablePermanentState
        '
        Me.butEnablePermanentState.Location = New System.Drawing.Point(5, 5)
        Me.butEnablePermanentState.Name = "butEnablePermanentState"
        Me.butEnablePermanentState.Size = New System.Drawing.Size(150, 28)
        Me.butEnablePermanentState.TabIndex = 0
        Me.butEnablePermanentState.Text = "Enable Permanent State"
        Me.butEnablePermanentState.UseVisualStyleBackColor = True
        '
        'lblEnablePermanentStateAttribute
        '
        Me.lblEnablePermanentStateAttribute.AutoSize = True
        Me.lblEnablePermanentStateAttribute.Location = New System.Drawing.Point(165, 13)
        Me.lblEnablePermanentStateAttribute.Name = "lblEnablePermanentStateAttribute"
        Me.lblEnablePermanentStateAttribute.Size = New System.Drawing.Size(57, 13)
        Me.lblEnablePermanentStateAttribute.TabIndex = 1
        Me.lblEnablePermanentStateAttribute.Text = "Attribute"
        '
        'cboEnablePermanentStateAttribute
        '
        Me.cboEnablePermanentStateAttribute.FormattingEnabled = True
        Me.cboEnablePermanentStateAttribute.Location = New System.Drawing.Point(240, 10)
        Me.cboEnablePermanentStateAttribute.Name = "cboEnablePermanentStateAttribute"
        Me.cboEnablePermanentStateAttribute.Size = New System.Drawing.Size(60, 21)
        Me.cboEnablePermanentStateAttribute.TabIndex = 2
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.butDisablePermanentState)
        Me.Panel12.Controls.Add(Me.lblDisablePermanentStateAttribute)
        Me.Panel12.Controls.Add(Me.cboDisablePermanentStateAttribute)
        Me.Panel12.Location = New System.Drawing.Point(330, 255)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(370, 40)
        Me.Panel12.TabIndex = 16
        '
        'butDisablePermanentState
        '
        Me.butDisablePermanentState.Location = New System.Drawing.Point(5, 5)
        Me.butDisablePermanentState.Name = "butDisablePermanentState"
        Me.butDisablePermanentState.Size = New System.Drawing.Size(150, 28)
        Me.butDisablePermanentState.TabIndex = 0
        Me.butDisablePermanentState.Text = "Disable Permanent State"
        Me.butDisablePermanentState.UseVisualStyleBackColor = True
        '
        'lblDisablePermanentStateAttribute
        '
        Me.lblDisablePermanentStateAttribute.AutoSize = True
        Me.lblDisablePermanentStateAttribute.Location = New System.Drawing.Point(165, 13)
        Me.lblDisablePermanentStateAttribute.Name = "lblDisablePermanentStateAttribute"
        Me.lblDisablePermanentStateAttribute.Size = New System.Drawing.Size(57, 13)
        Me.lblDisablePermanentStateAttribute.TabIndex = 1
        Me.lblDisablePermanentStateAttribute.Text = "Attribute"
        '
        'cboDisablePermanentStateAttribute
        '
        Me.cboDisablePermanentStateAttribute.FormattingEnabled = True
        Me.cboDisablePermanentStateAttribute.Location = New System.Drawing.Point(240, 10)
        Me.cboDisablePermanentStateAttribute.Name = "cboDisablePermanentStateAttribute"
        Me.cboDisablePermanentStateAttribute.Size = New System.Drawing.Size(60, 21)
        Me.cboDisablePermanentStateAttribute.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.butVerify)
        Me.Panel6.Controls.Add(Me.lblVerifyPasswordIdentification)
        Me.Panel6.Controls.Add(Me.cboVerifyPasswordIdentification)
        Me.Panel6.Controls.Add(Me.lblVerifyLc)
        Me.Panel6.Controls.Add(Me.cboVerifyLc)
        Me.Panel6.Controls.Add(Me.lblVerifyData)
        Me.Panel6.Controls.Add(Me.txtVerifyData)
        Me.Panel6.Location = New System.Drawing.Point(710, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(370, 95)
        Me.Panel6.TabIndex = 17
        '
        'butVerify
        '
        Me.butVerify.Location = New System.Drawing.Point(5, 5)
        Me.butVerify.Name = "butVerify"
        Me.butVerify.Size = New System.Drawing.Size(150, 28)
        Me.butVerify.TabIndex = 0
        Me.butVerify.Text = "Verify"
        Me.butVerify.UseVisualStyleBackColor = True
        '
        'lblVerifyPasswordIdentification
        '
        Me.lblVerifyPasswordIdentification.AutoSize = True
        Me.lblVerifyPasswordIdentification.Location = New System.Drawing.Point(165, 13)
        Me.lblVerifyPasswordIdentification.Name = "lblVerifyPasswordIdentification"
        Me.lblVerifyPasswordIdentification.Size = New System.Drawing.Size(69, 13)
        Me.lblVerifyPasswordIdentification.TabIndex = 1
        Me.lblVerifyPasswordIdentification.Text = "Password ID"
        '
        'cboVerifyPasswordIdentification
        '
        Me.cboVerifyPasswordIdentification.FormattingEnabled = True
        Me.cboVerifyPasswordIdentification.Location = New System.Drawing.Point(240, 10)
        Me.cboVerifyPasswordIdentification.Name = "cboVerifyPasswordIdentification"
        Me.cboVerifyPasswordIdentification.Size = New System.Drawing.Size(60, 21)
        Me.cboVerifyPasswordIdentification.TabIndex = 2
        '
        'lblVerifyLc
        '
        Me.lblVerifyLc.AutoSize = True
        Me.lblVerifyLc.Location = New System.Drawing.Point(165, 41)
        Me.lblVerifyLc.Name = "lblVerifyLc"
        Me.lblVerifyLc.Size = New System.Drawing.Size(14, 13)
        Me.lblVerifyLc.TabIndex = 3
        Me.lblVerifyLc.Text = "Lc"
        '
        'cboVerifyLc
        '
        Me.cboVerifyLc.FormattingEnabled = True
        Me.cboVerifyLc.Location = New System.Drawing.Point(240, 38)
        Me.cboVerifyLc.Name = "cboVerifyLc"
        Me.cboVerifyLc.Size = New System.Drawing.Size(60, 21)
        Me.cboVerifyLc.TabIndex = 4
        '
        'lblVerifyData
        '
        Me.lblVerifyData.AutoSize = True
        Me.lblVerifyData.Location = New System.Drawing.Point(5, 69)
        Me.lblVerifyData.Name = "lblVerifyData"
        Me.lblVerifyData.Size = New System.Drawing.Size(51, 13)
        Me.lblVerifyData.TabIndex = 5
        Me.lblVerifyData.Text = "Password"
        '
        'txtVerifyData
        '
        Me.txtVerifyData.Location = New System.Drawing.Point(70, 66)
        Me.txtVerifyData.MaxLength = 32
        Me.txtVerifyData.Name = "txtVerifyData"
        Me.txtVerifyData.Size = New System.Drawing.Size(250, 20)
        Me.txtVerifyData.TabIndex = 6
        Me.txtVerifyData.Text = "00000000000000000000000000000000"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.butChangeReferenceData)
        Me.Panel7.Controls.Add(Me.lbChangeRefDataPasswordIdentification)
        Me.Panel7.Controls.Add(Me.cboChangeRefDataPasswordIdentification)
        Me.Panel7.Controls.Add(Me.lbChangeRefDataData)
        Me.Panel7.Controls.Add(Me.txtChangeRefDataData)
        Me.Panel7.Location = New System.Drawing.Point(710, 104)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(370, 68)
        Me.Panel7.TabIndex = 18
        '
        'butChangeReferenceData
        '
        Me.butChangeReferenceData.Location = New System.Drawing.Point(5, 5)
        Me.butChangeReferenceData.Name = "butChangeReferenceData"
        Me.butChangeReferenceData.Size = New System.Drawing.Size(150, 28)
        Me.butChangeReferenceData.TabIndex = 0
        Me.butChangeReferenceData.Text = "Change Reference Data"
        Me.butChangeReferenceData.UseVisualStyleBackColor = True
        '
        'lbChangeRefDataPasswordIdentification
        '
        Me.lbChangeRefDataPasswordIdentification.AutoSize = True
        Me.lbChangeRefDataPasswordIdentification.Location = New System.Drawing.Point(165, 13)
        Me.lbChangeRefDataPasswordIdentification.Name = "lbChangeRefDataPasswordIdentification"
        Me.lbChangeRefDataPasswordIdentification.Size = New System.Drawing.Size(69, 13)
        Me.lbChangeRefDataPasswordIdentification.TabIndex = 1
        Me.lbChangeRefDataPasswordIdentification.Text = "Password ID"
        '
        'cboChangeRefDataPasswordIdentification
        '
        Me.cboChangeRefDataPasswordIdentification.FormattingEnabled = True
        Me.cboChangeRefDataPasswordIdentification.Location = New System.Drawing.Point(240, 10)
        Me.cboChangeRefDataPasswordIdentification.Name = "cboChangeRefDataPasswordIdentification"
        Me.cboChangeRefDataPasswordIdentification.Size = New System.Drawing.Size(60, 21)
        Me.cboChangeRefDataPasswordIdentification.TabIndex = 2
        '
        'lbChangeRefDataData
        '
        Me.lbChangeRefDataData.AutoSize = True
        Me.lbChangeRefDataData.Location = New System.Drawing.Point(5, 43)
        Me.lbChangeRefDataData.Name = "lbChangeRefDataData"
        Me.lbChangeRefDataData.Size = New System.Drawing.Size(75, 13)
        Me.lbChangeRefDataData.TabIndex = 3
        Me.lbChangeRefDataData.Text = "New password"
        '
        'txtChangeRefDataData
        '
        Me.txtChangeRefDataData.Location = New System.Drawing.Point(85, 40)
        Me.txtChangeRefDataData.MaxLength = 32
        Me.txtChangeRefDataData.Name = "txtChangeRefDataData"
        Me.txtChangeRefDataData.Size = New System.Drawing.Size(250, 20)
        Me.txtChangeRefDataData.TabIndex = 4
        Me.txtChangeRefDataData.Text = "00000000000000000000000000000000"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.butEnableVerificationRequirement)
        Me.Panel9.Controls.Add(Me.lblEnableVerificationRequirementAttribute)
        Me.Panel9.Controls.Add(Me.cboEnableVerificationRequirementAttribute)
        Me.Panel9.Location = New System.Drawing.Point(710, 176)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(370, 40)
        Me.Panel9.TabIndex = 19
        '
        'butEnableVerificationRequirement
        '
        Me.butEnableVerificationRequirement.Location = New System.Drawing.Point(5, 5)
        Me.butEnableVerificationRequirement.Name = "butEnableVerificationRequirement"
        Me.butEnableVerificationRequirement.Size = New System.Drawing.Size(150, 28)
        Me.butEnableVerificationRequirement.TabIndex = 0
        Me.butEnableVerificationRequirement.Text = "Enable Verification Req."
        Me.butEnableVerificationRequirement.UseVisualStyleBackColor = True
        '
        'lblEnableVerificationRequirementAttribute
        '
        Me.lblEnableVerificationRequirementAttribute.AutoSize = True
        Me.lblEnableVerificationRequirementAttribute.Location = New System.Drawing.Point(165, 13)
        Me.lblEnableVerificationRequirementAttribute.Name = "lblEnableVerificationRequirementAttribute"
        Me.lblEnableVerificationRequirementAttribute.Size = New System.Drawing.Size(57, 13)
        Me.lblEnableVerificationRequirementAttribute.TabIndex = 1
        Me.lblEnableVerificationRequirementAttribute.Text = "Attribute"
        '
        'cboEnableVerificationRequirementAttribute
        '
        Me.cboEnableVerificationRequirementAttribute.FormattingEnabled = True
        Me.cboEnableVerificationRequirementAttribute.Location = New System.Drawing.Point(240, 10)
        Me.cboEnableVerificationRequirementAttribute.Name = "cboEnableVerificationRequirementAttribute"
        Me.cboEnableVerificationRequirementAttribute.Size = New System.Drawing.Size(60, 21)
        Me.cboEnableVerificationRequirementAttribute.TabIndex = 2
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.butDisableVerificationRequirement)
        Me.Panel10.Controls.Add(Me.lblDisableVerificationRequirementAttribute)
        Me.Panel10.Controls.Add(Me.cboDisableVerificationRequirementAttribute)
        Me.Panel10.Location = New System.Drawing.Point(710, 220)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(370, 40)
        Me.Panel10.TabIndex = 20
        '
        'butDisableVerificationRequirement
        '
        Me.butDisableVerificationRequirement.Location = New System.Drawing.Point(5, 5)
        Me.butDisableVerificationRequirement.Name = "butDisableVerificationRequirement"
        Me.butDisableVerificationRequirement.Size = New System.Drawing.Size(150, 28)
        Me.butDisableVerificationRequirement.TabIndex = 0
        Me.butDisableVerificationRequirement.Text = "Disable Verification Req."
        Me.butDisableVerificationRequirement.UseVisualStyleBackColor = True
        '
        'lblDisableVerificationRequirementAttribute
        '
        Me.lblDisableVerificationRequirementAttribute.AutoSize = True
        Me.lblDisableVerificationRequirementAttribute.Location = New System.Drawing.Point(165, 13)
        Me.lblDisableVerificationRequirementAttribute.Name = "lblDisableVerificationRequirementAttribute"
        Me.lblDisableVerificationRequirementAttribute.Size = New System.Drawing.Size(57, 13)
        Me.lblDisableVerificationRequirementAttribute.TabIndex = 1
        Me.lblDisableVerificationRequirementAttribute.Text = "Attribute"
        '
        'cboDisableVerificationRequirementAttribute
        '
        Me.cboDisableVerificationRequirementAttribute.FormattingEnabled = True
        Me.cboDisableVerificationRequirementAttribute.Location = New System.Drawing.Point(240, 10)
        Me.cboDisableVerificationRequirementAttribute.Name = "cboDisableVerificationRequirementAttribute"
        Me.cboDisableVerificationRequirementAttribute.Size = New System.Drawing.Size(60, 21)
        Me.cboDisableVerificationRequirementAttribute.TabIndex = 2
        '
        'panTools
        '
        Me.panTools.Controls.Add(Me.labelPortList)
        Me.panTools.Controls.Add(Me.panGetKillSessionChoise)
        Me.panTools.Controls.Add(Me.panI2CPasswordUsed)
        Me.panTools.Controls.Add(Me.panNDEFfileNameUsed)
        Me.panTools.Location = New System.Drawing.Point(12, 372)
        Me.panTools.Name = "panTools"
        Me.panTools.Size = New System.Drawing.Size(1130, 94)
        Me.panTools.TabIndex = 1
        '
        'labelPortList
        '
        Me.labelPortList.AutoSize = True
        Me.labelPortList.Location = New System.Drawing.Point(3, 2)
        Me.labelPortList.Name = "labelPortList"
        Me.labelPortList.Size = New System.Drawing.Size(191, 13)
        Me.labelPortList.TabIndex = 0
        Me.labelPortList.Text = "Options used by the file tabs :"
        '
        'panGetKillSessionChoise
        '
        Me.panGetKillSessionChoise.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panGetKillSessionChoise.Controls.Add(Me.lblSelectGetKillSession)
        Me.panGetKillSessionChoise.Controls.Add(Me.rdbGetSession)
        Me.panGetKillSessionChoise.Controls.Add(Me.rdbKillSession)
        Me.panGetKillSessionChoise.Location = New System.Drawing.Point(3, 18)
        Me.panGetKillSessionChoise.Name = "panGetKillSessionChoise"
        Me.panGetKillSessionChoise.Size = New System.Drawing.Size(300, 72)
        Me.panGetKillSessionChoise.TabIndex = 1
        '
        'lblSelectGetKillSession
        '
        Me.lblSelectGetKillSession.AutoSize = True
        Me.lblSelectGetKillSession.Location = New System.Drawing.Point(5, 5)
        Me.lblSelectGetKillSession.Name = "lblSelectGetKillSession"
        Me.lblSelectGetKillSession.Size = New System.Drawing.Size(264, 13)
        Me.lblSelectGetKillSession.TabIndex = 0
        Me.lblSelectGetKillSession.Text = "Session command sent before each sequence :"
        '
        'rdbGetSession
        '
        Me.rdbGetSession.AutoSize = True
        Me.rdbGetSession.Checked = True
        Me.rdbGetSession.Location = New System.Drawing.Point(10, 25)
        Me.rdbGetSession.Name = "rdbGetSession"
        Me.rdbGetSession.Size = New System.Drawing.Size(87, 17)
        Me.rdbGetSession.TabIndex = 1
        Me.rdbGetSession.TabStop = True
        Me.rdbGetSession.Text = "Get Session"
        Me.rdbGetSession.UseVisualStyleBackColor = True
        '
        'rdbKillSession
        '
        Me.rdbKillSession.AutoSize = True
        Me.rdbKillSession.Location = New System.Drawing.Point(10, 47)
        Me.rdbKillSession.Name = "rdbKillSession"
        Me.rdbKillSession.Size = New System.Drawing.Size(112, 17)
        Me.rdbKillSession.TabIndex = 2
        Me.rdbKillSession.TabStop = True
        Me.rdbKillSession.Text = "Kill RF Session"
        Me.rdbKillSession.UseVisualStyleBackColor = True
        '
        'panI2CPasswordUsed
        '
        Me.panI2CPasswordUsed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panI2CPasswordUsed.Controls.Add(Me.chkPresentI2CPassword)
        Me.panI2CPasswordUsed.Controls.Add(Me.Label2)
        Me.panI2CPasswordUsed.Controls.Add(Me.txtI2CPasswordValue)
        Me.panI2CPasswordUsed.Controls.Add(Me.Label11)
        Me.panI2CPasswordUsed.Location = New System.Drawing.Point(310, 18)
        Me.panI2CPasswordUsed.Name = "panI2CPasswordUsed"
        Me.panI2CPasswordUsed.Size = New System.Drawing.Size(430, 72)
        Me.panI2CPasswordUsed.TabIndex = 2
        '
        'chkPresentI2CPassword
        '
        Me.chkPresentI2CPassword.AutoSize = True
        Me.chkPresentI2CPassword.Location = New System.Drawing.Point(5, 5)
        Me.chkPresentI2CPassword.Name = "chkPresentI2CPassword"
        Me.chkPresentI2CPassword.Size = New System.Drawing.Size(404, 17)
        Me.chkPresentI2CPassword.TabIndex = 0
        Me.chkPresentI2CPassword.Text = "Present the I2C password (Verify) before the protected commands"
        Me.chkPresentI2CPassword.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "I2C password :"
        '
        'txtI2CPasswordValue
        '
        Me.txtI2CPasswordValue.Location = New System.Drawing.Point(90, 35)
        Me.txtI2CPasswordValue.MaxLength = 32
        Me.txtI2CPasswordValue.Name = "txtI2CPasswordValue"
        Me.txtI2CPasswordValue.Size = New System.Drawing.Size(250, 20)
        Me.txtI2CPasswordValue.TabIndex = 2
        Me.txtI2CPasswordValue.Text = "00000000000000000000000000000000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(345, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "(16 bytes hex)"
        '
        'panNDEFfileNameUsed
        '
        Me.panNDEFfileNameUsed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFfileNameUsed.Controls.Add(Me.Label12)
        Me.panNDEFfileNameUsed.Controls.Add(Me.txtNDEFfileName)
        Me.panNDEFfileNameUsed.Location = New System.Drawing.Point(747, 18)
        Me.panNDEFfileNameUsed.Name = "panNDEFfileNameUsed"
        Me.panNDEFfileNameUsed.Size = New System.Drawing.Size(250, 72)
        Me.panNDEFfileNameUsed.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "NDEF file ID (hex) :"
        '
        'txtNDEFfileName
        '
        Me.txtNDEFfileName.Location = New System.Drawing.Point(10, 25)
        Me.txtNDEFfileName.MaxLength = 4
        Me.txtNDEFfileName.Name = "txtNDEFfileName"
        Me.txtNDEFfileName.Size = New System.Drawing.Size(45, 20)
        Me.txtNDEFfileName.TabIndex = 1
        Me.txtNDEFfileName.Text = "0001"
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.FileName = "OpenFileDialog1"
        '
        'frm_X_NUCLEO_NFC01A1_UI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1154, 478)
        Me.Controls.Add(Me.tabFILES)
        Me.Controls.Add(Me.panTools)
        Me.Name = "frm_X_NUCLEO_NFC01A1_UI"
        Me.Text = "X-NUCLEO-NFC01A1 USER INTERFACE"
        Me.tabFILES.ResumeLayout(False)
        Me.tabCCFile.ResumeLayout(False)
        CType(Me.gridCCfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSYSTEMfile.ResumeLayout(False)
        Me.tabSYSTEMfile.PerformLayout()
        CType(Me.gridSYSTEMfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReadNDEFfile.ResumeLayout(False)
        Me.tabReadNDEFfile.PerformLayout()
        Me.tabWriteNDEFfile.ResumeLayout(False)
        Me.panNDEFformatOptions.ResumeLayout(False)
        Me.panNDEFformatOptions.PerformLayout()
        Me.panNDEFpreparation.ResumeLayout(False)
        Me.panNDEFTextUriSmartPoster.ResumeLayout(False)
        Me.panNDEFTextUriSmartPoster.PerformLayout()
        Me.panNDEFvcard.ResumeLayout(False)
        Me.panNDEFvcard.PerformLayout()
        Me.panNDEFMIME.ResumeLayout(False)
        Me.panNDEFMIME.PerformLayout()
        Me.panNDEFBTPairing.ResumeLayout(False)
        Me.panNDEFBTPairing.PerformLayout()
        Me.panNDEFMIMEvarious.ResumeLayout(False)
        Me.panNDEFMIMEvarious.PerformLayout()
        Me.panNDEFproprietary.ResumeLayout(False)
        Me.panNDEFproprietary.PerformLayout()
        Me.tabPasswordLock.ResumeLayout(False)
        Me.tabPasswordLock.PerformLayout()
        Me.panChangeI2CPassword.ResumeLayout(False)
        Me.panChangeI2CPassword.PerformLayout()
        Me.tabGPO.ResumeLayout(False)
        Me.tabGPO.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tabDatasheetCommands.ResumeLayout(False)
        Me.tabDatasheetCommands.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.panTools.ResumeLayout(False)
        Me.panTools.PerformLayout()
        Me.panGetKillSessionChoise.ResumeLayout(False)
        Me.panGetKillSessionChoise.PerformLayout()
        Me.panI2CPasswordUsed.ResumeLayout(False)
        Me.panI2CPasswordUsed.PerformLayout()
        Me.panNDEFfileNameUsed.ResumeLayout(False)
        Me.panNDEFfileNameUsed.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
