Partial Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.Label48.Location = New System.Drawing.Point(15, 12)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(284, 17)
        Me.Label48.TabIndex = 48
        Me.Label48.Text = "MIME media record : select a type, type a message"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(96, 45)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(70, 15)
        Me.Label49.TabIndex = 49
        Me.Label49.Text = "MIME type :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(81, 147)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(57, 15)
        Me.Label50.TabIndex = 50
        Me.Label50.Text = "Message :"
        '
        'panNDEFTextUriSmartPoster
        '
        Me.panNDEFTextUriSmartPoster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblPleaseTypeText)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.txtNdefMessageText)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblPleaseTypeUri)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.txtNdefMessageUri)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblUriPrefix)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lstListOfUriPrefix)
        Me.panNDEFTextUriSmartPoster.Controls.Add(Me.lblTextUriSp)
        Me.panNDEFTextUriSmartPoster.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFTextUriSmartPoster.Name = "panNDEFTextUriSmartPoster"
        Me.panNDEFTextUriSmartPoster.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFTextUriSmartPoster.TabIndex = 50
        '
        'lblPleaseTypeText
        '
        Me.lblPleaseTypeText.AutoSize = True
        Me.lblPleaseTypeText.Location = New System.Drawing.Point(15, 40)
        Me.lblPleaseTypeText.Name = "lblPleaseTypeText"
        Me.lblPleaseTypeText.Size = New System.Drawing.Size(144, 15)
        Me.lblPleaseTypeText.TabIndex = 1
        Me.lblPleaseTypeText.Text = "Please type your text :"
        '
        'txtNdefMessageText
        '
        Me.txtNdefMessageText.Location = New System.Drawing.Point(15, 60)
        Me.txtNdefMessageText.Multiline = True
        Me.txtNdefMessageText.Name = "txtNdefMessageText"
        Me.txtNdefMessageText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNdefMessageText.Size = New System.Drawing.Size(575, 60)
        Me.txtNdefMessageText.TabIndex = 2
        '
        'lblPleaseTypeUri
        '
        Me.lblPleaseTypeUri.AutoSize = True
        Me.lblPleaseTypeUri.Location = New System.Drawing.Point(15, 135)
        Me.lblPleaseTypeUri.Name = "lblPleaseTypeUri"
        Me.lblPleaseTypeUri.Size = New System.Drawing.Size(138, 15)
        Me.lblPleaseTypeUri.TabIndex = 3
        Me.lblPleaseTypeUri.Text = "Please type your Uri :"
        '
        'txtNdefMessageUri
        '
        Me.txtNdefMessageUri.Location = New System.Drawing.Point(15, 155)
        Me.txtNdefMessageUri.Name = "txtNdefMessageUri"
        Me.txtNdefMessageUri.Size = New System.Drawing.Size(370, 23)
        Me.txtNdefMessageUri.TabIndex = 4
        '
        'lblUriPrefix
        '
        Me.lblUriPrefix.AutoSize = True
        Me.lblUriPrefix.Location = New System.Drawing.Point(400, 135)
        Me.lblUriPrefix.Name = "lblUriPrefix"
        Me.lblUriPrefix.Size = New System.Drawing.Size(76, 15)
        Me.lblUriPrefix.TabIndex = 5
        Me.lblUriPrefix.Text = "Uri prefix :"
        '
        'lstListOfUriPrefix
        '
        Me.lstListOfUriPrefix.FormattingEnabled = True
        Me.lstListOfUriPrefix.ItemHeight = 15
        Me.lstListOfUriPrefix.Location = New System.Drawing.Point(400, 155)
        Me.lstListOfUriPrefix.Name = "lstListOfUriPrefix"
        Me.lstListOfUriPrefix.Size = New System.Drawing.Size(190, 109)
        Me.lstListOfUriPrefix.TabIndex = 6
        '
        'lblTextUriSp
        '
        Me.lblTextUriSp.AutoSize = True
        Me.lblTextUriSp.Location = New System.Drawing.Point(15, 12)
        Me.lblTextUriSp.Name = "lblTextUriSp"
        Me.lblTextUriSp.Size = New System.Drawing.Size(194, 15)
        Me.lblTextUriSp.TabIndex = 0
        Me.lblTextUriSp.Text = "Text, Uri or SmartPoster record"
        '
        'panNDEFBTPairing
        '
        Me.panNDEFBTPairing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTtype)
        Me.panNDEFBTPairing.Controls.Add(Me.butSetDefaultValues)
        Me.panNDEFBTPairing.Controls.Add(Me.cboUUDIexamples)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTUUID_1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTUUID_0)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_2)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTClassDevice_0)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTLocalName)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOpt16bitServiceClass)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOptClassOfDevice)
        Me.panNDEFBTPairing.Controls.Add(Me.chkOptLocalName)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_5)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_4)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress4)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_3)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_2)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress2)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress3)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_1)
        Me.panNDEFBTPairing.Controls.Add(Me.txtBTdeviceAddress_0)
        Me.panNDEFBTPairing.Controls.Add(Me.Label25)
        Me.panNDEFBTPairing.Controls.Add(Me.lblConfigureYourBluetothDevice)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress0)
        Me.panNDEFBTPairing.Controls.Add(Me.lblBTdeviceAddress1)
        Me.panNDEFBTPairing.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFBTPairing.Name = "panNDEFBTPairing"
        Me.panNDEFBTPairing.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFBTPairing.TabIndex = 51
        '
        'lblBTtype
        '
        Me.lblBTtype.AutoSize = True
        Me.lblBTtype.Location = New System.Drawing.Point(15, 35)
        Me.lblBTtype.Name = "lblBTtype"
        Me.lblBTtype.Size = New System.Drawing.Size(274, 15)
        Me.lblBTtype.TabIndex = 23
        Me.lblBTtype.Text = "MIME type : application/vnd.bluetooth.ep.oob"
        '
        'butSetDefaultValues
        '
        Me.butSetDefaultValues.Location = New System.Drawing.Point(15, 225)
        Me.butSetDefaultValues.Name = "butSetDefaultValues"
        Me.butSetDefaultValues.Size = New System.Drawing.Size(150, 35)
        Me.butSetDefaultValues.TabIndex = 21
        Me.butSetDefaultValues.Text = "Set default values"
        Me.butSetDefaultValues.UseVisualStyleBackColor = True
        '
        'cboUUDIexamples
        '
        Me.cboUUDIexamples.FormattingEnabled = True
        Me.cboUUDIexamples.Location = New System.Drawing.Point(300, 173)
        Me.cboUUDIexamples.Name = "cboUUDIexamples"
        Me.cboUUDIexamples.Size = New System.Drawing.Size(290, 23)
        Me.cboUUDIexamples.TabIndex = 20
        '
        'txtBTUUID_1
        '
        Me.txtBTUUID_1.Location = New System.Drawing.Point(245, 173)
        Me.txtBTUUID_1.MaxLength = 4
        Me.txtBTUUID_1.Name = "txtBTUUID_1"
        Me.txtBTUUID_1.Size = New System.Drawing.Size(45, 23)
        Me.txtBTUUID_1.TabIndex = 19
        '
        'txtBTUUID_0
        '
        Me.txtBTUUID_0.Location = New System.Drawing.Point(195, 173)
        Me.txtBTUUID_0.MaxLength = 4
        Me.txtBTUUID_0.Name = "txtBTUUID_0"
        Me.txtBTUUID_0.Size = New System.Drawing.Size(45, 23)
        Me.txtBTUUID_0.TabIndex = 18
        '
        'txtBTClassDevice_2
        '
        Me.txtBTClassDevice_2.Location = New System.Drawing.Point(267, 103)
        Me.txtBTClassDevice_2.MaxLength = 2
        Me.txtBTClassDevice_2.Name = "txtBTClassDevice_2"
        Me.txtBTClassDevice_2.Size = New System.Drawing.Size(30, 23)
        Me.txtBTClassDevice_2.TabIndex = 14
        '
        'txtBTClassDevice_1
        '
        Me.txtBTClassDevice_1.Location = New System.Drawing.Point(231, 103)
        Me.txtBTClassDevice_1.MaxLength = 2
        Me.txtBTClassDevice_1.Name = "txtBTClassDevice_1"
        Me.txtBTClassDevice_1.Size = New System.Drawing.Size(30, 23)
        Me.txtBTClassDevice_1.TabIndex = 13
        '
        'txtBTClassDevice_0
        '
        Me.txtBTClassDevice_0.Location = New System.Drawing.Point(195, 103)
        Me.txtBTClassDevice_0.MaxLength = 2
        Me.txtBTClassDevice_0.Name = "txtBTClassDevice_0"
        Me.txtBTClassDevice_0.Size = New System.Drawing.Size(30, 23)
        Me.txtBTClassDevice_0.TabIndex = 12
        '
        'txtBTLocalName
        '
        Me.txtBTLocalName.Location = New System.Drawing.Point(195, 138)
        Me.txtBTLocalName.Name = "txtBTLocalName"
        Me.txtBTLocalName.Size = New System.Drawing.Size(250, 23)
        Me.txtBTLocalName.TabIndex = 16
        '
        'chkOpt16bitServiceClass
        '
        Me.chkOpt16bitServiceClass.AutoSize = True
        Me.chkOpt16bitServiceClass.Location = New System.Drawing.Point(15, 175)
        Me.chkOpt16bitServiceClass.Name = "chkOpt16bitServiceClass"
        Me.chkOpt16bitServiceClass.Size = New System.Drawing.Size(189, 19)
        Me.chkOpt16bitServiceClass.TabIndex = 17
        Me.chkOpt16bitServiceClass.Text = "16 bit Service Class UUID :"
        Me.chkOpt16bitServiceClass.UseVisualStyleBackColor = True
        '
        'chkOptClassOfDevice
        '
        Me.chkOptClassOfDevice.AutoSize = True
        Me.chkOptClassOfDevice.Location = New System.Drawing.Point(15, 105)
        Me.chkOptClassOfDevice.Name = "chkOptClassOfDevice"
        Me.chkOptClassOfDevice.Size = New System.Drawing.Size(164, 19)
        Me.chkOptClassOfDevice.TabIndex = 11
        Me.chkOptClassOfDevice.Text = "Class of device (hex) :"
        Me.chkOptClassOfDevice.UseVisualStyleBackColor = True
        '
        'chkOptLocalName
        '
        Me.chkOptLocalName.AutoSize = True
        Me.chkOptLocalName.Location = New System.Drawing.Point(15, 140)
        Me.chkOptLocalName.Name = "chkOptLocalName"
        Me.chkOptLocalName.Size = New System.Drawing.Size(96, 19)
        Me.chkOptLocalName.TabIndex = 15
        Me.chkOptLocalName.Text = "Local name :"
        Me.chkOptLocalName.UseVisualStyleBackColor = True
        '
        'txtBTdeviceAddress_5
        '
        Me.txtBTdeviceAddress_5.Location = New System.Drawing.Point(405, 68)
        Me.txtBTdeviceAddress_5.MaxLength = 2
        Me.txtBTdeviceAddress_5.Name = "txtBTdeviceAddress_5"
        Me.txtBTdeviceAddress_5.Size = New System.Drawing.Size(30, 23)
        Me.txtBTdeviceAddress_5.TabIndex = 10
        '
        'txtBTdeviceAddress_4
        '
        Me.txtBTdeviceAddress_4.Location = New System.Drawing.Point(363, 68)
        Me.txtBTdeviceAddress_4.MaxLength = 2
        Me.txtBTdeviceAddress_4.Name = "txtBTdeviceAddress_4"
        Me.txtBTdeviceAddress_4.Size = New System.Drawing.Size(30, 23)
        Me.txtBTdeviceAddress_4.TabIndex = 8
        '
        'lblBTdeviceAddress4
        '
        Me.lblBTdeviceAddress4.AutoSize = True
        Me.lblBTdeviceAddress4.Location = New System.Drawing.Point(394, 71)
        Me.lblBTdeviceAddress4.Name = "lblBTdeviceAddress4"
        Me.lblBTdeviceAddress4.Size = New System.Drawing.Size(10, 15)
        Me.lblBTdeviceAddress4.TabIndex = 9
        Me.lblBTdeviceAddress4.Text = ":"
        '
        'txtBTdeviceAddress_3
        '
        Me.txtBTdeviceAddress_3.Location = New System.Drawing.Point(321, 68)
        Me.txtBTdeviceAddress_3.MaxLength = 2
        Me.txtBTdeviceAddress_3.Name = "txtBTdeviceAddress_3"
        Me.txtBTdeviceAddress_3.Size = New System.Drawing.Size(30, 23)
        Me.txtBTdeviceAddress_3.TabIndex = 6
        '
        'txtBTdeviceAddress_2
        '
        Me.txtBTdeviceAddress_2.Location = New System.Drawing.Point(279, 68)
        Me.txtBTdeviceAddress_2.MaxLength = 2
        Me.txtBTdeviceAddress_2.Name = "txtBTdeviceAddress_2"
        Me.txtBTdeviceAddress_2.Size = New System.Drawing.Size(30, 23)
        Me.txtBTdeviceAddress_2.TabIndex = 4
        '
        'lblBTdeviceAddress2
        '
        Me.lblBTdeviceAddress2.AutoSize = True
        Me.lblBTdeviceAddress2.Location = New System.Drawing.Point(310, 71)
        Me.lblBTdeviceAddress2.Name = "lblBTdeviceAddress2"
        Me.lblBTdeviceAddress2.Size = New System.Drawing.Size(10, 15)
        Me.lblBTdeviceAddress2.TabIndex = 5
        Me.lblBTdeviceAddress2.Text = ":"
        '
        'lblBTdeviceAddress3
        '
        Me.lblBTdeviceAddress3.AutoSize = True
        Me.lblBTdeviceAddress3.Location = New System.Drawing.Point(352, 71)
        Me.lblBTdeviceAddress3.Name = "lblBTdeviceAddress3"
        Me.lblBTdeviceAddress3.Size = New System.Drawing.Size(10, 15)
        Me.lblBTdeviceAddress3.TabIndex = 7
        Me.lblBTdeviceAddress3.Text = ":"
        '
        'txtBTdeviceAddress_1
        '
        Me.txtBTdeviceAddress_1.Location = New System.Drawing.Point(237, 68)
        Me.txtBTdeviceAddress_1.MaxLength = 2
        Me.txtBTdeviceAddress_1.Name = "txtBTdeviceAddress_1"
        Me.txtBTdeviceAddress_1.Size = New System.Drawing.Size(30, 23)
        Me.txtBTdeviceAddress_1.TabIndex = 2
        '
        'txtBTdeviceAddress_0
        '
        Me.txtBTdeviceAddress_0.Location = New System.Drawing.Point(195, 68)
        Me.txtBTdeviceAddress_0.MaxLength = 2
        Me.txtBTdeviceAddress_0.Name = "txtBTdeviceAddress_0"
        Me.txtBTdeviceAddress_0.Size = New System.Drawing.Size(30, 23)
        Me.txtBTdeviceAddress_0.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(15, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(138, 15)
        Me.Label25.TabIndex = 22
        Me.Label25.Text = "Device address (hex) :"
        '
        'lblConfigureYourBluetothDevice
        '
        Me.lblConfigureYourBluetothDevice.AutoSize = True
        Me.lblConfigureYourBluetothDevice.Location = New System.Drawing.Point(15, 12)
        Me.lblConfigureYourBluetothDevice.Name = "lblConfigureYourBluetothDevice"
        Me.lblConfigureYourBluetothDevice.Size = New System.Drawing.Size(206, 15)
        Me.lblConfigureYourBluetothDevice.TabIndex = 24
        Me.lblConfigureYourBluetothDevice.Text = "Configure your Bluetooth device :"
        '
        'lblBTdeviceAddress0
        '
        Me.lblBTdeviceAddress0.AutoSize = True
        Me.lblBTdeviceAddress0.Location = New System.Drawing.Point(226, 71)
        Me.lblBTdeviceAddress0.Name = "lblBTdeviceAddress0"
        Me.lblBTdeviceAddress0.Size = New System.Drawing.Size(10, 15)
        Me.lblBTdeviceAddress0.TabIndex = 1
        Me.lblBTdeviceAddress0.Text = ":"
        '
        'lblBTdeviceAddress1
        '
        Me.lblBTdeviceAddress1.AutoSize = True
        Me.lblBTdeviceAddress1.Location = New System.Drawing.Point(268, 71)
        Me.lblBTdeviceAddress1.Name = "lblBTdeviceAddress1"
        Me.lblBTdeviceAddress1.Size = New System.Drawing.Size(10, 15)
        Me.lblBTdeviceAddress1.TabIndex = 3
        Me.lblBTdeviceAddress1.Text = ":"
        '
        'panNDEFproprietary
        '
        Me.panNDEFproprietary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFproprietary.Controls.Add(Me.lblNDEFproprietaryWarning)
        Me.panNDEFproprietary.Controls.Add(Me.lblNDEFproprietary)
        Me.panNDEFproprietary.Controls.Add(Me.txtBINARYmessage)
        Me.panNDEFproprietary.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFproprietary.Name = "panNDEFproprietary"
        Me.panNDEFproprietary.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFproprietary.TabIndex = 52
        '
        'lblNDEFproprietaryWarning
        '
        Me.lblNDEFproprietaryWarning.AutoSize = True
        Me.lblNDEFproprietaryWarning.Location = New System.Drawing.Point(15, 235)
        Me.lblNDEFproprietaryWarning.Name = "lblNDEFproprietaryWarning"
        Me.lblNDEFproprietaryWarning.Size = New System.Drawing.Size(274, 15)
        Me.lblNDEFproprietaryWarning.TabIndex = 2
        Me.lblNDEFproprietaryWarning.Text = "Warning : type the data as hexadecimal bytes"
        '
        'lblNDEFproprietary
        '
        Me.lblNDEFproprietary.AutoSize = True
        Me.lblNDEFproprietary.Location = New System.Drawing.Point(15, 12)
        Me.lblNDEFproprietary.Name = "lblNDEFproprietary"
        Me.lblNDEFproprietary.Size = New System.Drawing.Size(281, 15)
        Me.lblNDEFproprietary.TabIndex = 0
        Me.lblNDEFproprietary.Text = "Proprietary record : type your binary message"
        '
        'txtBINARYmessage
        '
        Me.txtBINARYmessage.Location = New System.Drawing.Point(15, 40)
        Me.txtBINARYmessage.Multiline = True
        Me.txtBINARYmessage.Name = "txtBINARYmessage"
        Me.txtBINARYmessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBINARYmessage.Size = New System.Drawing.Size(575, 180)
        Me.txtBINARYmessage.TabIndex = 1
        '
        'panNDEFvcard
        '
        Me.panNDEFvcard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFvcard.Controls.Add(Me.cboVcardTitle)
        Me.panNDEFvcard.Controls.Add(Me.lblCountryRegion)
        Me.panNDEFvcard.Controls.Add(Me.lblZipPostalCode)
        Me.panNDEFvcard.Controls.Add(Me.lblStateProvince)
        Me.panNDEFvcard.Controls.Add(Me.lblCity)
        Me.panNDEFvcard.Controls.Add(Me.lblStreet)
        Me.panNDEFvcard.Controls.Add(Me.lblPhoneNumber)
        Me.panNDEFvcard.Controls.Add(Me.Label39)
        Me.panNDEFvcard.Controls.Add(Me.lblUri)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardUrl)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardFaxNumber)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardPhoneNumber)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressCountry)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressZIP)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressState)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressCity)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardAddressStreet)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardJobTitle)
        Me.panNDEFvcard.Controls.Add(Me.TextBox28)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardOrganisation)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardEmail)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardFirstName)
        Me.panNDEFvcard.Controls.Add(Me.txtVcardName)
        Me.panNDEFvcard.Controls.Add(Me.lblJobTitle)
        Me.panNDEFvcard.Controls.Add(Me.lblGroupeDivision)
        Me.panNDEFvcard.Controls.Add(Me.lblOrganisation)
        Me.panNDEFvcard.Controls.Add(Me.lblFirstName)
        Me.panNDEFvcard.Controls.Add(Me.lblemail2)
        Me.panNDEFvcard.Controls.Add(Me.lblName)
        Me.panNDEFvcard.Controls.Add(Me.lblTitle)
        Me.panNDEFvcard.Controls.Add(Me.butImportVcard)
        Me.panNDEFvcard.Controls.Add(Me.rdbVcardConfigByField)
        Me.panNDEFvcard.Controls.Add(Me.rdbVcardConfigByFile)
        Me.panNDEFvcard.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFvcard.Name = "panNDEFvcard"
        Me.panNDEFvcard.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFvcard.TabIndex = 53
        '
        'cboVcardTitle
        '
        Me.cboVcardTitle.FormattingEnabled = True
        Me.cboVcardTitle.Location = New System.Drawing.Point(120, 38)
        Me.cboVcardTitle.Name = "cboVcardTitle"
        Me.cboVcardTitle.Size = New System.Drawing.Size(170, 23)
        Me.cboVcardTitle.TabIndex = 4
        '
        'lblCountryRegion
        '
        Me.lblCountryRegion.AutoSize = True
        Me.lblCountryRegion.Location = New System.Drawing.Point(305, 215)
        Me.lblCountryRegion.Name = "lblCountryRegion"
        Me.lblCountryRegion.Size = New System.Drawing.Size(113, 15)
        Me.lblCountryRegion.TabIndex = 31
        Me.lblCountryRegion.Text = "Country / Region :"
        '
        'lblZipPostalCode
        '
        Me.lblZipPostalCode.AutoSize = True
        Me.lblZipPostalCode.Location = New System.Drawing.Point(305, 186)
        Me.lblZipPostalCode.Name = "lblZipPostalCode"
        Me.lblZipPostalCode.Size = New System.Drawing.Size(119, 15)
        Me.lblZipPostalCode.TabIndex = 29
        Me.lblZipPostalCode.Text = "ZIP / Postal code :"
        '
        'lblStateProvince
        '
        Me.lblStateProvince.AutoSize = True
        Me.lblStateProvince.Location = New System.Drawing.Point(305, 157)
        Me.lblStateProvince.Name = "lblStateProvince"
        Me.lblStateProvince.Size = New System.Drawing.Size(113, 15)
        Me.lblStateProvince.TabIndex = 27
        Me.lblStateProvince.Text = "State / Province :"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(305, 128)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(39, 15)
        Me.lblCity.TabIndex = 25
        Me.lblCity.Text = "City :"
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(305, 99)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(51, 15)
        Me.lblStreet.TabIndex = 23
        Me.lblStreet.Text = "Street :"
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.AutoSize = True
        Me.lblPhoneNumber.Location = New System.Drawing.Point(305, 41)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(88, 15)
        Me.lblPhoneNumber.TabIndex = 19
        Me.lblPhoneNumber.Text = "Phone number :"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(305, 70)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(76, 15)
        Me.Label39.TabIndex = 21
        Me.Label39.Text = "Fax number :"
        '
        'lblUri
        '
        Me.lblUri.AutoSize = True
        Me.lblUri.Location = New System.Drawing.Point(15, 244)
        Me.lblUri.Name = "lblUri"
        Me.lblUri.Size = New System.Drawing.Size(33, 15)
        Me.lblUri.TabIndex = 17
        Me.lblUri.Text = "Url :"
        '
        'txtVcardUrl
        '
        Me.txtVcardUrl.Location = New System.Drawing.Point(120, 241)
        Me.txtVcardUrl.Name = "txtVcardUrl"
        Me.txtVcardUrl.Size = New System.Drawing.Size(170, 23)
        Me.txtVcardUrl.TabIndex = 18
        '
        'txtVcardFaxNumber
        '
        Me.txtVcardFaxNumber.Location = New System.Drawing.Point(415, 67)
        Me.txtVcardFaxNumber.Name = "txtVcardFaxNumber"
        Me.txtVcardFaxNumber.Size = New System.Drawing.Size(175, 23)
        Me.txtVcardFaxNumber.TabIndex = 22
        '
        'txtVcardPhoneNumber
        '
        Me.txtVcardPhoneNumber.Location = New System.Drawing.Point(415, 38)
        Me.txtVcardPhoneNumber.Name = "txtVcardPhoneNumber"
        Me.txtVcardPhoneNumber.Size = New System.Drawing.Size(175, 23)
        Me.txtVcardPhoneNumber.TabIndex = 20
        '
        'txtVcardAddressCountry
        '
        Me.txtVcardAddressCountry.Location = New System.Drawing.Point(415, 212)
        Me.txtVcardAddressCountry.Name = "txtVcardAddressCountry"
        Me.txtVcardAddressCountry.Size = New System.Drawing.Size(175, 23)
        Me.txtVcardAddressCountry.TabIndex = 32
        '
        'txtVcardAddressZIP
        '
        Me.txtVcardAddressZIP.Location = New System.Drawing.Point(415, 183)
        Me.txtVcardAddressZIP.Name = "txtVcardAddressZIP"
        Me.txtVcardAddressZIP.Size = New System.Drawing.Size(175, 23)
        Me.txtVcardAddressZIP.TabIndex = 30
        '
        'txtVcardAddressState
        '
        Me.txtVcardAddressState.Location = New System.Drawing.Point(415, 154)
        Me.txtVcardAddressState.Name = "txtVcardAddressState"
        Me.txtVcardAddressState.Size = New System.Drawing.Size(175, 23)
        Me.txtVcardAddressState.TabIndex = 28
        '
        'txtVcardAddressCity
        '
        Me.txtVcardAddressCity.Location = New System.Drawing.Point(415, 125)
        Me.txtVcardAddressCity.Name = "txtVcardAddressCity"
        Me.txtVcardAddressCity.Size = New System.Drawing.Size(175, 23)
        Me.txtVcardAddressCity.TabIndex = 26
        '
        'txtVcardAddressStreet
        '
        Me.txtVcardAddressStreet.Location = New System.Drawing.Point(415, 96)
        Me.txtVcardAddressStreet.Name = "txtVcardAddressStreet"
        Me.txtVcardAddressStreet.Size = New System.Drawing.Size(175, 23)
        Me.txtVcardAddressStreet.TabIndex = 24
        '
        'txtVcardJobTitle
        '
        Me.txtVcardJobTitle.Location = New System.Drawing.Point(120, 183)
        Me.txtVcardJobTitle.Name = "txtVcardJobTitle"
        Me.txtVcardJobTitle.Size = New System.Drawing.Size(170, 23)
        Me.txtVcardJobTitle.TabIndex = 14
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(120, 154)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(170, 23)
        Me.TextBox28.TabIndex = 12
        '
        'txtVcardOrganisation
        '
        Me.txtVcardOrganisation.Location = New System.Drawing.Point(120, 125)
        Me.txtVcardOrganisation.Name = "txtVcardOrganisation"
        Me.txtVcardOrganisation.Size = New System.Drawing.Size(170, 23)
        Me.txtVcardOrganisation.TabIndex = 10
        '
        'txtVcardEmail
        '
        Me.txtVcardEmail.Location = New System.Drawing.Point(120, 212)
        Me.txtVcardEmail.Name = "txtVcardEmail"
        Me.txtVcardEmail.Size = New System.Drawing.Size(170, 23)
        Me.txtVcardEmail.TabIndex = 16
        '
        'txtVcardFirstName
        '
        Me.txtVcardFirstName.Location = New System.Drawing.Point(120, 96)
        Me.txtVcardFirstName.Name = "txtVcardFirstName"
        Me.txtVcardFirstName.Size = New System.Drawing.Size(170, 23)
        Me.txtVcardFirstName.TabIndex = 8
        '
        'txtVcardName
        '
        Me.txtVcardName.Location = New System.Drawing.Point(120, 67)
        Me.txtVcardName.Name = "txtVcardName"
        Me.txtVcardName.Size = New System.Drawing.Size(170, 23)
        Me.txtVcardName.TabIndex = 6
        '
        'lblJobTitle
        '
        Me.lblJobTitle.AutoSize = True
        Me.lblJobTitle.Location = New System.Drawing.Point(15, 186)
        Me.lblJobTitle.Name = "lblJobTitle"
        Me.lblJobTitle.Size = New System.Drawing.Size(70, 15)
        Me.lblJobTitle.TabIndex = 13
        Me.lblJobTitle.Text = "Job title :"
        '
        'lblGroupeDivision
        '
        Me.lblGroupeDivision.AutoSize = True
        Me.lblGroupeDivision.Location = New System.Drawing.Point(15, 157)
        Me.lblGroupeDivision.Name = "lblGroupeDivision"
        Me.lblGroupeDivision.Size = New System.Drawing.Size(113, 15)
        Me.lblGroupeDivision.TabIndex = 11
        Me.lblGroupeDivision.Text = "Group / Division :"
        '
        'lblOrganisation
        '
        Me.lblOrganisation.AutoSize = True
        Me.lblOrganisation.Location = New System.Drawing.Point(15, 128)
        Me.lblOrganisation.Name = "lblOrganisation"
        Me.lblOrganisation.Size = New System.Drawing.Size(88, 15)
        Me.lblOrganisation.TabIndex = 9
        Me.lblOrganisation.Text = "Organisation :"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(15, 99)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(76, 15)
        Me.lblFirstName.TabIndex = 7
        Me.lblFirstName.Text = "First name :"
        '
        'lblemail2
        '
        Me.lblemail2.AutoSize = True
        Me.lblemail2.Location = New System.Drawing.Point(15, 215)
        Me.lblemail2.Name = "lblemail2"
        Me.lblemail2.Size = New System.Drawing.Size(51, 15)
        Me.lblemail2.TabIndex = 15
        Me.lblemail2.Text = "E-mail :"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(15, 70)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(39, 15)
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Name :"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(15, 41)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(45, 15)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "Title :"
        '
        'butImportVcard
        '
        Me.butImportVcard.Location = New System.Drawing.Point(400, 6)
        Me.butImportVcard.Name = "butImportVcard"
        Me.butImportVcard.Size = New System.Drawing.Size(130, 27)
        Me.butImportVcard.TabIndex = 2
        Me.butImportVcard.Text = "Import vCard file"
        Me.butImportVcard.UseVisualStyleBackColor = True
        '
        'rdbVcardConfigByField
        '
        Me.rdbVcardConfigByField.AutoSize = True
        Me.rdbVcardConfigByField.Checked = True
        Me.rdbVcardConfigByField.Location = New System.Drawing.Point(15, 10)
        Me.rdbVcardConfigByField.Name = "rdbVcardConfigByField"
        Me.rdbVcardConfigByField.Size = New System.Drawing.Size(133, 19)
        Me.rdbVcardConfigByField.TabIndex = 0
        Me.rdbVcardConfigByField.TabStop = True
        Me.rdbVcardConfigByField.Text = "Configure by field"
        Me.rdbVcardConfigByField.UseVisualStyleBackColor = True
        '
        'rdbVcardConfigByFile
        '
        Me.rdbVcardConfigByFile.AutoSize = True
        Me.rdbVcardConfigByFile.Location = New System.Drawing.Point(180, 10)
        Me.rdbVcardConfigByFile.Name = "rdbVcardConfigByFile"
        Me.rdbVcardConfigByFile.Size = New System.Drawing.Size(164, 19)
        Me.rdbVcardConfigByFile.TabIndex = 1
        Me.rdbVcardConfigByFile.Text = "Configure by vCard file"
        Me.rdbVcardConfigByFile.UseVisualStyleBackColor = True
        Me.tabPrepareNDEFfile.Controls.Add(Me.panNDEFMIMEvarious)
        '
        'panNDEFMIMEvarious
        '
        Me.panNDEFMIMEvarious.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFMIMEvarious.Controls.Add(Me.txtMIMEvarioustype)
        Me.panNDEFMIMEvarious.Controls.Add(Me.rdbTNF_EXTERNAL)
        Me.panNDEFMIMEvarious.Controls.Add(Me.rdbTNF_MIME)
        Me.panNDEFMIMEvarious.Controls.Add(Me.txtMIMEvariousMessage)
        Me.panNDEFMIMEvarious.Controls.Add(Me.Label17)
        Me.panNDEFMIMEvarious.Controls.Add(Me.Label19)
        Me.panNDEFMIMEvarious.Controls.Add(Me.lblMIMEvariousmessage)
        Me.panNDEFMIMEvarious.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFMIMEvarious.Name = "panNDEFMIMEvarious"
        Me.panNDEFMIMEvarious.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFMIMEvarious.TabIndex = 54
        '
        'txtMIMEvarioustype
        '
        Me.txtMIMEvarioustype.Location = New System.Drawing.Point(15, 75)
        Me.txtMIMEvarioustype.Name = "txtMIMEvarioustype"
        Me.txtMIMEvarioustype.Size = New System.Drawing.Size(575, 23)
        Me.txtMIMEvarioustype.TabIndex = 4
        '
        'rdbTNF_EXTERNAL
        '
        Me.rdbTNF_EXTERNAL.AutoSize = True
        Me.rdbTNF_EXTERNAL.Location = New System.Drawing.Point(330, 13)
        Me.rdbTNF_EXTERNAL.Name = "rdbTNF_EXTERNAL"
        Me.rdbTNF_EXTERNAL.Size = New System.Drawing.Size(170, 19)
        Me.rdbTNF_EXTERNAL.TabIndex = 2
        Me.rdbTNF_EXTERNAL.Text = "External type (TNF 0x04)"
        Me.rdbTNF_EXTERNAL.UseVisualStyleBackColor = True
        '
        'rdbTNF_MIME
        '
        Me.rdbTNF_MIME.AutoSize = True
        Me.rdbTNF_MIME.Checked = True
        Me.rdbTNF_MIME.Location = New System.Drawing.Point(150, 13)
        Me.rdbTNF_MIME.Name = "rdbTNF_MIME"
        Me.rdbTNF_MIME.Size = New System.Drawing.Size(146, 19)
        Me.rdbTNF_MIME.TabIndex = 1
        Me.rdbTNF_MIME.TabStop = True
        Me.rdbTNF_MIME.Text = "MIME type (TNF 0x02)"
        Me.rdbTNF_MIME.UseVisualStyleBackColor = True
        '
        'txtMIMEvariousMessage
        '
        Me.txtMIMEvariousMessage.Location = New System.Drawing.Point(15, 135)
        Me.txtMIMEvariousMessage.Multiline = True
        Me.txtMIMEvariousMessage.Name = "txtMIMEvariousMessage"
        Me.txtMIMEvariousMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMIMEvariousMessage.Size = New System.Drawing.Size(575, 120)
        Me.txtMIMEvariousMessage.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(113, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Type Name Format :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 15)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Type :"
        '
        'lblMIMEvariousmessage
        '
        Me.lblMIMEvariousmessage.AutoSize = True
        Me.lblMIMEvariousmessage.Location = New System.Drawing.Point(15, 115)
        Me.lblMIMEvariousmessage.Name = "lblMIMEvariousmessage"
        Me.lblMIMEvariousmessage.Size = New System.Drawing.Size(57, 15)
        Me.lblMIMEvariousmessage.TabIndex = 5
        Me.lblMIMEvariousmessage.Text = "Message :"
        '
        'panNDEFformatOptions
        '
        Me.panNDEFformatOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEproprietary)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEvarious)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEmedia)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEBTpairing)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatMIMEvcard)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatSmartPoster)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatUri)
        Me.panNDEFformatOptions.Controls.Add(Me.rdbNDEFformatText)
        Me.panNDEFformatOptions.Location = New System.Drawing.Point(6, 15)
        Me.panNDEFformatOptions.Name = "panNDEFformatOptions"
        Me.panNDEFformatOptions.Size = New System.Drawing.Size(165, 195)
        Me.panNDEFformatOptions.TabIndex = 39
        '
        'rdbNDEFformatMIMEproprietary
        '
        Me.rdbNDEFformatMIMEproprietary.AutoSize = True
        Me.rdbNDEFformatMIMEproprietary.Location = New System.Drawing.Point(13, 169)
        Me.rdbNDEFformatMIMEproprietary.Name = "rdbNDEFformatMIMEproprietary"
        Me.rdbNDEFformatMIMEproprietary.Size = New System.Drawing.Size(90, 19)
        Me.rdbNDEFformatMIMEproprietary.TabIndex = 7
        Me.rdbNDEFformatMIMEproprietary.Text = "Proprietary"
        Me.rdbNDEFformatMIMEproprietary.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEvarious
        '
        Me.rdbNDEFformatMIMEvarious.AutoSize = True
        Me.rdbNDEFformatMIMEvarious.Location = New System.Drawing.Point(13, 146)
        Me.rdbNDEFformatMIMEvarious.Name = "rdbNDEFformatMIMEvarious"
        Me.rdbNDEFformatMIMEvarious.Size = New System.Drawing.Size(96, 19)
        Me.rdbNDEFformatMIMEvarious.TabIndex = 6
        Me.rdbNDEFformatMIMEvarious.Text = "MIME various"
        Me.rdbNDEFformatMIMEvarious.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEmedia
        '
        Me.rdbNDEFformatMIMEmedia.AutoSize = True
        Me.rdbNDEFformatMIMEmedia.Location = New System.Drawing.Point(13, 123)
        Me.rdbNDEFformatMIMEmedia.Name = "rdbNDEFformatMIMEmedia"
        Me.rdbNDEFformatMIMEmedia.Size = New System.Drawing.Size(84, 19)
        Me.rdbNDEFformatMIMEmedia.TabIndex = 5
        Me.rdbNDEFformatMIMEmedia.Text = "MIME media"
        Me.rdbNDEFformatMIMEmedia.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEBTpairing
        '
        Me.rdbNDEFformatMIMEBTpairing.AutoSize = True
        Me.rdbNDEFformatMIMEBTpairing.Location = New System.Drawing.Point(13, 100)
        Me.rdbNDEFformatMIMEBTpairing.Name = "rdbNDEFformatMIMEBTpairing"
        Me.rdbNDEFformatMIMEBTpairing.Size = New System.Drawing.Size(127, 19)
        Me.rdbNDEFformatMIMEBTpairing.TabIndex = 4
        Me.rdbNDEFformatMIMEBTpairing.Text = "Bluetooth pairing"
        Me.rdbNDEFformatMIMEBTpairing.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEvcard
        '
        Me.rdbNDEFformatMIMEvcard.AutoSize = True
        Me.rdbNDEFformatMIMEvcard.Location = New System.Drawing.Point(13, 77)
        Me.rdbNDEFformatMIMEvcard.Name = "rdbNDEFformatMIMEvcard"
        Me.rdbNDEFformatMIMEvcard.Size = New System.Drawing.Size(53, 19)
        Me.rdbNDEFformatMIMEvcard.TabIndex = 3
        Me.rdbNDEFformatMIMEvcard.Text = "vCard"
        Me.rdbNDEFformatMIMEvcard.UseVisualStyleBackColor = True
    End Sub
End Class
