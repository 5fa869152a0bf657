Partial Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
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
        Me.panNDEFvcard.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFvcard.Name = "panNDEFvcard"
        Me.panNDEFvcard.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFvcard.TabIndex = 6
        '
        'rdbVcardConfigByField
        '
        Me.rdbVcardConfigByField.AutoSize = True
        Me.rdbVcardConfigByField.Checked = True
        Me.rdbVcardConfigByField.Location = New System.Drawing.Point(10, 10)
        Me.rdbVcardConfigByField.Name = "rdbVcardConfigByField"
        Me.rdbVcardConfigByField.Size = New System.Drawing.Size(130, 17)
        Me.rdbVcardConfigByField.TabIndex = 0
        Me.rdbVcardConfigByField.TabStop = True
        Me.rdbVcardConfigByField.Text = "Configure by field"
        Me.rdbVcardConfigByField.UseVisualStyleBackColor = True
        '
        'rdbVcardConfigByFile
        '
        Me.rdbVcardConfigByFile.AutoSize = True
        Me.rdbVcardConfigByFile.Location = New System.Drawing.Point(160, 10)
        Me.rdbVcardConfigByFile.Name = "rdbVcardConfigByFile"
        Me.rdbVcardConfigByFile.Size = New System.Drawing.Size(124, 17)
        Me.rdbVcardConfigByFile.TabIndex = 1
        Me.rdbVcardConfigByFile.TabStop = True
        Me.rdbVcardConfigByFile.Text = "Configure by file"
        Me.rdbVcardConfigByFile.UseVisualStyleBackColor = True
        '
        'butImportVcard
        '
        Me.butImportVcard.Location = New System.Drawing.Point(300, 5)
        Me.butImportVcard.Name = "butImportVcard"
        Me.butImportVcard.Size = New System.Drawing.Size(130, 25)
        Me.butImportVcard.TabIndex = 2
        Me.butImportVcard.Text = "Import vCard file"
        Me.butImportVcard.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(10, 41)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 13)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "Title"
        '
        'cboVcardTitle
        '
        Me.cboVcardTitle.FormattingEnabled = True
        Me.cboVcardTitle.Location = New System.Drawing.Point(100, 38)
        Me.cboVcardTitle.Name = "cboVcardTitle"
        Me.cboVcardTitle.Size = New System.Drawing.Size(80, 21)
        Me.cboVcardTitle.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(10, 69)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(26, 13)
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Name"
        '
        'txtVcardName
        '
        Me.txtVcardName.Location = New System.Drawing.Point(100, 66)
        Me.txtVcardName.Name = "txtVcardName"
        Me.txtVcardName.Size = New System.Drawing.Size(190, 20)
        Me.txtVcardName.TabIndex = 6
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(10, 97)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(63, 13)
        Me.lblFirstName.TabIndex = 7
        Me.lblFirstName.Text = "First name"
        '
        'txtVcardFirstName
        '
        Me.txtVcardFirstName.Location = New System.Drawing.Point(100, 94)
        Me.txtVcardFirstName.Name = "txtVcardFirstName"
        Me.txtVcardFirstName.Size = New System.Drawing.Size(190, 20)
        Me.txtVcardFirstName.TabIndex = 8
        '
        'lblemail2
        '
        Me.lblemail2.AutoSize = True
        Me.lblemail2.Location = New System.Drawing.Point(10, 125)
        Me.lblemail2.Name = "lblemail2"
        Me.lblemail2.Size = New System.Drawing.Size(39, 13)
        Me.lblemail2.TabIndex = 9
        Me.lblemail2.Text = "E-mail"
        '
        'txtVcardEmail
        '
        Me.txtVcardEmail.Location = New System.Drawing.Point(100, 122)
        Me.txtVcardEmail.Name = "txtVcardEmail"
        Me.txtVcardEmail.Size = New System.Drawing.Size(190, 20)
        Me.txtVcardEmail.TabIndex = 10
        '
        'lblOrganisation
        '
        Me.lblOrganisation.AutoSize = True
        Me.lblOrganisation.Location = New System.Drawing.Point(10, 153)
        Me.lblOrganisation.Name = "lblOrganisation"
        Me.lblOrganisation.Size = New System.Drawing.Size(75, 13)
        Me.lblOrganisation.TabIndex = 11
        Me.lblOrganisation.Text = "Organisation"
        '
        'txtVcardOrganisation
        '
        Me.txtVcardOrganisation.Location = New System.Drawing.Point(100, 150)
        Me.txtVcardOrganisation.Name = "txtVcardOrganisation"
        Me.txtVcardOrganisation.Size = New System.Drawing.Size(190, 20)
        Me.txtVcardOrganisation.TabIndex = 12
        '
        'lblGroupeDivision
        '
        Me.lblGroupeDivision.AutoSize = True
        Me.lblGroupeDivision.Location = New System.Drawing.Point(10, 181)
        Me.lblGroupeDivision.Name = "lblGroupeDivision"
        Me.lblGroupeDivision.Size = New System.Drawing.Size(100, 13)
        Me.lblGroupeDivision.TabIndex = 13
        Me.lblGroupeDivision.Text = "Group / Division"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(100, 178)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(190, 20)
        Me.TextBox5.TabIndex = 14
        '
        'lblJobTitle
        '
        Me.lblJobTitle.AutoSize = True
        Me.lblJobTitle.Location = New System.Drawing.Point(10, 209)
        Me.lblJobTitle.Name = "lblJobTitle"
        Me.lblJobTitle.Size = New System.Drawing.Size(57, 13)
        Me.lblJobTitle.TabIndex = 15
        Me.lblJobTitle.Text = "Job title"
        '
        'txtVcardJobTitle
        '
        Me.txtVcardJobTitle.Location = New System.Drawing.Point(100, 206)
        Me.txtVcardJobTitle.Name = "txtVcardJobTitle"
        Me.txtVcardJobTitle.Size = New System.Drawing.Size(190, 20)
        Me.txtVcardJobTitle.TabIndex = 16
        '
        'lblUri
        '
        Me.lblUri.AutoSize = True
        Me.lblUri.Location = New System.Drawing.Point(10, 237)
        Me.lblUri.Name = "lblUri"
        Me.lblUri.Size = New System.Drawing.Size(20, 13)
        Me.lblUri.TabIndex = 17
        Me.lblUri.Text = "Url"
        '
        'txtVcardUrl
        '
        Me.txtVcardUrl.Location = New System.Drawing.Point(100, 234)
        Me.txtVcardUrl.Name = "txtVcardUrl"
        Me.txtVcardUrl.Size = New System.Drawing.Size(190, 20)
        Me.txtVcardUrl.TabIndex = 18
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(310, 41)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(39, 13)
        Me.lblStreet.TabIndex = 19
        Me.lblStreet.Text = "Street"
        '
        'txtVcardAddressStreet
        '
        Me.txtVcardAddressStreet.Location = New System.Drawing.Point(410, 38)
        Me.txtVcardAddressStreet.Name = "txtVcardAddressStreet"
        Me.txtVcardAddressStreet.Size = New System.Drawing.Size(180, 20)
        Me.txtVcardAddressStreet.TabIndex = 20
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(310, 69)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(26, 13)
        Me.lblCity.TabIndex = 21
        Me.lblCity.Text = "City"
        '
        'txtVcardAddressCity
        '
        Me.txtVcardAddressCity.Location = New System.Drawing.Point(410, 66)
        Me.txtVcardAddressCity.Name = "txtVcardAddressCity"
        Me.txtVcardAddressCity.Size = New System.Drawing.Size(180, 20)
        Me.txtVcardAddressCity.TabIndex = 22
        '
        'lblStateProvince
        '
        Me.lblStateProvince.AutoSize = True
        Me.lblStateProvince.Location = New System.Drawing.Point(310, 97)
        Me.lblStateProvince.Name = "lblStateProvince"
        Me.lblStateProvince.Size = New System.Drawing.Size(100, 13)
        Me.lblStateProvince.TabIndex = 23
        Me.lblStateProvince.Text = "State / Province"
        '
        'txtVcardAddressState
        '
        Me.txtVcardAddressState.Location = New System.Drawing.Point(410, 94)
        Me.txtVcardAddressState.Name = "txtVcardAddressState"
        Me.txtVcardAddressState.Size = New System.Drawing.Size(180, 20)
        Me.txtVcardAddressState.TabIndex = 24
        '
        'lblZipPostalCode
        '
        Me.lblZipPostalCode.AutoSize = True
        Me.lblZipPostalCode.Location = New System.Drawing.Point(310, 125)
        Me.lblZipPostalCode.Name = "lblZipPostalCode"
        Me.lblZipPostalCode.Size = New System.Drawing.Size(106, 13)
        Me.lblZipPostalCode.TabIndex = 25
        Me.lblZipPostalCode.Text = "ZIP / Postal code"
        '
        'txtVcardAddressZIP
        '
        Me.txtVcardAddressZIP.Location = New System.Drawing.Point(410, 122)
        Me.txtVcardAddressZIP.Name = "txtVcardAddressZIP"
        Me.txtVcardAddressZIP.Size = New System.Drawing.Size(180, 20)
        Me.txtVcardAddressZIP.TabIndex = 26
        '
        'lblCountryRegion
        '
        Me.lblCountryRegion.AutoSize = True
        Me.lblCountryRegion.Location = New System.Drawing.Point(310, 153)
        Me.lblCountryRegion.Name = "lblCountryRegion"
        Me.lblCountryRegion.Size = New System.Drawing.Size(100, 13)
        Me.lblCountryRegion.TabIndex = 27
        Me.lblCountryRegion.Text = "Country / Region"
        '
        'txtVcardAddressCountry
        '
        Me.txtVcardAddressCountry.Location = New System.Drawing.Point(410, 150)
        Me.txtVcardAddressCountry.Name = "txtVcardAddressCountry"
        Me.txtVcardAddressCountry.Size = New System.Drawing.Size(180, 20)
        Me.txtVcardAddressCountry.TabIndex = 28
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.AutoSize = True
        Me.lblPhoneNumber.Location = New System.Drawing.Point(310, 181)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(75, 13)
        Me.lblPhoneNumber.TabIndex = 29
        Me.lblPhoneNumber.Text = "Phone number"
        '
        'txtVcardPhoneNumber
        '
        Me.txtVcardPhoneNumber.Location = New System.Drawing.Point(410, 178)
        Me.txtVcardPhoneNumber.Name = "txtVcardPhoneNumber"
        Me.txtVcardPhoneNumber.Size = New System.Drawing.Size(180, 20)
        Me.txtVcardPhoneNumber.TabIndex = 30
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.AutoSize = True
        Me.lblFaxNumber.Location = New System.Drawing.Point(310, 209)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(63, 13)
        Me.lblFaxNumber.TabIndex = 31
        Me.lblFaxNumber.Text = "Fax number"
        '
        'txtVcardFaxNumber
        '
        Me.txtVcardFaxNumber.Location = New System.Drawing.Point(410, 206)
        Me.txtVcardFaxNumber.Name = "txtVcardFaxNumber"
        Me.txtVcardFaxNumber.Size = New System.Drawing.Size(180, 20)
        Me.txtVcardFaxNumber.TabIndex = 32
        '
        'panNDEFBTPairing
        '
        Me.panNDEFBTPairing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFBTPairing.Controls.Add(Me.lblConfigureYourBluetothDevice)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTtype)
        Me.panNDEFBTPairing.Controls.Add(Me.Label5)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_0)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress0)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_1)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_2)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress2)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_3)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress3)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_4)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress4)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_5)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOptLocalName)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTLocalName)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOptClassOfDevice)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_0)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_2)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOpt16bitServiceClass)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTUUID_0)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTUUID_1)
        Me.panNDEFBTPairing.Controls.Add(Me.cboUUDIexamples)
        Me.panNDEFBTPairing.Controls.Add(Me.butSetDefaultValues)
        Me.panNDEFBTPairing.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFBTPairing.Name = "panNDEFBTPairing"
        Me.panNDEFBTPairing.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFBTPairing.TabIndex = 8
        '
        'lblConfigureYourBluetothDevice
        '
        Me.lblConfigureYourBluetothDevice.AutoSize = True
        Me.lblConfigureYourBluetothDevice.Location = New System.Drawing.Point(10, 10)
        Me.lblConfigureYourBluetothDevice.Name = "lblConfigureYourBluetothDevice"
        Me.lblConfigureYourBluetothDevice.Size = New System.Drawing.Size(191, 13)
        Me.lblConfigureYourBluetothDevice.TabIndex = 0
        Me.lblConfigureYourBluetothDevice.Text = "CONFIGURE YOUR BLUETOOTH DEVICE"
        '
        'lblBTtype
        '
        Me.lblBTtype.AutoSize = True
        Me.lblBTtype.Location = New System.Drawing.Point(10, 32)
        Me.lblBTtype.Name = "lblBTtype"
        Me.lblBTtype.Size = New System.Drawing.Size(283, 13)
        Me.lblBTtype.TabIndex = 1
        Me.lblBTtype.Text = "Record type : application/vnd.bluetooth.ep.oob"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Device address :"
        '
        'txtBTdeviceAddress_0
        '
        Me.txtBTdeviceAddress_0.Location = New System.Drawing.Point(160, 62)
        Me.txtBTdeviceAddress_0.MaxLength = 2
        Me.txtBTdeviceAddress_0.Name = "txtBTdeviceAddress_0"
        Me.txtBTdeviceAddress_0.Size = New System.Drawing.Size(25, 20)
        Me.txtBTdeviceAddress_0.TabIndex = 3
        '
        'lblBTdeviceAddress0
        '
        Me.lblBTdeviceAddress0.AutoSize = True
        Me.lblBTdeviceAddress0.Location = New System.Drawing.Point(188, 65)
        Me.lblBTdeviceAddress0.Name = "lblBTdeviceAddress0"
        Me.lblBTdeviceAddress0.Size = New System.Drawing.Size(8, 13)
        Me.lblBTdeviceAddress0.TabIndex = 4
        Me.lblBTdeviceAddress0.Text = ":"
        '
        'txtBTdeviceAddress_1
        '
        Me.txtBTdeviceAddress_1.Location = New System.Drawing.Point(200, 62)
        Me.txtBTdeviceAddress_1.MaxLength = 2
        Me.txtBTdeviceAddress_1.Name = "txtBTdeviceAddress_1"
        Me.txtBTdeviceAddress_1.Size = New System.Drawing.Size(25, 20)
        Me.txtBTdeviceAddress_1.TabIndex = 5
        '
        'lblBTdeviceAddress1
        '
        Me.lblBTdeviceAddress1.AutoSize = True
        Me.lblBTdeviceAddress1.Location = New System.Drawing.Point(228, 65)
        Me.lblBTdeviceAddress1.Name = "lblBTdeviceAddress1"
        Me.lblBTdeviceAddress1.Size = New System.Drawing.Size(8, 13)
        Me.lblBTdeviceAddress1.TabIndex = 6
        Me.lblBTdeviceAddress1.Text = ":"
        '
        'txtBTdeviceAddress_2
        '
        Me.txtBTdeviceAddress_2.Location = New System.Drawing.Point(240, 62)
        Me.txtBTdeviceAddress_2.MaxLength = 2
        Me.txtBTdeviceAddress_2.Name = "txtBTdeviceAddress_2"
        Me.txtBTdeviceAddress_2.Size = New System.Drawing.Size(25, 20)
        Me.txtBTdeviceAddress_2.TabIndex = 7
        '
        'lblBTdeviceAddress2
        '
        Me.lblBTdeviceAddress2.AutoSize = True
        Me.lblBTdeviceAddress2.Location = New System.Drawing.Point(268, 65)
        Me.lblBTdeviceAddress2.Name = "lblBTdeviceAddress2"
        Me.lblBTdeviceAddress2.Size = New System.Drawing.Size(8, 13)
        Me.lblBTdeviceAddress2.TabIndex = 8
        Me.lblBTdeviceAddress2.Text = ":"
        '
        'txtBTdeviceAddress_3
        '
        Me.txtBTdeviceAddress_3.Location = New System.Drawing.Point(280, 62)
        Me.txtBTdeviceAddress_3.MaxLength = 2
        Me.txtBTdeviceAddress_3.Name = "txtBTdeviceAddress_3"
        Me.txtBTdeviceAddress_3.Size = New System.Drawing.Size(25, 20)
        Me.txtBTdeviceAddress_3.TabIndex = 9
        '
        'lblBTdeviceAddress3
        '
        Me.lblBTdeviceAddress3.AutoSize = True
        Me.lblBTdeviceAddress3.Location = New System.Drawing.Point(308, 65)
        Me.lblBTdeviceAddress3.Name = "lblBTdeviceAddress3"
        Me.lblBTdeviceAddress3.Size = New System.Drawing.Size(8, 13)
        Me.lblBTdeviceAddress3.TabIndex = 10
        Me.lblBTdeviceAddress3.Text = ":"
        '
        'txtBTdeviceAddress_4
        '
        Me.txtBTdeviceAddress_4.Location = New System.Drawing.Point(320, 62)
        Me.txtBTdeviceAddress_4.MaxLength = 2
        Me.txtBTdeviceAddress_4.Name = "txtBTdeviceAddress_4"
        Me.txtBTdeviceAddress_4.Size = New System.Drawing.Size(25, 20)
        Me.txtBTdeviceAddress_4.TabIndex = 11
        '
        'lblBTdeviceAddress4
        '
        Me.lblBTdeviceAddress4.AutoSize = True
        Me.lblBTdeviceAddress4.Location = New System.Drawing.Point(348, 65)
        Me.lblBTdeviceAddress4.Name = "lblBTdeviceAddress4"
        Me.lblBTdeviceAddress4.Size = New System.Drawing.Size(8, 13)
        Me.lblBTdeviceAddress4.TabIndex = 12
        Me.lblBTdeviceAddress4.Text = ":"
        '
        'txtBTdeviceAddress_5
        '
        Me.txtBTdeviceAddress_5.Location = New System.Drawing.Point(360, 62)
        Me.txtBTdeviceAddress_5.MaxLength = 2
        Me.txtBTdeviceAddress_5.Name = "txtBTdeviceAddress_5"
        Me.txtBTdeviceAddress_5.Size = New System.Drawing.Size(25, 20)
        Me.txtBTdeviceAddress_5.TabIndex = 13
        '
        'chkOptLocalName
        '
        Me.chkOptLocalName.AutoSize = True
        Me.chkOptLocalName.Location = New System.Drawing.Point(10, 100)
        Me.chkOptLocalName.Name = "chkOptLocalName"
        Me.chkOptLocalName.Size = New System.Drawing.Size(81, 17)
        Me.chkOptLocalName.TabIndex = 14
        Me.chkOptLocalName.Text = "Local name"
        Me.chkOptLocalName.UseVisualStyleBackColor = True
        '
        'txtBTLocalName
        '
        Me.txtBTLocalName.Location = New System.Drawing.Point(160, 98)
        Me.txtBTLocalName.Name = "txtBTLocalName"
        Me.txtBTLocalName.Size = New System.Drawing.Size(300, 20)
        Me.txtBTLocalName.TabIndex = 15
        '
        'chkOptClassOfDevice
        '
        Me.chkOptClassOfDevice.AutoSize = True
        Me.chkOptClassOfDevice.Location = New System.Drawing.Point(10, 130)
        Me.chkOptClassOfDevice.Name = "chkOptClassOfDevice"
        Me.chkOptClassOfDevice.Size = New System.Drawing.Size(112, 17)
        Me.chkOptClassOfDevice.TabIndex = 16
        Me.chkOptClassOfDevice.Text = "Class of device"
        Me.chkOptClassOfDevice.UseVisualStyleBackColor = True
        '
        'txtBTClassDevice_0
        '
        Me.txtBTClassDevice_0.Location = New System.Drawing.Point(160, 128)
        Me.txtBTClassDevice_0.MaxLength = 2
        Me.txtBTClassDevice_0.Name = "txtBTClassDevice_0"
        Me.txtBTClassDevice_0.Size = New System.Drawing.Size(30, 20)
        Me.txtBTClassDevice_0.TabIndex = 17
        '
        'txtBTClassDevice_1
        '
        Me.txtBTClassDevice_1.Location = New System.Drawing.Point(200, 128)
        Me.txtBTClassDevice_1.MaxLength = 2
        Me.txtBTClassDevice_1.Name = "txtBTClassDevice_1"
        Me.txtBTClassDevice_1.Size = New System.Drawing.Size(30, 20)
        Me.txtBTClassDevice_1.TabIndex = 18
        '
        'txtBTClassDevice_2
        '
        Me.txtBTClassDevice_2.Location = New System.Drawing.Point(240, 128)
        Me.txtBTClassDevice_2.MaxLength = 2
        Me.txtBTClassDevice_2.Name = "txtBTClassDevice_2"
        Me.txtBTClassDevice_2.Size = New System.Drawing.Size(30, 20)
        Me.txtBTClassDevice_2.TabIndex = 19
        '
        'chkOpt16bitServiceClass
        '
        Me.chkOpt16bitServiceClass.AutoSize = True
        Me.chkOpt16bitServiceClass.Location = New System.Drawing.Point(10, 160)
        Me.chkOpt16bitServiceClass.Name = "chkOpt16bitServiceClass"
        Me.chkOpt16bitServiceClass.Size = New System.Drawing.Size(172, 17)
        Me.chkOpt16bitServiceClass.TabIndex = 20
        Me.chkOpt16bitServiceClass.Text = "16-bit service class UUID"
        Me.chkOpt16bitServiceClass.UseVisualStyleBackColor = True
        '
        'txtBTUUID_0
        '
        Me.txtBTUUID_0.Location = New System.Drawing.Point(160, 158)
        Me.txtBTUUID_0.MaxLength = 4
        Me.txtBTUUID_0.Name = "txtBTUUID_0"
        Me.txtBTUUID_0.Size = New System.Drawing.Size(45, 20)
        Me.txtBTUUID_0.TabIndex = 21
        '
        'txtBTUUID_1
        '
        Me.txtBTUUID_1.Location = New System.Drawing.Point(215, 158)
        Me.txtBTUUID_1.MaxLength = 4
        Me.txtBTUUID_1.Name = "txtBTUUID_1"
        Me.txtBTUUID_1.Size = New System.Drawing.Size(45, 20)
        Me.txtBTUUID_1.TabIndex = 22
        '
        'cboUUDIexamples
        '
        Me.cboUUDIexamples.FormattingEnabled = True
        Me.cboUUDIexamples.Location = New System.Drawing.Point(275, 158)
        Me.cboUUDIexamples.Name = "cboUUDIexamples"
        Me.cboUUDIexamples.Size = New System.Drawing.Size(300, 21)
        Me.cboUUDIexamples.TabIndex = 23
        '
        'butSetDefaultValues
        '
        Me.butSetDefaultValues.Location = New System.Drawing.Point(10, 200)
        Me.butSetDefaultValues.Name = "butSetDefaultValues"
        Me.butSetDefaultValues.Size = New System.Drawing.Size(130, 30)
        Me.butSetDefaultValues.TabIndex = 24
        Me.butSetDefaultValues.Text = "Set default values"
        Me.butSetDefaultValues.UseVisualStyleBackColor = True
    End Sub

End Class
