Partial Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_X_NUCLEO_NFC04A1_UI))
        '
        'rdbNDEFformatSmartPoster
        '
        Me.rdbNDEFformatSmartPoster.Location = New System.Drawing.Point(13, 54)
        Me.rdbNDEFformatSmartPoster.Name = "rdbNDEFformatSmartPoster"
        Me.rdbNDEFformatSmartPoster.Size = New System.Drawing.Size(92, 19)
        Me.rdbNDEFformatSmartPoster.TabIndex = 2
        Me.rdbNDEFformatSmartPoster.TabStop = True
        Me.rdbNDEFformatSmartPoster.Text = "SmartPoster"
        Me.rdbNDEFformatSmartPoster.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatUri
        '
        Me.rdbNDEFformatUri.AutoSize = True
        Me.rdbNDEFformatUri.Location = New System.Drawing.Point(13, 31)
        Me.rdbNDEFformatUri.Name = "rdbNDEFformatUri"
        Me.rdbNDEFformatUri.Size = New System.Drawing.Size(42, 19)
        Me.rdbNDEFformatUri.TabIndex = 1
        Me.rdbNDEFformatUri.TabStop = True
        Me.rdbNDEFformatUri.Text = "Uri"
        Me.rdbNDEFformatUri.UseVisualStyleBackColor = True
        '
        'rdbNDEFformatText
        '
        Me.rdbNDEFformatText.AutoSize = True
        Me.rdbNDEFformatText.Location = New System.Drawing.Point(13, 8)
        Me.rdbNDEFformatText.Name = "rdbNDEFformatText"
        Me.rdbNDEFformatText.Size = New System.Drawing.Size(46, 19)
        Me.rdbNDEFformatText.TabIndex = 0
        Me.rdbNDEFformatText.TabStop = True
        Me.rdbNDEFformatText.Text = "Text"
        Me.rdbNDEFformatText.UseVisualStyleBackColor = True
        '
        'butAddRecordToNDEFfile
        '
        Me.butAddRecordToNDEFfile.Location = New System.Drawing.Point(6, 220)
        Me.butAddRecordToNDEFfile.Name = "butAddRecordToNDEFfile"
        Me.butAddRecordToNDEFfile.Size = New System.Drawing.Size(171, 43)
        Me.butAddRecordToNDEFfile.TabIndex = 40
        Me.butAddRecordToNDEFfile.Text = "Create NDEF Message with selected record"
        Me.butAddRecordToNDEFfile.UseVisualStyleBackColor = True
        Me.butAddRecordToNDEFfile.Visible = False
        '
        'butViewNDEFfile2Write
        '
        Me.butViewNDEFfile2Write.Location = New System.Drawing.Point(9, 278)
        Me.butViewNDEFfile2Write.Name = "butViewNDEFfile2Write"
        Me.butViewNDEFfile2Write.Size = New System.Drawing.Size(165, 43)
        Me.butViewNDEFfile2Write.TabIndex = 41
        Me.butViewNDEFfile2Write.Text = "View prepared NDEF Message"
        Me.butViewNDEFfile2Write.UseVisualStyleBackColor = True
        Me.butViewNDEFfile2Write.Visible = False
        '
        'butReturnToMessagePreparation
        '
        Me.butReturnToMessagePreparation.Location = New System.Drawing.Point(8, 278)
        Me.butReturnToMessagePreparation.Name = "butReturnToMessagePreparation"
        Me.butReturnToMessagePreparation.Size = New System.Drawing.Size(166, 43)
        Me.butReturnToMessagePreparation.TabIndex = 59
        Me.butReturnToMessagePreparation.Text = "RETURN TO MESSAGE PREPARATION"
        Me.butReturnToMessagePreparation.UseVisualStyleBackColor = True
        Me.butReturnToMessagePreparation.Visible = False
        '
        'tabWriteNDEFfile
        '
        Me.tabWriteNDEFfile.Controls.Add(Me.panNDEFpreparation)
        Me.tabWriteNDEFfile.Location = New System.Drawing.Point(4, 24)
        Me.tabWriteNDEFfile.Name = "tabWriteNDEFfile"
        Me.tabWriteNDEFfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWriteNDEFfile.Size = New System.Drawing.Size(1119, 380)
        Me.tabWriteNDEFfile.TabIndex = 15
        Me.tabWriteNDEFfile.Text = "WRITE NDEF MSG"
        Me.tabWriteNDEFfile.UseVisualStyleBackColor = True
        '
        'panNDEFpreparation
        '
        Me.panNDEFpreparation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFpreparation.Controls.Add(Me.butReturn2NDEFMessage)
        Me.panNDEFpreparation.Controls.Add(Me.butWriteMultiNdefRecords)
        Me.panNDEFpreparation.Controls.Add(Me.butClearNDEFMessage)
        Me.panNDEFpreparation.Controls.Add(Me.rtfMultiNdefRecords)
        Me.panNDEFpreparation.Location = New System.Drawing.Point(6, 6)
        Me.panNDEFpreparation.Name = "panNDEFpreparation"
        Me.panNDEFpreparation.Size = New System.Drawing.Size(900, 311)
        Me.panNDEFpreparation.TabIndex = 55
        '
        'butReturn2NDEFMessage
        '
        Me.butReturn2NDEFMessage.Location = New System.Drawing.Point(17, 237)
        Me.butReturn2NDEFMessage.Name = "butReturn2NDEFMessage"
        Me.butReturn2NDEFMessage.Size = New System.Drawing.Size(124, 57)
        Me.butReturn2NDEFMessage.TabIndex = 59
        Me.butReturn2NDEFMessage.Text = "Go back  to prepare  NDEF Message user interface"
        Me.butReturn2NDEFMessage.UseVisualStyleBackColor = True
        '
        'butWriteMultiNdefRecords
        '
        Me.butWriteMultiNdefRecords.Location = New System.Drawing.Point(17, 15)
        Me.butWriteMultiNdefRecords.Name = "butWriteMultiNdefRecords"
        Me.butWriteMultiNdefRecords.Size = New System.Drawing.Size(124, 71)
        Me.butWriteMultiNdefRecords.TabIndex = 58
        Me.butWriteMultiNdefRecords.Text = "Write NDEF Message to your tag"
        Me.butWriteMultiNdefRecords.UseVisualStyleBackColor = True
        '
        'butClearNDEFMessage
        '
        Me.butClearNDEFMessage.Location = New System.Drawing.Point(17, 120)
        Me.butClearNDEFMessage.Name = "butClearNDEFMessage"
        Me.butClearNDEFMessage.Size = New System.Drawing.Size(124, 65)
        Me.butClearNDEFMessage.TabIndex = 57
        Me.butClearNDEFMessage.Text = "Clear Prepared NDEF Message"
        Me.butClearNDEFMessage.UseVisualStyleBackColor = True
        '
        'rtfMultiNdefRecords
        '
        Me.rtfMultiNdefRecords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtfMultiNdefRecords.Location = New System.Drawing.Point(165, 14)
        Me.rtfMultiNdefRecords.Name = "rtfMultiNdefRecords"
        Me.rtfMultiNdefRecords.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtfMultiNdefRecords.Size = New System.Drawing.Size(624, 280)
        Me.rtfMultiNdefRecords.TabIndex = 35
        Me.rtfMultiNdefRecords.Text = ""
        Me.rtfMultiNdefRecords.WordWrap = False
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
        'panI2CcommunicationStatus
        '
        Me.panI2CcommunicationStatus.BackColor = System.Drawing.Color.Transparent
        Me.panI2CcommunicationStatus.Controls.Add(Me.lblI2CcommunicationStatus)
        Me.panI2CcommunicationStatus.Controls.Add(Me.lblI2Ccommunication)
        Me.panI2CcommunicationStatus.Location = New System.Drawing.Point(12, 422)
        Me.panI2CcommunicationStatus.Name = "panI2CcommunicationStatus"
        Me.panI2CcommunicationStatus.Size = New System.Drawing.Size(1087, 22)
        Me.panI2CcommunicationStatus.TabIndex = 90
        '
        'lblI2CcommunicationStatus
        '
        Me.lblI2CcommunicationStatus.AutoSize = True
        Me.lblI2CcommunicationStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblI2CcommunicationStatus.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI2CcommunicationStatus.Location = New System.Drawing.Point(184, 1)
        Me.lblI2CcommunicationStatus.Name = "lblI2CcommunicationStatus"
        Me.lblI2CcommunicationStatus.Size = New System.Drawing.Size(0, 15)
        Me.lblI2CcommunicationStatus.TabIndex = 67
        '
        'lblI2Ccommunication
        '
        Me.lblI2Ccommunication.AutoSize = True
        Me.lblI2Ccommunication.BackColor = System.Drawing.Color.Transparent
        Me.lblI2Ccommunication.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI2Ccommunication.Location = New System.Drawing.Point(3, 1)
        Me.lblI2Ccommunication.Name = "lblI2Ccommunication"
        Me.lblI2Ccommunication.Size = New System.Drawing.Size(175, 15)
        Me.lblI2Ccommunication.TabIndex = 66
        Me.lblI2Ccommunication.Text = "I2C COMMUNICATION STATUS : "
        '
        'frm_X_NUCLEO_NFC04A1_UI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 446)
        Me.Controls.Add(Me.panI2CcommunicationStatus)
        Me.Controls.Add(Me.tabAREAs)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_X_NUCLEO_NFC04A1_UI"
        Me.Text = "X-NUCLEO-NFC04A1 USER NTERFACE"
        Me.tabAREAs.ResumeLayout(False)
        Me.tabEEPROM.ResumeLayout(False)
        Me.panWriteDataEEPROM.ResumeLayout(False)
        Me.panWriteDataEEPROM.PerformLayout()
        Me.panEEPROM.ResumeLayout(False)
        Me.panEEPROM.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tabFTM.ResumeLayout(False)
        Me.tabFTM.PerformLayout()
        Me.panWriteDataMBdynReg.ResumeLayout(False)
        Me.panWriteDataMBdynReg.PerformLayout()
        CType(Me.gridDynamicRegister_MB_CTRL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFTM.ResumeLayout(False)
        Me.panFTM.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.panWriteDataFTM.ResumeLayout(False)
        Me.panWriteDataFTM.PerformLayout()
        Me.tabStaticRegisters.ResumeLayout(False)
        Me.panWriteDataStaticREGISTER.ResumeLayout(False)
        Me.panWriteDataStaticREGISTER.PerformLayout()
        CType(Me.gridStaticREGISTERSbits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictStaticREGISTERSarrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panStaticREGISTERS.ResumeLayout(False)
        Me.panStaticREGISTERS.PerformLayout()
        CType(Me.gridStaticREGISTERS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDynamicRegisters.ResumeLayout(False)
        Me.panWriteDataDynamicREGISTER.ResumeLayout(False)
        Me.panWriteDataDynamicREGISTER.PerformLayout()
        Me.panDynamicREGISTERS.ResumeLayout(False)
        Me.panDynamicREGISTERS.PerformLayout()
        CType(Me.pictDynamicREGISTERSarrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDynamicREGISTERSbits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDynamicREGISTERS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStaticRegistersRFinfos.ResumeLayout(False)
        Me.panRFINFOS.ResumeLayout(False)
        CType(Me.gridStaticREGISERTSRFInfos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPasswordManagement.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.pictDynamicREGISTERSarrow_PASSWORD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDynamicREGISTERSbits_I2CSSO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDynamicREGISTERS_PASSWORD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPresentWriteDataPASSWORD.ResumeLayout(False)
        Me.panPresentWriteDataPASSWORD.PerformLayout()
        Me.panPASSWORD.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCCfile.ResumeLayout(False)
        Me.tabCCfile.PerformLayout()
        Me.panCCFileBlock0.ResumeLayout(False)
        Me.panCCFileBlock0.PerformLayout()
        CType(Me.pictCCfile_Block1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictCCfile_Block0_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictCCfile_Block0_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictCCfile_Block0_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReadNDEFfile.ResumeLayout(False)
        Me.tabReadNDEFfile.PerformLayout()
        Me.tabPrepareNDEFfile.ResumeLayout(False)
        Me.panNDEFMIME.ResumeLayout(False)
        Me.panNDEFMIME.PerformLayout()
        Me.panNDEFTextUriSmartPoster.ResumeLayout(False)
        Me.panNDEFTextUriSmartPoster.PerformLayout()
        Me.panNDEFBTPairing.ResumeLayout(False)
        Me.panNDEFBTPairing.PerformLayout()
        Me.panNDEFproprietary.ResumeLayout(False)
        Me.panNDEFproprietary.PerformLayout()
        Me.panNDEFvcard.ResumeLayout(False)
        Me.panNDEFvcard.PerformLayout()
        Me.panNDEFMIMEvarious.ResumeLayout(False)
        Me.panNDEFMIMEvarious.PerformLayout()
        Me.panNDEFformatOptions.ResumeLayout(False)
        Me.panNDEFformatOptions.PerformLayout()
        Me.tabWriteNDEFfile.ResumeLayout(False)
        Me.panNDEFpreparation.ResumeLayout(False)
        Me.panI2CcommunicationStatus.ResumeLayout(False)
        Me.panI2CcommunicationStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
