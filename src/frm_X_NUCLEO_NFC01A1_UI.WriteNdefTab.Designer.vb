Partial Class frm_X_NUCLEO_NFC01A1_UI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'tabWriteNDEFfile
        '
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFformatOptions)
        Me.tabWriteNDEFfile.Controls.Add(Me.butAddRecordToNDEFfile)
        Me.tabWriteNDEFfile.Controls.Add(Me.butViewNDEFfile2Write)
        Me.tabWriteNDEFfile.Controls.Add(Me.butReturnToMessagePreparation)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFpreparation)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFTextUriSmartPoster)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFvcard)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFMIME)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFBTPairing)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFMIMEvarious)
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFproprietary)
        Me.tabWriteNDEFfile.Location = New System.Drawing.Point(4, 22)
        Me.tabWriteNDEFfile.Name = "tabWriteNDEFfile"
        Me.tabWriteNDEFfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWriteNDEFfile.Size = New System.Drawing.Size(1122, 328)
        Me.tabWriteNDEFfile.TabIndex = 3
        Me.tabWriteNDEFfile.Text = "WRITE NDEF FILE"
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
        Me.panNDEFformatOptions.Location = New System.Drawing.Point(6, 15)
        Me.panNDEFformatOptions.Name = "panNDEFformatOptions"
        Me.panNDEFformatOptions.Size = New System.Drawing.Size(165, 192)
        Me.panNDEFformatOptions.TabIndex = 0
        '
        'rdbNDEFformatText
        '
        Me.rdbNDEFformatText.AutoSize = True
        Me.rdbNDEFformatText.Location = New System.Drawing.Point(10, 8)
        Me.rdbNDEFformatText.Name = "rdbNDEFformatText"
        Me.rdbNDEFformatText.Size = New System.Drawing.Size(44, 17)
        Me.rdbNDEFformatText.TabIndex = 0
        Me.rdbNDEFformatText.TabStop = True
        Me.rdbNDEFformatText.Text = "Text"
        Me.rdbNDEFformatText.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatUri
        '
        Me.rdbNDEFformatUri.AutoSize = True
        Me.rdbNDEFformatUri.Location = New System.Drawing.Point(10, 31)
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
        Me.rdbNDEFformatSmartPoster.Location = New System.Drawing.Point(10, 54)
        Me.rdbNDEFformatSmartPoster.Name = "rdbNDEFformatSmartPoster"
        Me.rdbNDEFformatSmartPoster.Size = New System.Drawing.Size(87, 17)
        Me.rdbNDEFformatSmartPoster.TabIndex = 2
        Me.rdbNDEFformatSmartPoster.TabStop = True
        Me.rdbNDEFformatSmartPoster.Text = "SmartPoster"
        Me.rdbNDEFformatSmartPoster.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEvcard
        '
        Me.rdbNDEFformatMIMEvcard.AutoSize = True
        Me.rdbNDEFformatMIMEvcard.Location = New System.Drawing.Point(10, 77)
        Me.rdbNDEFformatMIMEvcard.Name = "rdbNDEFformatMIMEvcard"
        Me.rdbNDEFformatMIMEvcard.Size = New System.Drawing.Size(50, 17)
        Me.rdbNDEFformatMIMEvcard.TabIndex = 3
        Me.rdbNDEFformatMIMEvcard.TabStop = True
        Me.rdbNDEFformatMIMEvcard.Text = "vCard"
        Me.rdbNDEFformatMIMEvcard.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEBTpairing
        '
        Me.rdbNDEFformatMIMEBTpairing.AutoSize = True
        Me.rdbNDEFformatMIMEBTpairing.Location = New System.Drawing.Point(10, 100)
        Me.rdbNDEFformatMIMEBTpairing.Name = "rdbNDEFformatMIMEBTpairing"
        Me.rdbNDEFformatMIMEBTpairing.Size = New System.Drawing.Size(124, 17)
        Me.rdbNDEFformatMIMEBTpairing.TabIndex = 4
        Me.rdbNDEFformatMIMEBTpairing.TabStop = True
        Me.rdbNDEFformatMIMEBTpairing.Text = "Bluetooth pairing"
        Me.rdbNDEFformatMIMEBTpairing.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEmedia
        '
        Me.rdbNDEFformatMIMEmedia.AutoSize = True
        Me.rdbNDEFformatMIMEmedia.Location = New System.Drawing.Point(10, 123)
        Me.rdbNDEFformatMIMEmedia.Name = "rdbNDEFformatMIMEmedia"
        Me.rdbNDEFformatMIMEmedia.Size = New System.Drawing.Size(81, 17)
        Me.rdbNDEFformatMIMEmedia.TabIndex = 5
        Me.rdbNDEFformatMIMEmedia.TabStop = True
        Me.rdbNDEFformatMIMEmedia.Text = "MIME media"
        Me.rdbNDEFformatMIMEmedia.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEvarious
        '
        Me.rdbNDEFformatMIMEvarious.AutoSize = True
        Me.rdbNDEFformatMIMEvarious.Location = New System.Drawing.Point(10, 146)
        Me.rdbNDEFformatMIMEvarious.Name = "rdbNDEFformatMIMEvarious"
        Me.rdbNDEFformatMIMEvarious.Size = New System.Drawing.Size(93, 17)
        Me.rdbNDEFformatMIMEvarious.TabIndex = 6
        Me.rdbNDEFformatMIMEvarious.TabStop = True
        Me.rdbNDEFformatMIMEvarious.Text = "MIME various"
        Me.rdbNDEFformatMIMEvarious.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatMIMEproprietary
        '
        Me.rdbNDEFformatMIMEproprietary.AutoSize = True
        Me.rdbNDEFformatMIMEproprietary.Location = New System.Drawing.Point(10, 169)
        Me.rdbNDEFformatMIMEproprietary.Name = "rdbNDEFformatMIMEproprietary"
        Me.rdbNDEFformatMIMEproprietary.Size = New System.Drawing.Size(87, 17)
        Me.rdbNDEFformatMIMEproprietary.TabIndex = 7
        Me.rdbNDEFformatMIMEproprietary.TabStop = True
        Me.rdbNDEFformatMIMEproprietary.Text = "Proprietary"
        Me.rdbNDEFformatMIMEproprietary.UseVisualStyleBackColor = True
        '
        'butAddRecordToNDEFfile
        '
        Me.butAddRecordToNDEFfile.Location = New System.Drawing.Point(6, 212)
        Me.butAddRecordToNDEFfile.Name = "butAddRecordToNDEFfile"
        Me.butAddRecordToNDEFfile.Size = New System.Drawing.Size(165, 30)
        Me.butAddRecordToNDEFfile.TabIndex = 1
        Me.butAddRecordToNDEFfile.Text = "Add record to NDEF message"
        Me.butAddRecordToNDEFfile.UseVisualStyleBackColor = True
        Me.butAddRecordToNDEFfile.Visible = False
        '
        'butViewNDEFfile2Write
        '
        Me.butViewNDEFfile2Write.Location = New System.Drawing.Point(6, 248)
        Me.butViewNDEFfile2Write.Name = "butViewNDEFfile2Write"
        Me.butViewNDEFfile2Write.Size = New System.Drawing.Size(165, 30)
        Me.butViewNDEFfile2Write.TabIndex = 2
        Me.butViewNDEFfile2Write.Text = "View prepared NDEF message"
        Me.butViewNDEFfile2Write.UseVisualStyleBackColor = True
        Me.butViewNDEFfile2Write.Visible = False
        '
        'butReturnToMessagePreparation
        '
        Me.butReturnToMessagePreparation.Location = New System.Drawing.Point(6, 248)
        Me.butReturnToMessagePreparation.Name = "butReturnToMessagePreparation"
        Me.butReturnToMessagePreparation.Size = New System.Drawing.Size(165, 30)
        Me.butReturnToMessagePreparation.TabIndex = 3
        Me.butReturnToMessagePreparation.Text = "Return to message preparation"
        Me.butReturnToMessagePreparation.UseVisualStyleBackColor = True
        Me.butReturnToMessagePreparation.Visible = False
        '
        'panNDEFpreparation
        '
        Me.panNDEFpreparation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFpreparation.Controls.Add(Me.butWriteMultiNdefRecords)
        Me.panNDEFpreparation.Controls.Add(Me.butClearNDEFMessage)
        Me.panNDEFpreparation.Controls.Add(Me.rtfMultiNdefRecords)
        Me.panNDEFpreparation.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFpreparation.Name = "panNDEFpreparation"
        Me.panNDEFpreparation.Size = New System.Drawing.Size(900, 300)
        Me.panNDEFpreparation.TabIndex = 4
        '
        'butWriteMultiNdefRecords
        '
        Me.butWriteMultiNdefRecords.Location = New System.Drawing.Point(15, 15)
        Me.butWriteMultiNdefRecords.Name = "butWriteMultiNdefRecords"
        Me.butWriteMultiNdefRecords.Size = New System.Drawing.Size(124, 60)
        Me.butWriteMultiNdefRecords.TabIndex = 0
        Me.butWriteMultiNdefRecords.Text = "Write NDEF message to your tag"
        Me.butWriteMultiNdefRecords.UseVisualStyleBackColor = True
        '
        'butClearNDEFMessage
        '
        Me.butClearNDEFMessage.Location = New System.Drawing.Point(15, 90)
        Me.butClearNDEFMessage.Name = "butClearNDEFMessage"
        Me.butClearNDEFMessage.Size = New System.Drawing.Size(124, 60)
        Me.butClearNDEFMessage.TabIndex = 1
        Me.butClearNDEFMessage.Text = "Clear prepared NDEF message"
        Me.butClearNDEFMessage.UseVisualStyleBackColor = True
        '
        'rtfMultiNdefRecords
        '
        Me.rtfMultiNdefRecords.Location = New System.Drawing.Point(155, 10)
        Me.rtfMultiNdefRecords.Name = "rtfMultiNdefRecords"
        Me.rtfMultiNdefRecords.Size = New System.Drawing.Size(600, 240)
        Me.rtfMultiNdefRecords.TabIndex = 2
        Me.rtfMultiNdefRecords.Text = ""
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
        Me.panNDEFTextUriSmartPoster.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFTextUriSmartPoster.Name = "panNDEFTextUriSmartPoster"
        Me.panNDEFTextUriSmartPoster.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFTextUriSmartPoster.TabIndex = 5
        '
        'lblTextUriSp
        '
        Me.lblTextUriSp.AutoSize = True
        Me.lblTextUriSp.Location = New System.Drawing.Point(10, 10)
        Me.lblTextUriSp.Name = "lblTextUriSp"
        Me.lblTextUriSp.Size = New System.Drawing.Size(191, 13)
        Me.lblTextUriSp.TabIndex = 0
        Me.lblTextUriSp.Text = "TEXT / URI / SMARTPOSTER RECORD"
        '
        'lblPleaseTypeText
        '
        Me.lblPleaseTypeText.AutoSize = True
        Me.lblPleaseTypeText.Location = New System.Drawing.Point(10, 40)
        Me.lblPleaseTypeText.Name = "lblPleaseTypeText"
        Me.lblPleaseTypeText.Size = New System.Drawing.Size(142, 13)
        Me.lblPleaseTypeText.TabIndex = 1
        Me.lblPleaseTypeText.Text = "Please type your text :"
        '
        'txtNdefMessageText
        '
        Me.txtNdefMessageText.Location = New System.Drawing.Point(10, 58)
        Me.txtNdefMessageText.Name = "txtNdefMessageText"
        Me.txtNdefMessageText.Size = New System.Drawing.Size(580, 20)
        Me.txtNdefMessageText.TabIndex = 2
        '
        'lblUriPrefix
        '
        Me.lblUriPrefix.AutoSize = True
        Me.lblUriPrefix.Location = New System.Drawing.Point(10, 95)
        Me.lblUriPrefix.Name = "lblUriPrefix"
        Me.lblUriPrefix.Size = New System.Drawing.Size(75, 13)
        Me.lblUriPrefix.TabIndex = 3
        Me.lblUriPrefix.Text = "Uri prefix :"
        '
        'lstListOfUriPrefix
        '
        Me.lstListOfUriPrefix.FormattingEnabled = True
        Me.lstListOfUriPrefix.Location = New System.Drawing.Point(10, 113)
        Me.lstListOfUriPrefix.Name = "lstListOfUriPrefix"
        Me.lstListOfUriPrefix.Size = New System.Drawing.Size(200, 134)
        Me.lstListOfUriPrefix.TabIndex = 4
        '
        'lblPleaseTypeUri
        '
        Me.lblPleaseTypeUri.AutoSize = True
        Me.lblPleaseTypeUri.Location = New System.Drawing.Point(225, 95)
        Me.lblPleaseTypeUri.Name = "lblPleaseTypeUri"
        Me.lblPleaseTypeUri.Size = New System.Drawing.Size(136, 13)
        Me.lblPleaseTypeUri.TabIndex = 5
        Me.lblPleaseTypeUri.Text = "Please type your Uri :"
        '
        'txtNdefMessageUri
        '
        Me.txtNdefMessageUri.Location = New System.Drawing.Point(225, 113)
        Me.txtNdefMessageUri.Name = "txtNdefMessageUri"
        Me.txtNdefMessageUri.Size = New System.Drawing.Size(365, 20)
        Me.txtNdefMessageUri.TabIndex = 6
        '
        'panNDEFMIME
        '
        Me.panNDEFMIME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFMIME.Controls.Add(Me.Label7)
        Me.panNDEFMIME.Controls.Add(Me.Label9)
        Me.panNDEFMIME.Controls.Add(Me.cboMIMEtype)
        Me.panNDEFMIME.Controls.Add(Me.Label18)
        Me.panNDEFMIME.Controls.Add(Me.txtMIMEmessage)
        Me.panNDEFMIME.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFMIME.Name = "panNDEFMIME"
        Me.panNDEFMIME.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFMIME.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "MIME MEDIA RECORD"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "MIME type :"
        '
        'cboMIMEtype
        '
        Me.cboMIMEtype.FormattingEnabled = True
        Me.cboMIMEtype.Location = New System.Drawing.Point(100, 42)
        Me.cboMIMEtype.Name = "cboMIMEtype"
        Me.cboMIMEtype.Size = New System.Drawing.Size(400, 21)
        Me.cboMIMEtype.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Message :"
        '
        'txtMIMEmessage
        '
        Me.txtMIMEmessage.Location = New System.Drawing.Point(100, 77)
        Me.txtMIMEmessage.Multiline = True
        Me.txtMIMEmessage.Name = "txtMIMEmessage"
        Me.txtMIMEmessage.Size = New System.Drawing.Size(490, 130)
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
        Me.panNDEFMIMEvarious.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFMIMEvarious.Name = "panNDEFMIMEvarious"
        Me.panNDEFMIMEvarious.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFMIMEvarious.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "MIME VARIOUS / EXTERNAL TYPE RECORD"
        '
        'rdbTNF_MIME
        '
        Me.rdbTNF_MIME.AutoSize = True
        Me.rdbTNF_MIME.Checked = True
        Me.rdbTNF_MIME.Location = New System.Drawing.Point(100, 38)
        Me.rdbTNF_MIME.Name = "rdbTNF_MIME"
        Me.rdbTNF_MIME.Size = New System.Drawing.Size(75, 17)
        Me.rdbTNF_MIME.TabIndex = 1
        Me.rdbTNF_MIME.TabStop = True
        Me.rdbTNF_MIME.Text = "MIME type"
        Me.rdbTNF_MIME.UseVisualStyleBackColor = True
        '
        'rdbTNF_EXTERNAL
        '
        Me.rdbTNF_EXTERNAL.AutoSize = True
        Me.rdbTNF_EXTERNAL.Location = New System.Drawing.Point(250, 38)
        Me.rdbTNF_EXTERNAL.Name = "rdbTNF_EXTERNAL"
        Me.rdbTNF_EXTERNAL.Size = New System.Drawing.Size(99, 17)
        Me.rdbTNF_EXTERNAL.TabIndex = 2
        Me.rdbTNF_EXTERNAL.TabStop = True
        Me.rdbTNF_EXTERNAL.Text = "External type"
        Me.rdbTNF_EXTERNAL.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Type :"
        '
        'txtMIMEvarioustype
        '
        Me.txtMIMEvarioustype.Location = New System.Drawing.Point(100, 67)
        Me.txtMIMEvarioustype.Name = "txtMIMEvarioustype"
        Me.txtMIMEvarioustype.Size = New System.Drawing.Size(490, 20)
        Me.txtMIMEvarioustype.TabIndex = 4
        '
        'lblMIMEvariousmessage
        '
        Me.lblMIMEvariousmessage.AutoSize = True
        Me.lblMIMEvariousmessage.Location = New System.Drawing.Point(10, 100)
        Me.lblMIMEvariousmessage.Name = "lblMIMEvariousmessage"
        Me.lblMIMEvariousmessage.Size = New System.Drawing.Size(57, 13)
        Me.lblMIMEvariousmessage.TabIndex = 5
        Me.lblMIMEvariousmessage.Text = "Message :"
        '
        'txtMIMEvariousMessage
        '
        Me.txtMIMEvariousMessage.Location = New System.Drawing.Point(100, 97)
        Me.txtMIMEvariousMessage.Multiline = True
        Me.txtMIMEvariousMessage.Name = "txtMIMEvariousMessage"
        Me.txtMIMEvariousMessage.Size = New System.Drawing.Size(490, 120)
        Me.txtMIMEvariousMessage.TabIndex = 6
        '
        'panNDEFproprietary
        '
        Me.panNDEFproprietary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFproprietary.Controls.Add(Me.lblNDEFproprietary)
        Me.panNDEFproprietary.Controls.Add(Me.lblNDEFproprietaryWarning)
        Me.panNDEFproprietary.Controls.Add(Me.txtBINARYmessage)
        Me.panNDEFproprietary.Location = New System.Drawing.Point(204, 15)
        Me.panNDEFproprietary.Name = "panNDEFproprietary"
        Me.panNDEFproprietary.Size = New System.Drawing.Size(700, 300)
        Me.panNDEFproprietary.TabIndex = 10
        '
        'lblNDEFproprietary
        '
        Me.lblNDEFproprietary.AutoSize = True
        Me.lblNDEFproprietary.Location = New System.Drawing.Point(10, 10)
        Me.lblNDEFproprietary.Name = "lblNDEFproprietary"
        Me.lblNDEFproprietary.Size = New System.Drawing.Size(112, 13)
        Me.lblNDEFproprietary.TabIndex = 0
        Me.lblNDEFproprietary.Text = "PROPRIETARY RECORD"
        '
        'lblNDEFproprietaryWarning
        '
        Me.lblNDEFproprietaryWarning.AutoSize = True
        Me.lblNDEFproprietaryWarning.Location = New System.Drawing.Point(10, 35)
        Me.lblNDEFproprietaryWarning.Name = "lblNDEFproprietaryWarning"
        Me.lblNDEFproprietaryWarning.Size = New System.Drawing.Size(319, 13)
        Me.lblNDEFproprietaryWarning.TabIndex = 1
        Me.lblNDEFproprietaryWarning.Text = "Warning : type the binary data as hexadecimal digits"
        '
        'txtBINARYmessage
        '
        Me.txtBINARYmessage.Location = New System.Drawing.Point(10, 60)
        Me.txtBINARYmessage.Multiline = True
        Me.txtBINARYmessage.Name = "txtBINARYmessage"
        Me.txtBINARYmessage.Size = New System.Drawing.Size(580, 180)
        Me.txtBINARYmessage.TabIndex = 2
    End Sub

End Class
