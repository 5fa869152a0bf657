Partial Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_X_NUCLEO_NFC04A1_UI))
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 150
        '
        'tabPasswordManagement
        '
        Me.tabPasswordManagement.Controls.Add(Me.Panel3)
        Me.tabPasswordManagement.Controls.Add(Me.Panel2)
        Me.tabPasswordManagement.Controls.Add(Me.Panel1)
        Me.tabPasswordManagement.Controls.Add(Me.PictureBox3)
        Me.tabPasswordManagement.Location = New System.Drawing.Point(4, 24)
        Me.tabPasswordManagement.Name = "tabPasswordManagement"
        Me.tabPasswordManagement.Size = New System.Drawing.Size(1119, 380)
        Me.tabPasswordManagement.TabIndex = 7
        Me.tabPasswordManagement.Text = "PASSWORD GPO LPD"
        Me.tabPasswordManagement.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.butDynamicREGISTERSread_I2CSSO)
        Me.Panel3.Controls.Add(Me.pictDynamicREGISTERSarrow_PASSWORD)
        Me.Panel3.Controls.Add(Me.gridDynamicREGISTERSbits_I2CSSO)
        Me.Panel3.Controls.Add(Me.gridDynamicREGISTERS_PASSWORD)
        Me.Panel3.Controls.Add(Me.panPresentWriteDataPASSWORD)
        Me.Panel3.Controls.Add(Me.panPASSWORD)
        Me.Panel3.Location = New System.Drawing.Point(15, 14)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(786, 354)
        Me.Panel3.TabIndex = 92
        '
        'butDynamicREGISTERSread_I2CSSO
        '
        Me.butDynamicREGISTERSread_I2CSSO.Location = New System.Drawing.Point(10, 141)
        Me.butDynamicREGISTERSread_I2CSSO.Name = "butDynamicREGISTERSread_I2CSSO"
        Me.butDynamicREGISTERSread_I2CSSO.Size = New System.Drawing.Size(133, 66)
        Me.butDynamicREGISTERSread_I2CSSO.TabIndex = 92
        Me.butDynamicREGISTERSread_I2CSSO.Text = "Read I2C_SSO_Dyn"
        Me.butDynamicREGISTERSread_I2CSSO.UseVisualStyleBackColor = True
        '
        'pictDynamicREGISTERSarrow_PASSWORD
        '
        Me.pictDynamicREGISTERSarrow_PASSWORD.Image = CType(resources.GetObject("pictDynamicREGISTERSarrow_PASSWORD.Image"), System.Drawing.Image)
        Me.pictDynamicREGISTERSarrow_PASSWORD.Location = New System.Drawing.Point(422, 141)
        Me.pictDynamicREGISTERSarrow_PASSWORD.Name = "pictDynamicREGISTERSarrow_PASSWORD"
        Me.pictDynamicREGISTERSarrow_PASSWORD.Size = New System.Drawing.Size(85, 29)
        Me.pictDynamicREGISTERSarrow_PASSWORD.TabIndex = 91
        Me.pictDynamicREGISTERSarrow_PASSWORD.TabStop = False
        Me.pictDynamicREGISTERSarrow_PASSWORD.Visible = False
        '
        'gridDynamicREGISTERSbits_I2CSSO
        '
        Me.gridDynamicREGISTERSbits_I2CSSO.AllowUserToAddRows = False
        Me.gridDynamicREGISTERSbits_I2CSSO.AllowUserToDeleteRows = False
        Me.gridDynamicREGISTERSbits_I2CSSO.AllowUserToResizeColumns = False
        Me.gridDynamicREGISTERSbits_I2CSSO.AllowUserToResizeRows = False
        Me.gridDynamicREGISTERSbits_I2CSSO.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gridDynamicREGISTERSbits_I2CSSO.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gridDynamicREGISTERSbits_I2CSSO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridDynamicREGISTERSbits_I2CSSO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17})
        Me.gridDynamicREGISTERSbits_I2CSSO.Enabled = False
        Me.gridDynamicREGISTERSbits_I2CSSO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gridDynamicREGISTERSbits_I2CSSO.Location = New System.Drawing.Point(513, 141)
        Me.gridDynamicREGISTERSbits_I2CSSO.MultiSelect = False
        Me.gridDynamicREGISTERSbits_I2CSSO.Name = "gridDynamicREGISTERSbits_I2CSSO"
        Me.gridDynamicREGISTERSbits_I2CSSO.ReadOnly = True
        Me.gridDynamicREGISTERSbits_I2CSSO.RowHeadersVisible = False
        Me.gridDynamicREGISTERSbits_I2CSSO.RowHeadersWidth = 80
        Me.gridDynamicREGISTERSbits_I2CSSO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDynamicREGISTERSbits_I2CSSO.Size = New System.Drawing.Size(263, 201)
        Me.gridDynamicREGISTERSbits_I2CSSO.TabIndex = 90
        Me.gridDynamicREGISTERSbits_I2CSSO.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Bit"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 60
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 120
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 80
        '
        'gridDynamicREGISTERS_PASSWORD
        '
        Me.gridDynamicREGISTERS_PASSWORD.AllowUserToAddRows = False
        Me.gridDynamicREGISTERS_PASSWORD.AllowUserToDeleteRows = False
        Me.gridDynamicREGISTERS_PASSWORD.AllowUserToResizeColumns = False
        Me.gridDynamicREGISTERS_PASSWORD.AllowUserToResizeRows = False
        Me.gridDynamicREGISTERS_PASSWORD.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gridDynamicREGISTERS_PASSWORD.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gridDynamicREGISTERS_PASSWORD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridDynamicREGISTERS_PASSWORD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20})
        Me.gridDynamicREGISTERS_PASSWORD.Enabled = False
        Me.gridDynamicREGISTERS_PASSWORD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gridDynamicREGISTERS_PASSWORD.Location = New System.Drawing.Point(153, 141)
        Me.gridDynamicREGISTERS_PASSWORD.MultiSelect = False
        Me.gridDynamicREGISTERS_PASSWORD.Name = "gridDynamicREGISTERS_PASSWORD"
        Me.gridDynamicREGISTERS_PASSWORD.ReadOnly = True
        Me.gridDynamicREGISTERS_PASSWORD.RowHeadersVisible = False
        Me.gridDynamicREGISTERS_PASSWORD.RowHeadersWidth = 80
        Me.gridDynamicREGISTERS_PASSWORD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDynamicREGISTERS_PASSWORD.Size = New System.Drawing.Size(263, 47)
        Me.gridDynamicREGISTERS_PASSWORD.TabIndex = 89
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 80
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 80
        '
        'panPresentWriteDataPASSWORD
        '
        Me.panPresentWriteDataPASSWORD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panPresentWriteDataPASSWORD.Controls.Add(Me.butPresentPASSWORD)
        Me.panPresentWriteDataPASSWORD.Controls.Add(Me.lblAutoFillPASSWORD)
        Me.panPresentWriteDataPASSWORD.Controls.Add(Me.mskFillPASSWORD)
        Me.panPresentWriteDataPASSWORD.Controls.Add(Me.butCancelPresentWritePASSWORD)
        Me.panPresentWriteDataPASSWORD.Controls.Add(Me.butWritePASSWORD)
        Me.panPresentWriteDataPASSWORD.Controls.Add(Me.PWDataPASSWORD_0)
        Me.panPresentWriteDataPASSWORD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panPresentWriteDataPASSWORD.Location = New System.Drawing.Point(187, 10)
        Me.panPresentWriteDataPASSWORD.Name = "panPresentWriteDataPASSWORD"
        Me.panPresentWriteDataPASSWORD.Size = New System.Drawing.Size(355, 86)
        Me.panPresentWriteDataPASSWORD.TabIndex = 88
        Me.panPresentWriteDataPASSWORD.Visible = False
        '
        'butPresentPASSWORD
        '
        Me.butPresentPASSWORD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPresentPASSWORD.Location = New System.Drawing.Point(115, 41)
        Me.butPresentPASSWORD.Name = "butPresentPASSWORD"
        Me.butPresentPASSWORD.Size = New System.Drawing.Size(120, 33)
        Me.butPresentPASSWORD.TabIndex = 66
        Me.butPresentPASSWORD.Text = "Present"
        Me.butPresentPASSWORD.UseVisualStyleBackColor = True
        '
        'lblAutoFillPASSWORD
        '
        Me.lblAutoFillPASSWORD.AutoSize = True
        Me.lblAutoFillPASSWORD.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoFillPASSWORD.Location = New System.Drawing.Point(250, 60)
        Me.lblAutoFillPASSWORD.Name = "lblAutoFillPASSWORD"
        Me.lblAutoFillPASSWORD.Size = New System.Drawing.Size(52, 15)
        Me.lblAutoFillPASSWORD.TabIndex = 65
        Me.lblAutoFillPASSWORD.Text = "Fill with"
        '
        'mskFillPASSWORD
        '
        Me.mskFillPASSWORD.Location = New System.Drawing.Point(297, 53)
        Me.mskFillPASSWORD.Mask = ">AA"
        Me.mskFillPASSWORD.Name = "mskFillPASSWORD"
        Me.mskFillPASSWORD.Size = New System.Drawing.Size(30, 23)
        Me.mskFillPASSWORD.TabIndex = 65
        Me.mskFillPASSWORD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butCancelPresentWritePASSWORD
        '
        Me.butCancelPresentWritePASSWORD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancelPresentWritePASSWORD.Location = New System.Drawing.Point(15, 40)
        Me.butCancelPresentWritePASSWORD.Name = "butCancelPresentWritePASSWORD"
        Me.butCancelPresentWritePASSWORD.Size = New System.Drawing.Size(87, 33)
        Me.butCancelPresentWritePASSWORD.TabIndex = 62
        Me.butCancelPresentWritePASSWORD.Text = "Cancel"
        Me.butCancelPresentWritePASSWORD.UseVisualStyleBackColor = True
        '
        'butWritePASSWORD
        '
        Me.butWritePASSWORD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butWritePASSWORD.Location = New System.Drawing.Point(115, 40)
        Me.butWritePASSWORD.Name = "butWritePASSWORD"
        Me.butWritePASSWORD.Size = New System.Drawing.Size(120, 35)
        Me.butWritePASSWORD.TabIndex = 63
        Me.butWritePASSWORD.Text = "Write"
        Me.butWritePASSWORD.UseVisualStyleBackColor = True
        '
        'PWDataPASSWORD_0
        '
        Me.PWDataPASSWORD_0.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataPASSWORD_0.Location = New System.Drawing.Point(15, 3)
        Me.PWDataPASSWORD_0.Mask = ">&& && && && && && && &&"
        Me.PWDataPASSWORD_0.Name = "PWDataPASSWORD_0"
        Me.PWDataPASSWORD_0.Size = New System.Drawing.Size(187, 22)
        Me.PWDataPASSWORD_0.TabIndex = 44
        '
        'panPASSWORD
        '
        Me.panPASSWORD.Controls.Add(Me.butDisplayPresentPASSWORD)
        Me.panPASSWORD.Controls.Add(Me.butDisplayWritePASSWORD)
        Me.panPASSWORD.Location = New System.Drawing.Point(10, 10)
        Me.panPASSWORD.Name = "panPASSWORD"
        Me.panPASSWORD.Size = New System.Drawing.Size(148, 114)
        Me.panPASSWORD.TabIndex = 87
        '
        'butDisplayPresentPASSWORD
        '
        Me.butDisplayPresentPASSWORD.Location = New System.Drawing.Point(15, 20)
        Me.butDisplayPresentPASSWORD.Name = "butDisplayPresentPASSWORD"
        Me.butDisplayPresentPASSWORD.Size = New System.Drawing.Size(118, 33)
        Me.butDisplayPresentPASSWORD.TabIndex = 42
        Me.butDisplayPresentPASSWORD.Text = "Present Password"
        Me.butDisplayPresentPASSWORD.UseVisualStyleBackColor = True
        '
        'butDisplayWritePASSWORD
        '
        Me.butDisplayWritePASSWORD.Location = New System.Drawing.Point(15, 66)
        Me.butDisplayWritePASSWORD.Name = "butDisplayWritePASSWORD"
        Me.butDisplayWritePASSWORD.Size = New System.Drawing.Size(118, 36)
        Me.butDisplayWritePASSWORD.TabIndex = 40
        Me.butDisplayWritePASSWORD.Text = "Write Password"
        Me.butDisplayWritePASSWORD.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblLPD)
        Me.Panel2.Controls.Add(Me.but_SetLPDpin)
        Me.Panel2.Controls.Add(Me.but_ResetLPDpin)
        Me.Panel2.Location = New System.Drawing.Point(817, 125)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(266, 78)
        Me.Panel2.TabIndex = 91
        '
        'lblLPD
        '
        Me.lblLPD.AutoSize = True
        Me.lblLPD.BackColor = System.Drawing.Color.Transparent
        Me.lblLPD.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLPD.Location = New System.Drawing.Point(111, -1)
        Me.lblLPD.Name = "lblLPD"
        Me.lblLPD.Size = New System.Drawing.Size(40, 23)
        Me.lblLPD.TabIndex = 72
        Me.lblLPD.Text = "LPD"
        '
        'but_SetLPDpin
        '
        Me.but_SetLPDpin.Location = New System.Drawing.Point(136, 30)
        Me.but_SetLPDpin.Name = "but_SetLPDpin"
        Me.but_SetLPDpin.Size = New System.Drawing.Size(118, 36)
        Me.but_SetLPDpin.TabIndex = 71
        Me.but_SetLPDpin.Text = "Set LPD pin (1)"
        Me.but_SetLPDpin.UseVisualStyleBackColor = True
        '
        'but_ResetLPDpin
        '
        Me.but_ResetLPDpin.Location = New System.Drawing.Point(12, 30)
        Me.but_ResetLPDpin.Name = "but_ResetLPDpin"
        Me.but_ResetLPDpin.Size = New System.Drawing.Size(118, 36)
        Me.but_ResetLPDpin.TabIndex = 70
        Me.but_ResetLPDpin.Text = "Reset LPD pin (0)"
        Me.but_ResetLPDpin.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblGPO)
        Me.Panel1.Controls.Add(Me.lblGPOpinValue)
        Me.Panel1.Controls.Add(Me.txtGPOpinValue)
        Me.Panel1.Controls.Add(Me.but_ReadGPOpin)
        Me.Panel1.Location = New System.Drawing.Point(817, 14)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(266, 84)
        Me.Panel1.TabIndex = 90
        '
        'lblGPO
        '
        Me.lblGPO.AutoSize = True
        Me.lblGPO.BackColor = System.Drawing.Color.Transparent
        Me.lblGPO.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPO.Location = New System.Drawing.Point(141, 1)
        Me.lblGPO.Name = "lblGPO"
        Me.lblGPO.Size = New System.Drawing.Size(45, 23)
        Me.lblGPO.TabIndex = 68
        Me.lblGPO.Text = "GPO"
        '
        'lblGPOpinValue
        '
        Me.lblGPOpinValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGPOpinValue.AutoSize = True
        Me.lblGPOpinValue.BackColor = System.Drawing.Color.Transparent
        Me.lblGPOpinValue.Location = New System.Drawing.Point(136, 48)
        Me.lblGPOpinValue.Name = "lblGPOpinValue"
        Me.lblGPOpinValue.Size = New System.Drawing.Size(85, 15)
        Me.lblGPOpinValue.TabIndex = 67
        Me.lblGPOpinValue.Text = "GPO pin value"
        '
        'txtGPOpinValue
        '
        Me.txtGPOpinValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtGPOpinValue.Enabled = False
        Me.txtGPOpinValue.Location = New System.Drawing.Point(227, 40)
        Me.txtGPOpinValue.MaxLength = 1
        Me.txtGPOpinValue.Name = "txtGPOpinValue"
        Me.txtGPOpinValue.Size = New System.Drawing.Size(29, 23)
        Me.txtGPOpinValue.TabIndex = 66
        Me.txtGPOpinValue.Text = "0"
        Me.txtGPOpinValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'but_ReadGPOpin
        '
        Me.but_ReadGPOpin.Location = New System.Drawing.Point(12, 30)
        Me.but_ReadGPOpin.Name = "but_ReadGPOpin"
        Me.but_ReadGPOpin.Size = New System.Drawing.Size(118, 33)
        Me.but_ReadGPOpin.TabIndex = 42
        Me.but_ReadGPOpin.Text = "Read GPO pin"
        Me.but_ReadGPOpin.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(951, 291)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(105, 77)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 89
        Me.PictureBox3.TabStop = False
        '
        'tabSeparator
        '
        Me.tabSeparator.Location = New System.Drawing.Point(4, 24)
        Me.tabSeparator.Name = "tabSeparator"
        Me.tabSeparator.Size = New System.Drawing.Size(1119, 380)
        Me.tabSeparator.TabIndex = 14
        Me.tabSeparator.UseVisualStyleBackColor = True
        '
        'tabCCfile
        '
        Me.tabCCfile.Controls.Add(Me.panCCFileBlock0)
        Me.tabCCfile.Controls.Add(Me.Label26)
        Me.tabCCfile.Controls.Add(Me.butWriteCCfile)
        Me.tabCCfile.Controls.Add(Me.butCCfile)
        Me.tabCCfile.Location = New System.Drawing.Point(4, 24)
        Me.tabCCfile.Name = "tabCCfile"
        Me.tabCCfile.Size = New System.Drawing.Size(1119, 380)
        Me.tabCCfile.TabIndex = 13
        Me.tabCCfile.Text = "EDIT CC FILE"
        Me.tabCCfile.UseVisualStyleBackColor = True
        '
        'panCCFileBlock0
        '
        Me.panCCFileBlock0.Controls.Add(Me.pictCCfile_Block1)
        Me.panCCFileBlock0.Controls.Add(Me.pictCCfile_Block0_3)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte67_2)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte67_1)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte67_0)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte5_RFU)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte4_RFU)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte7)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte7)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte6)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte6)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte5)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte5)
        Me.panCCFileBlock0.Controls.Add(Me.lblByte4)
        Me.panCCFileBlock0.Controls.Add(Me.lblBlock1)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte4)
        Me.panCCFileBlock0.Controls.Add(Me.chkUse8BytesCCFile)
        Me.panCCFileBlock0.Controls.Add(Me.chkCCFileByte3Bit0)
        Me.panCCFileBlock0.Controls.Add(Me.chkCCFileByte3Bit3)
        Me.panCCFileBlock0.Controls.Add(Me.chkCCFileByte3Bit4)
        Me.panCCFileBlock0.Controls.Add(Me.rdbUseEXTENDEDCommands)
        Me.panCCFileBlock0.Controls.Add(Me.rdbUseSTDCommands)
        Me.panCCFileBlock0.Controls.Add(Me.Label24)
        Me.panCCFileBlock0.Controls.Add(Me.Label23)
        Me.panCCFileBlock0.Controls.Add(Me.Label22)
        Me.panCCFileBlock0.Controls.Add(Me.Label21)
        Me.panCCFileBlock0.Controls.Add(Me.Label20)
        Me.panCCFileBlock0.Controls.Add(Me.Label18)
        Me.panCCFileBlock0.Controls.Add(Me.Label10)
        Me.panCCFileBlock0.Controls.Add(Me.Label9)
        Me.panCCFileBlock0.Controls.Add(Me.Label8)
        Me.panCCFileBlock0.Controls.Add(Me.Label7)
        Me.panCCFileBlock0.Controls.Add(Me.Label6)
        Me.panCCFileBlock0.Controls.Add(Me.Label5)
        Me.panCCFileBlock0.Controls.Add(Me.lblCCFileByte3)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte3)
        Me.panCCFileBlock0.Controls.Add(Me.lblCCFileByte2)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte2)
        Me.panCCFileBlock0.Controls.Add(Me.lblCCFileByte1)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte1)
        Me.panCCFileBlock0.Controls.Add(Me.lblCCFileByte0)
        Me.panCCFileBlock0.Controls.Add(Me.Label4)
        Me.panCCFileBlock0.Controls.Add(Me.txtCCFileByte0)
        Me.panCCFileBlock0.Controls.Add(Me.pictCCfile_Block0_1)
        Me.panCCFileBlock0.Controls.Add(Me.pictCCfile_Block0_2)
        Me.panCCFileBlock0.Location = New System.Drawing.Point(3, 3)
        Me.panCCFileBlock0.Name = "panCCFileBlock0"
        Me.panCCFileBlock0.Size = New System.Drawing.Size(1064, 318)
        Me.panCCFileBlock0.TabIndex = 60
        '
        'pictCCfile_Block1
        '
        Me.pictCCfile_Block1.Image = CType(resources.GetObject("pictCCfile_Block1.Image"), System.Drawing.Image)
        Me.pictCCfile_Block1.Location = New System.Drawing.Point(778, 63)
        Me.pictCCfile_Block1.Name = "pictCCfile_Block1"
        Me.pictCCfile_Block1.Size = New System.Drawing.Size(149, 32)
        Me.pictCCfile_Block1.TabIndex = 110
        Me.pictCCfile_Block1.TabStop = False
        Me.pictCCfile_Block1.Visible = False
        '
        'pictCCfile_Block0_3
        '
        Me.pictCCfile_Block0_3.Image = CType(resources.GetObject("pictCCfile_Block0_3.Image"), System.Drawing.Image)
        Me.pictCCfile_Block0_3.Location = New System.Drawing.Point(545, 26)
        Me.pictCCfile_Block0_3.Name = "pictCCfile_Block0_3"
        Me.pictCCfile_Block0_3.Size = New System.Drawing.Size(13, 292)
        Me.pictCCfile_Block0_3.TabIndex = 109
        Me.pictCCfile_Block0_3.TabStop = False
        Me.pictCCfile_Block0_3.Visible = False
        '
        'lblByte67_2
        '
        Me.lblByte67_2.AutoSize = True
        Me.lblByte67_2.BackColor = System.Drawing.Color.Transparent
        Me.lblByte67_2.Location = New System.Drawing.Point(864, 130)
        Me.lblByte67_2.Name = "lblByte67_2"
        Me.lblByte67_2.Size = New System.Drawing.Size(96, 15)
        Me.lblByte67_2.TabIndex = 106
        Me.lblByte67_2.Text = "64Kbit = 0x0400"
        Me.lblByte67_2.Visible = False
        '
        'lblByte67_1
        '
        Me.lblByte67_1.AutoSize = True
        Me.lblByte67_1.BackColor = System.Drawing.Color.Transparent
        Me.lblByte67_1.Location = New System.Drawing.Point(864, 115)
        Me.lblByte67_1.Name = "lblByte67_1"
        Me.lblByte67_1.Size = New System.Drawing.Size(96, 15)
        Me.lblByte67_1.TabIndex = 105
        Me.lblByte67_1.Text = "16Kbit = 0x0100"
        Me.lblByte67_1.Visible = False
        '
        'lblByte67_0
        '
        Me.lblByte67_0.AutoSize = True
        Me.lblByte67_0.BackColor = System.Drawing.Color.Transparent
        Me.lblByte67_0.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblByte67_0.Location = New System.Drawing.Point(864, 98)
        Me.lblByte67_0.Name = "lblByte67_0"
        Me.lblByte67_0.Size = New System.Drawing.Size(55, 15)
        Me.lblByte67_0.TabIndex = 104
        Me.lblByte67_0.Text = "MLEN \ 8"
        Me.lblByte67_0.Visible = False
        '
        'lblByte5_RFU
        '
        Me.lblByte5_RFU.AutoSize = True
        Me.lblByte5_RFU.BackColor = System.Drawing.Color.Transparent
        Me.lblByte5_RFU.Location = New System.Drawing.Point(809, 98)
        Me.lblByte5_RFU.Name = "lblByte5_RFU"
        Me.lblByte5_RFU.Size = New System.Drawing.Size(28, 15)
        Me.lblByte5_RFU.TabIndex = 103
        Me.lblByte5_RFU.Text = "RFU"
        Me.lblByte5_RFU.Visible = False
        '
        'lblByte4_RFU
        '
        Me.lblByte4_RFU.AutoSize = True
        Me.lblByte4_RFU.BackColor = System.Drawing.Color.Transparent
        Me.lblByte4_RFU.Location = New System.Drawing.Point(766, 98)
        Me.lblByte4_RFU.Name = "lblByte4_RFU"
        Me.lblByte4_RFU.Size = New System.Drawing.Size(28, 15)
        Me.lblByte4_RFU.TabIndex = 102
        Me.lblByte4_RFU.Text = "RFU"
        Me.lblByte4_RFU.Visible = False
        '
        'lblByte7
        '
        Me.lblByte7.AutoSize = True
        Me.lblByte7.BackColor = System.Drawing.Color.Transparent
        Me.lblByte7.Location = New System.Drawing.Point(893, 17)
        Me.lblByte7.Name = "lblByte7"
        Me.lblByte7.Size = New System.Drawing.Size(37, 15)
        Me.lblByte7.TabIndex = 101
        Me.lblByte7.Text = "Byte7"
        Me.lblByte7.Visible = False
        '
        'txtCCFileByte7
        '
        Me.txtCCFileByte7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte7.Location = New System.Drawing.Point(894, 35)
        Me.txtCCFileByte7.MaxLength = 2
        Me.txtCCFileByte7.Name = "txtCCFileByte7"
        Me.txtCCFileByte7.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte7.TabIndex = 100
        Me.txtCCFileByte7.Text = "00"
        Me.txtCCFileByte7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCFileByte7.Visible = False
        '
        'lblByte6
        '
        Me.lblByte6.AutoSize = True
        Me.lblByte6.BackColor = System.Drawing.Color.Transparent
        Me.lblByte6.Location = New System.Drawing.Point(848, 17)
        Me.lblByte6.Name = "lblByte6"
        Me.lblByte6.Size = New System.Drawing.Size(37, 15)
        Me.lblByte6.TabIndex = 99
        Me.lblByte6.Text = "Byte6"
        Me.lblByte6.Visible = False
        '
        'txtCCFileByte6
        '
        Me.txtCCFileByte6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte6.Location = New System.Drawing.Point(851, 35)
        Me.txtCCFileByte6.MaxLength = 2
        Me.txtCCFileByte6.Name = "txtCCFileByte6"
        Me.txtCCFileByte6.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte6.TabIndex = 98
        Me.txtCCFileByte6.Text = "00"
        Me.txtCCFileByte6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCFileByte6.Visible = False
        '
        'lblByte5
        '
        Me.lblByte5.AutoSize = True
        Me.lblByte5.BackColor = System.Drawing.Color.Transparent
        Me.lblByte5.Location = New System.Drawing.Point(805, 17)
        Me.lblByte5.Name = "lblByte5"
        Me.lblByte5.Size = New System.Drawing.Size(37, 15)
        Me.lblByte5.TabIndex = 97
        Me.lblByte5.Text = "Byte5"
        Me.lblByte5.Visible = False
        '
        'txtCCFileByte5
        '
        Me.txtCCFileByte5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte5.Location = New System.Drawing.Point(808, 35)
        Me.txtCCFileByte5.MaxLength = 2
        Me.txtCCFileByte5.Name = "txtCCFileByte5"
        Me.txtCCFileByte5.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte5.TabIndex = 96
        Me.txtCCFileByte5.Text = "00"
        Me.txtCCFileByte5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCFileByte5.Visible = False
        '
        'lblByte4
        '
        Me.lblByte4.AutoSize = True
        Me.lblByte4.BackColor = System.Drawing.Color.Transparent
        Me.lblByte4.Location = New System.Drawing.Point(762, 17)
        Me.lblByte4.Name = "lblByte4"
        Me.lblByte4.Size = New System.Drawing.Size(37, 15)
        Me.lblByte4.TabIndex = 95
        Me.lblByte4.Text = "Byte4"
        Me.lblByte4.Visible = False
        '
        'lblBlock1
        '
        Me.lblBlock1.AutoSize = True
        Me.lblBlock1.BackColor = System.Drawing.Color.Transparent
        Me.lblBlock1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBlock1.Location = New System.Drawing.Point(648, 14)
        Me.lblBlock1.Name = "lblBlock1"
        Me.lblBlock1.Size = New System.Drawing.Size(52, 15)
        Me.lblBlock1.TabIndex = 94
        Me.lblBlock1.Text = "BLOCK 1"
        Me.lblBlock1.Visible = False
        '
        'txtCCFileByte4
        '
        Me.txtCCFileByte4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte4.Location = New System.Drawing.Point(765, 35)
        Me.txtCCFileByte4.MaxLength = 2
        Me.txtCCFileByte4.Name = "txtCCFileByte4"
        Me.txtCCFileByte4.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte4.TabIndex = 93
        Me.txtCCFileByte4.Text = "00"
        Me.txtCCFileByte4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCFileByte4.Visible = False
        '
        'chkUse8BytesCCFile
        '
        Me.chkUse8BytesCCFile.AutoSize = True
        Me.chkUse8BytesCCFile.Location = New System.Drawing.Point(357, 10)
        Me.chkUse8BytesCCFile.Name = "chkUse8BytesCCFile"
        Me.chkUse8BytesCCFile.Size = New System.Drawing.Size(195, 19)
        Me.chkUse8BytesCCFile.TabIndex = 92
        Me.chkUse8BytesCCFile.Text = "use 8 bytes Capacity Container"
        Me.chkUse8BytesCCFile.UseVisualStyleBackColor = True
        '
        'chkCCFileByte3Bit0
        '
        Me.chkCCFileByte3Bit0.AutoSize = True
        Me.chkCCFileByte3Bit0.Location = New System.Drawing.Point(261, 185)
        Me.chkCCFileByte3Bit0.Name = "chkCCFileByte3Bit0"
        Me.chkCCFileByte3Bit0.Size = New System.Drawing.Size(242, 19)
        Me.chkCCFileByte3Bit0.TabIndex = 91
        Me.chkCCFileByte3Bit0.Text = "bit0: support Multiple Block commands"
        Me.chkCCFileByte3Bit0.UseVisualStyleBackColor = True
        '
        'chkCCFileByte3Bit3
        '
        Me.chkCCFileByte3Bit3.AutoSize = True
        Me.chkCCFileByte3Bit3.Location = New System.Drawing.Point(261, 166)
        Me.chkCCFileByte3Bit3.Name = "chkCCFileByte3Bit3"
        Me.chkCCFileByte3Bit3.Size = New System.Drawing.Size(220, 19)
        Me.chkCCFileByte3Bit3.TabIndex = 90
        Me.chkCCFileByte3Bit3.Text = "bit3: support Lock Block commands"
        Me.chkCCFileByte3Bit3.UseVisualStyleBackColor = True
        '
        'chkCCFileByte3Bit4
        '
        Me.chkCCFileByte3Bit4.AutoSize = True
        Me.chkCCFileByte3Bit4.Location = New System.Drawing.Point(261, 148)
        Me.chkCCFileByte3Bit4.Name = "chkCCFileByte3Bit4"
        Me.chkCCFileByte3Bit4.Size = New System.Drawing.Size(171, 19)
        Me.chkCCFileByte3Bit4.TabIndex = 89
        Me.chkCCFileByte3Bit4.Text = "bit4: Special Frame format"
        Me.chkCCFileByte3Bit4.UseVisualStyleBackColor = True
        '
        'rdbUseEXTENDEDCommands
        '
        Me.rdbUseEXTENDEDCommands.AutoSize = True
        Me.rdbUseEXTENDEDCommands.Location = New System.Drawing.Point(18, 194)
        Me.rdbUseEXTENDEDCommands.Name = "rdbUseEXTENDEDCommands"
        Me.rdbUseEXTENDEDCommands.Size = New System.Drawing.Size(183, 19)
        Me.rdbUseEXTENDEDCommands.TabIndex = 88
        Me.rdbUseEXTENDEDCommands.TabStop = True
        Me.rdbUseEXTENDEDCommands.Text = "E2 (Extended cmd supported)"
        Me.rdbUseEXTENDEDCommands.UseVisualStyleBackColor = True
        '
        'rdbUseSTDCommands
        '
        Me.rdbUseSTDCommands.AutoSize = True
        Me.rdbUseSTDCommands.Location = New System.Drawing.Point(18, 174)
        Me.rdbUseSTDCommands.Name = "rdbUseSTDCommands"
        Me.rdbUseSTDCommands.Size = New System.Drawing.Size(38, 19)
        Me.rdbUseSTDCommands.TabIndex = 87
        Me.rdbUseSTDCommands.TabStop = True
        Me.rdbUseSTDCommands.Text = "E1"
        Me.rdbUseSTDCommands.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 156)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 15)
        Me.Label24.TabIndex = 86
        Me.Label24.Text = "Magic Number"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(258, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(138, 15)
        Me.Label23.TabIndex = 85
        Me.Label23.Text = "Additional Informations"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(121, 295)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(240, 15)
        Me.Label22.TabIndex = 84
        Me.Label22.Text = "Size>=16kKbit:0x00 and use 8 bytes CC File"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(191, 280)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 15)
        Me.Label21.TabIndex = 83
        Me.Label21.Text = "4Kbit = 0x40"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(191, 265)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 15)
        Me.Label20.TabIndex = 82
        Me.Label20.Text = "2Kbit = 0x20"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(191, 250)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 15)
        Me.Label18.TabIndex = 81
        Me.Label18.Text = "1Kbit = 0x10"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(184, 235)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 15)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "512bit = 0x08"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(204, 220)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 15)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "MLEN \ 8"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(79, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 15)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "b1b0 = Write access"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(79, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 15)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "b3b2 = Read access"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(79, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 15)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "b5b4 = Minor version"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(79, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 15)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "b7b6 = Major version"
        '
        'lblCCFileByte3
        '
        Me.lblCCFileByte3.AutoSize = True
        Me.lblCCFileByte3.BackColor = System.Drawing.Color.Transparent
        Me.lblCCFileByte3.Location = New System.Drawing.Point(262, 14)
        Me.lblCCFileByte3.Name = "lblCCFileByte3"
        Me.lblCCFileByte3.Size = New System.Drawing.Size(37, 15)
        Me.lblCCFileByte3.TabIndex = 74
        Me.lblCCFileByte3.Text = "Byte3"
        '
        'txtCCFileByte3
        '
        Me.txtCCFileByte3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte3.Location = New System.Drawing.Point(263, 32)
        Me.txtCCFileByte3.MaxLength = 2
        Me.txtCCFileByte3.Name = "txtCCFileByte3"
        Me.txtCCFileByte3.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte3.TabIndex = 73
        Me.txtCCFileByte3.Text = "00"
        Me.txtCCFileByte3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCCFileByte2
        '
        Me.lblCCFileByte2.AutoSize = True
        Me.lblCCFileByte2.BackColor = System.Drawing.Color.Transparent
        Me.lblCCFileByte2.Location = New System.Drawing.Point(217, 14)
        Me.lblCCFileByte2.Name = "lblCCFileByte2"
        Me.lblCCFileByte2.Size = New System.Drawing.Size(37, 15)
        Me.lblCCFileByte2.TabIndex = 72
        Me.lblCCFileByte2.Text = "Byte2"
        '
        'txtCCFileByte2
        '
        Me.txtCCFileByte2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte2.Location = New System.Drawing.Point(220, 32)
        Me.txtCCFileByte2.MaxLength = 2
        Me.txtCCFileByte2.Name = "txtCCFileByte2"
        Me.txtCCFileByte2.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte2.TabIndex = 71
        Me.txtCCFileByte2.Text = "00"
        Me.txtCCFileByte2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCCFileByte1
        '
        Me.lblCCFileByte1.AutoSize = True
        Me.lblCCFileByte1.BackColor = System.Drawing.Color.Transparent
        Me.lblCCFileByte1.Location = New System.Drawing.Point(174, 14)
        Me.lblCCFileByte1.Name = "lblCCFileByte1"
        Me.lblCCFileByte1.Size = New System.Drawing.Size(37, 15)
        Me.lblCCFileByte1.TabIndex = 70
        Me.lblCCFileByte1.Text = "Byte1"
        '
        'txtCCFileByte1
        '
        Me.txtCCFileByte1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte1.Location = New System.Drawing.Point(177, 32)
        Me.txtCCFileByte1.MaxLength = 2
        Me.txtCCFileByte1.Name = "txtCCFileByte1"
        Me.txtCCFileByte1.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte1.TabIndex = 69
        Me.txtCCFileByte1.Text = "00"
        Me.txtCCFileByte1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCCFileByte0
        '
        Me.lblCCFileByte0.AutoSize = True
        Me.lblCCFileByte0.BackColor = System.Drawing.Color.Transparent
        Me.lblCCFileByte0.Location = New System.Drawing.Point(131, 14)
        Me.lblCCFileByte0.Name = "lblCCFileByte0"
        Me.lblCCFileByte0.Size = New System.Drawing.Size(37, 15)
        Me.lblCCFileByte0.TabIndex = 68
        Me.lblCCFileByte0.Text = "Byte0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 15)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "BLOCK 0"
        '
        'txtCCFileByte0
        '
        Me.txtCCFileByte0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCFileByte0.Location = New System.Drawing.Point(134, 32)
        Me.txtCCFileByte0.MaxLength = 2
        Me.txtCCFileByte0.Name = "txtCCFileByte0"
        Me.txtCCFileByte0.Size = New System.Drawing.Size(29, 23)
        Me.txtCCFileByte0.TabIndex = 66
        Me.txtCCFileByte0.Text = "00"
        Me.txtCCFileByte0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pictCCfile_Block0_1
        '
        Me.pictCCfile_Block0_1.Image = CType(resources.GetObject("pictCCfile_Block0_1.Image"), System.Drawing.Image)
        Me.pictCCfile_Block0_1.Location = New System.Drawing.Point(41, 40)
        Me.pictCCfile_Block0_1.Name = "pictCCfile_Block0_1"
        Me.pictCCfile_Block0_1.Size = New System.Drawing.Size(86, 118)
        Me.pictCCfile_Block0_1.TabIndex = 107
        Me.pictCCfile_Block0_1.TabStop = False
        '
        'pictCCfile_Block0_2
        '
        Me.pictCCfile_Block0_2.Image = CType(resources.GetObject("pictCCfile_Block0_2.Image"), System.Drawing.Image)
        Me.pictCCfile_Block0_2.Location = New System.Drawing.Point(185, 55)
        Me.pictCCfile_Block0_2.Name = "pictCCfile_Block0_2"
        Me.pictCCfile_Block0_2.Size = New System.Drawing.Size(100, 162)
        Me.pictCCfile_Block0_2.TabIndex = 108
        Me.pictCCfile_Block0_2.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(653, 355)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(265, 15)
        Me.Label26.TabIndex = 107
        Me.Label26.Text = "* Write CCfile will modify the CC file of your tag"
        '
        'butWriteCCfile
        '
        Me.butWriteCCfile.Location = New System.Drawing.Point(523, 327)
        Me.butWriteCCfile.Name = "butWriteCCfile"
        Me.butWriteCCfile.Size = New System.Drawing.Size(124, 43)
        Me.butWriteCCfile.TabIndex = 61
        Me.butWriteCCfile.Text = "WRITE CC FILE *"
        Me.butWriteCCfile.UseVisualStyleBackColor = True
        '
        'butCCfile
        '
        Me.butCCfile.Location = New System.Drawing.Point(360, 327)
        Me.butCCfile.Name = "butCCfile"
        Me.butCCfile.Size = New System.Drawing.Size(124, 43)
        Me.butCCfile.TabIndex = 58
        Me.butCCfile.Text = "READ CC FILE"
        Me.butCCfile.UseVisualStyleBackColor = True
        '
        'tabReadNDEFfile
        '
        Me.tabReadNDEFfile.Controls.Add(Me.butReadNDEFfile)
        Me.tabReadNDEFfile.Controls.Add(Me.txtReadNdefMessage)
        Me.tabReadNDEFfile.Controls.Add(Me.txtReadNdefBinaryData)
        Me.tabReadNDEFfile.Location = New System.Drawing.Point(4, 24)
        Me.tabReadNDEFfile.Name = "tabReadNDEFfile"
        Me.tabReadNDEFfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReadNDEFfile.Size = New System.Drawing.Size(1119, 380)
        Me.tabReadNDEFfile.TabIndex = 12
        Me.tabReadNDEFfile.Text = "READ NDEF MSG"
        Me.tabReadNDEFfile.UseVisualStyleBackColor = True
        '
        'butReadNDEFfile
        '
        Me.butReadNDEFfile.Location = New System.Drawing.Point(16, 19)
        Me.butReadNDEFfile.Name = "butReadNDEFfile"
        Me.butReadNDEFfile.Size = New System.Drawing.Size(124, 43)
        Me.butReadNDEFfile.TabIndex = 57
        Me.butReadNDEFfile.Text = "Read NDEF Message"
        Me.butReadNDEFfile.UseVisualStyleBackColor = True
        '
        'txtReadNdefMessage
        '
        Me.txtReadNdefMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReadNdefMessage.Location = New System.Drawing.Point(163, 12)
        Me.txtReadNdefMessage.Multiline = True
        Me.txtReadNdefMessage.Name = "txtReadNdefMessage"
        Me.txtReadNdefMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReadNdefMessage.Size = New System.Drawing.Size(576, 283)
        Me.txtReadNdefMessage.TabIndex = 41
        '
        'txtReadNdefBinaryData
        '
        Me.txtReadNdefBinaryData.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReadNdefBinaryData.Location = New System.Drawing.Point(809, 12)
        Me.txtReadNdefBinaryData.Multiline = True
        Me.txtReadNdefBinaryData.Name = "txtReadNdefBinaryData"
        Me.txtReadNdefBinaryData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReadNdefBinaryData.Size = New System.Drawing.Size(290, 220)
        Me.txtReadNdefBinaryData.TabIndex = 40
        '
        'tabPrepareNDEFfile
        '
        Me.tabPrepareNDEFfile.Controls.Add(Me.panNDEFMIME)
        Me.tabPrepareNDEFfile.Controls.Add(Me.panNDEFTextUriSmartPoster)
        Me.tabPrepareNDEFfile.Controls.Add(Me.panNDEFBTPairing)
        Me.tabPrepareNDEFfile.Controls.Add(Me.panNDEFproprietary)
        Me.tabPrepareNDEFfile.Controls.Add(Me.panNDEFvcard)
        Me.tabPrepareNDEFfile.Controls.Add(Me.panNDEFformatOptions)
        Me.tabPrepareNDEFfile.Controls.Add(Me.butAddRecordToNDEFfile)
        Me.tabPrepareNDEFfile.Controls.Add(Me.butViewNDEFfile2Write)
        Me.tabPrepareNDEFfile.Controls.Add(Me.butReturnToMessagePreparation)
        Me.tabPrepareNDEFfile.Location = New System.Drawing.Point(4, 24)
        Me.tabPrepareNDEFfile.Name = "tabPrepareNDEFfile"
        Me.tabPrepareNDEFfile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPrepareNDEFfile.Size = New System.Drawing.Size(1119, 380)
        Me.tabPrepareNDEFfile.TabIndex = 11
        Me.tabPrepareNDEFfile.Text = "PREPARE NDEF MSG"
        Me.tabPrepareNDEFfile.UseVisualStyleBackColor = True
        '
        'panNDEFMIME
        '
        Me.panNDEFMIME.BackColor = System.Drawing.Color.White
        Me.panNDEFMIME.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panNDEFMIME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDEFMIME.Controls.Add(Me.cboMIMEtype)
        Me.panNDEFMIME.Controls.Add(Me.txtMIMEmessage)
        Me.panNDEFMIME.Controls.Add(Me.Label48)
        Me.panNDEFMIME.Controls.Add(Me.Label49)
        Me.panNDEFMIME.Controls.Add(Me.Label50)
        Me.panNDEFMIME.Location = New System.Drawing.Point(524, 14)
        Me.panNDEFMIME.Name = "panNDEFMIME"
        Me.panNDEFMIME.Size = New System.Drawing.Size(461, 311)
        Me.panNDEFMIME.TabIndex = 49
        '
        'cboMIMEtype
        '
        Me.cboMIMEtype.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cboMIMEtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMIMEtype.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboMIMEtype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboMIMEtype.FormattingEnabled = True
        Me.cboMIMEtype.Location = New System.Drawing.Point(99, 65)
        Me.cboMIMEtype.Name = "cboMIMEtype"
        Me.cboMIMEtype.Size = New System.Drawing.Size(425, 23)
        Me.cboMIMEtype.TabIndex = 47
        '
        'txtMIMEmessage
        '
        Me.txtMIMEmessage.Location = New System.Drawing.Point(84, 167)
        Me.txtMIMEmessage.Multiline = True
        Me.txtMIMEmessage.Name = "txtMIMEmessage"
        Me.txtMIMEmessage.Size = New System.Drawing.Size(521, 79)
        Me.txtMIMEmessage.TabIndex = 46
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
