Partial Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    'Remarque : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_X_NUCLEO_NFC04A1_UI))
        'butWriteDynamicRegister_MB_CTRL
        '
        Me.butWriteDynamicRegister_MB_CTRL.Name = "butWriteDynamicRegister_MB_CTRL"
        Me.butWriteDynamicRegister_MB_CTRL.Size = New System.Drawing.Size(123, 41)
        Me.butWriteDynamicRegister_MB_CTRL.TabIndex = 89
        Me.butWriteDynamicRegister_MB_CTRL.Text = "Write MB_CTRL_Dyn"
        Me.butWriteDynamicRegister_MB_CTRL.UseVisualStyleBackColor = True
        '
        'butReadDynamicRegister_MB_CTRL
        '
        Me.butReadDynamicRegister_MB_CTRL.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReadDynamicRegister_MB_CTRL.Location = New System.Drawing.Point(747, 264)
        Me.butReadDynamicRegister_MB_CTRL.Name = "butReadDynamicRegister_MB_CTRL"
        Me.butReadDynamicRegister_MB_CTRL.Size = New System.Drawing.Size(123, 41)
        Me.butReadDynamicRegister_MB_CTRL.TabIndex = 88
        Me.butReadDynamicRegister_MB_CTRL.Text = "Read MB_CTRL_Dyn"
        Me.butReadDynamicRegister_MB_CTRL.UseVisualStyleBackColor = True
        '
        'gridDynamicRegister_MB_CTRL
        '
        Me.gridDynamicRegister_MB_CTRL.AllowUserToAddRows = False
        Me.gridDynamicRegister_MB_CTRL.AllowUserToDeleteRows = False
        Me.gridDynamicRegister_MB_CTRL.AllowUserToResizeColumns = False
        Me.gridDynamicRegister_MB_CTRL.AllowUserToResizeRows = False
        Me.gridDynamicRegister_MB_CTRL.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gridDynamicRegister_MB_CTRL.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gridDynamicRegister_MB_CTRL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridDynamicRegister_MB_CTRL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.gridDynamicRegister_MB_CTRL.Enabled = False
        Me.gridDynamicRegister_MB_CTRL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gridDynamicRegister_MB_CTRL.Location = New System.Drawing.Point(747, 55)
        Me.gridDynamicRegister_MB_CTRL.MultiSelect = False
        Me.gridDynamicRegister_MB_CTRL.Name = "gridDynamicRegister_MB_CTRL"
        Me.gridDynamicRegister_MB_CTRL.ReadOnly = True
        Me.gridDynamicRegister_MB_CTRL.RowHeadersVisible = False
        Me.gridDynamicRegister_MB_CTRL.RowHeadersWidth = 80
        Me.gridDynamicRegister_MB_CTRL.Size = New System.Drawing.Size(283, 201)
        Me.gridDynamicRegister_MB_CTRL.TabIndex = 87
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn6.HeaderText = "Bit"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 120
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'panFTM
        '
        Me.panFTM.Controls.Add(Me.Label30)
        Me.panFTM.Controls.Add(Me.TableLayoutPanel4)
        Me.panFTM.Controls.Add(Me.txtFTMlength)
        Me.panFTM.Controls.Add(Me.cboFTMwriteBytesNumber)
        Me.panFTM.Controls.Add(Me.Label12)
        Me.panFTM.Controls.Add(Me.butFTMlengthread)
        Me.panFTM.Controls.Add(Me.butDisplayWriteFTM)
        Me.panFTM.Controls.Add(Me.butFTMread)
        Me.panFTM.Location = New System.Drawing.Point(14, 14)
        Me.panFTM.Name = "panFTM"
        Me.panFTM.Size = New System.Drawing.Size(316, 341)
        Me.panFTM.TabIndex = 86
        '
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(184, 33)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 15)
        Me.Label30.TabIndex = 48
        Me.Label30.Text = "Length value"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.94118!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.05882!))
        Me.TableLayoutPanel4.Controls.Add(Me.txtFTMaddressLow, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label15, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtFTMaddressHigh, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label16, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(200, 117)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(82, 66)
        Me.TableLayoutPanel4.TabIndex = 47
        '
        'txtFTMaddressLow
        '
        Me.txtFTMaddressLow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFTMaddressLow.Location = New System.Drawing.Point(46, 3)
        Me.txtFTMaddressLow.MaxLength = 4
        Me.txtFTMaddressLow.Name = "txtFTMaddressLow"
        Me.txtFTMaddressLow.Size = New System.Drawing.Size(33, 23)
        Me.txtFTMaddressLow.TabIndex = 6
        Me.txtFTMaddressLow.Text = "2008"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(3, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "To"
        '
        'txtFTMaddressHigh
        '
        Me.txtFTMaddressHigh.Location = New System.Drawing.Point(46, 36)
        Me.txtFTMaddressHigh.MaxLength = 4
        Me.txtFTMaddressHigh.Name = "txtFTMaddressHigh"
        Me.txtFTMaddressHigh.Size = New System.Drawing.Size(33, 23)
        Me.txtFTMaddressHigh.TabIndex = 5
        Me.txtFTMaddressHigh.Text = "2107"
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 33)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "From"
        '
        'txtFTMlength
        '
        Me.txtFTMlength.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFTMlength.Enabled = False
        Me.txtFTMlength.Location = New System.Drawing.Point(267, 30)
        Me.txtFTMlength.MaxLength = 4
        Me.txtFTMlength.Name = "txtFTMlength"
        Me.txtFTMlength.Size = New System.Drawing.Size(38, 23)
        Me.txtFTMlength.TabIndex = 46
        Me.txtFTMlength.Text = "00"
        Me.txtFTMlength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboFTMwriteBytesNumber
        '
        Me.cboFTMwriteBytesNumber.FormattingEnabled = True
        Me.cboFTMwriteBytesNumber.Location = New System.Drawing.Point(187, 207)
        Me.cboFTMwriteBytesNumber.Name = "cboFTMwriteBytesNumber"
        Me.cboFTMwriteBytesNumber.Size = New System.Drawing.Size(56, 23)
        Me.cboFTMwriteBytesNumber.TabIndex = 44
        Me.cboFTMwriteBytesNumber.Text = "256"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(100, 214)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 15)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Bytes number"
        '
        'butFTMlengthread
        '
        Me.butFTMlengthread.Location = New System.Drawing.Point(15, 20)
        Me.butFTMlengthread.Name = "butFTMlengthread"
        Me.butFTMlengthread.Size = New System.Drawing.Size(163, 43)
        Me.butFTMlengthread.TabIndex = 42
        Me.butFTMlengthread.Text = "Read Message Length"
        Me.butFTMlengthread.UseVisualStyleBackColor = True
        '
        'butDisplayWriteFTM
        '
        Me.butDisplayWriteFTM.Location = New System.Drawing.Point(15, 155)
        Me.butDisplayWriteFTM.Name = "butDisplayWriteFTM"
        Me.butDisplayWriteFTM.Size = New System.Drawing.Size(163, 41)
        Me.butDisplayWriteFTM.TabIndex = 41
        Me.butDisplayWriteFTM.Text = "Write Message"
        Me.butDisplayWriteFTM.UseVisualStyleBackColor = True
        '
        'butFTMread
        '
        Me.butFTMread.Location = New System.Drawing.Point(15, 98)
        Me.butFTMread.Name = "butFTMread"
        Me.butFTMread.Size = New System.Drawing.Size(163, 42)
        Me.butFTMread.TabIndex = 40
        Me.butFTMread.Text = "Read Message"
        Me.butFTMread.UseVisualStyleBackColor = True
        '
        'panWriteDataFTM
        '
        Me.panWriteDataFTM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panWriteDataFTM.Controls.Add(Me.lblAutoFillFTM)
        Me.panWriteDataFTM.Controls.Add(Me.mskFillFTM)
        Me.panWriteDataFTM.Controls.Add(Me.butCancelWriteFTM)
        Me.panWriteDataFTM.Controls.Add(Me.butWriteFTM)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_11)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_15)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_14)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_13)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_12)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_10)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_9)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_8)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_7)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_6)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_5)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_4)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_3)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_2)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_1)
        Me.panWriteDataFTM.Controls.Add(Me.PWDataFTM_0)
        Me.panWriteDataFTM.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panWriteDataFTM.Location = New System.Drawing.Point(352, 14)
        Me.panWriteDataFTM.Name = "panWriteDataFTM"
        Me.panWriteDataFTM.Size = New System.Drawing.Size(355, 358)
        Me.panWriteDataFTM.TabIndex = 72
        Me.panWriteDataFTM.Visible = False
        '
        'lblAutoFillFTM
        '
        Me.lblAutoFillFTM.AutoSize = True
        Me.lblAutoFillFTM.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoFillFTM.Location = New System.Drawing.Point(250, 336)
        Me.lblAutoFillFTM.Name = "lblAutoFillFTM"
        Me.lblAutoFillFTM.Size = New System.Drawing.Size(52, 15)
        Me.lblAutoFillFTM.TabIndex = 65
        Me.lblAutoFillFTM.Text = "Fill with"
        '
        'mskFillFTM
        '
        Me.mskFillFTM.Location = New System.Drawing.Point(309, 329)
        Me.mskFillFTM.Mask = ">AA"
        Me.mskFillFTM.Name = "mskFillFTM"
        Me.mskFillFTM.Size = New System.Drawing.Size(30, 23)
        Me.mskFillFTM.TabIndex = 65
        Me.mskFillFTM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butCancelWriteFTM
        '
        Me.butCancelWriteFTM.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancelWriteFTM.Location = New System.Drawing.Point(10, 319)
        Me.butCancelWriteFTM.Name = "butCancelWriteFTM"
        Me.butCancelWriteFTM.Size = New System.Drawing.Size(101, 33)
        Me.butCancelWriteFTM.TabIndex = 62
        Me.butCancelWriteFTM.Text = "Cancel"
        Me.butCancelWriteFTM.UseVisualStyleBackColor = True
        '
        'butWriteFTM
        '
        Me.butWriteFTM.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butWriteFTM.Location = New System.Drawing.Point(125, 319)
        Me.butWriteFTM.Name = "butWriteFTM"
        Me.butWriteFTM.Size = New System.Drawing.Size(116, 33)
        Me.butWriteFTM.TabIndex = 63
        Me.butWriteFTM.Text = "Write Message"
        Me.butWriteFTM.UseVisualStyleBackColor = True
        '
        'PWDataFTM_11
        '
        Me.PWDataFTM_11.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_11.Location = New System.Drawing.Point(4, 212)
        Me.PWDataFTM_11.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_11.Name = "PWDataFTM_11"
        Me.PWDataFTM_11.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_11.TabIndex = 55
        '
        'PWDataFTM_15
        '
        Me.PWDataFTM_15.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_15.Location = New System.Drawing.Point(4, 288)
        Me.PWDataFTM_15.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_15.Name = "PWDataFTM_15"
        Me.PWDataFTM_15.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_15.TabIndex = 59
        '
        'PWDataFTM_14
        '
        Me.PWDataFTM_14.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_14.Location = New System.Drawing.Point(4, 269)
        Me.PWDataFTM_14.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_14.Name = "PWDataFTM_14"
        Me.PWDataFTM_14.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_14.TabIndex = 58
        '
        'PWDataFTM_13
        '
        Me.PWDataFTM_13.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_13.Location = New System.Drawing.Point(4, 250)
        Me.PWDataFTM_13.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_13.Name = "PWDataFTM_13"
        Me.PWDataFTM_13.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_13.TabIndex = 57
        '
        'PWDataFTM_12
        '
        Me.PWDataFTM_12.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_12.Location = New System.Drawing.Point(4, 231)
        Me.PWDataFTM_12.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_12.Name = "PWDataFTM_12"
        Me.PWDataFTM_12.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_12.TabIndex = 56
        '
        'PWDataFTM_10
        '
        Me.PWDataFTM_10.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_10.Location = New System.Drawing.Point(4, 193)
        Me.PWDataFTM_10.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_10.Name = "PWDataFTM_10"
        Me.PWDataFTM_10.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_10.TabIndex = 54
        '
        'PWDataFTM_9
        '
        Me.PWDataFTM_9.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_9.Location = New System.Drawing.Point(4, 174)
        Me.PWDataFTM_9.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_9.Name = "PWDataFTM_9"
        Me.PWDataFTM_9.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_9.TabIndex = 53
        '
        'PWDataFTM_8
        '
        Me.PWDataFTM_8.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_8.Location = New System.Drawing.Point(4, 155)
        Me.PWDataFTM_8.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_8.Name = "PWDataFTM_8"
        Me.PWDataFTM_8.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_8.TabIndex = 52
        '
        'PWDataFTM_7
        '
        Me.PWDataFTM_7.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_7.Location = New System.Drawing.Point(4, 136)
        Me.PWDataFTM_7.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_7.Name = "PWDataFTM_7"
        Me.PWDataFTM_7.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_7.TabIndex = 51
        '
        'PWDataFTM_6
        '
        Me.PWDataFTM_6.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_6.Location = New System.Drawing.Point(4, 117)
        Me.PWDataFTM_6.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_6.Name = "PWDataFTM_6"
        Me.PWDataFTM_6.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_6.TabIndex = 50
        '
        'PWDataFTM_5
        '
        Me.PWDataFTM_5.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_5.Location = New System.Drawing.Point(4, 98)
        Me.PWDataFTM_5.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_5.Name = "PWDataFTM_5"
        Me.PWDataFTM_5.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_5.TabIndex = 49
        '
        'PWDataFTM_4
        '
        Me.PWDataFTM_4.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_4.Location = New System.Drawing.Point(4, 79)
        Me.PWDataFTM_4.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_4.Name = "PWDataFTM_4"
        Me.PWDataFTM_4.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_4.TabIndex = 48
        '
        'PWDataFTM_3
        '
        Me.PWDataFTM_3.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_3.Location = New System.Drawing.Point(4, 60)
        Me.PWDataFTM_3.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_3.Name = "PWDataFTM_3"
        Me.PWDataFTM_3.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_3.TabIndex = 47
        '
        'PWDataFTM_2
        '
        Me.PWDataFTM_2.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_2.Location = New System.Drawing.Point(4, 41)
        Me.PWDataFTM_2.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_2.Name = "PWDataFTM_2"
        Me.PWDataFTM_2.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_2.TabIndex = 46
        '
        'PWDataFTM_1
        '
        Me.PWDataFTM_1.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_1.Location = New System.Drawing.Point(4, 22)
        Me.PWDataFTM_1.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_1.Name = "PWDataFTM_1"
        Me.PWDataFTM_1.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_1.TabIndex = 45
        '
        'PWDataFTM_0
        '
        Me.PWDataFTM_0.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWDataFTM_0.Location = New System.Drawing.Point(4, 3)
        Me.PWDataFTM_0.Mask = ">&& && && && && && && && && && && && && && && &&"
        Me.PWDataFTM_0.Name = "PWDataFTM_0"
        Me.PWDataFTM_0.Size = New System.Drawing.Size(344, 22)
        Me.PWDataFTM_0.TabIndex = 44
        '
        'lstReadFTMView
        '
        Me.lstReadFTMView.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstReadFTMView.FormattingEnabled = True
        Me.lstReadFTMView.ItemHeight = 15
        Me.lstReadFTMView.Location = New System.Drawing.Point(336, 14)
        Me.lstReadFTMView.Name = "lstReadFTMView"
        Me.lstReadFTMView.Size = New System.Drawing.Size(389, 244)
        Me.lstReadFTMView.TabIndex = 71
        '
        'tabStaticRegisters
        '
        Me.tabStaticRegisters.Controls.Add(Me.panWriteDataStaticREGISTER)
        Me.tabStaticRegisters.Controls.Add(Me.gridStaticREGISTERSbits)
        Me.tabStaticRegisters.Controls.Add(Me.pictStaticREGISTERSarrow)
        Me.tabStaticRegisters.Controls.Add(Me.panStaticREGISTERS)
        Me.tabStaticRegisters.Controls.Add(Me.gridStaticREGISTERS)
        Me.tabStaticRegisters.Location = New System.Drawing.Point(4, 24)
        Me.tabStaticRegisters.Name = "tabStaticRegisters"
        Me.tabStaticRegisters.Size = New System.Drawing.Size(1119, 380)
        Me.tabStaticRegisters.TabIndex = 6
        Me.tabStaticRegisters.Text = "CONFIGURATION REGISTERS"
        Me.tabStaticRegisters.UseVisualStyleBackColor = True
        '
        'panWriteDataStaticREGISTER
        '
        Me.panWriteDataStaticREGISTER.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panWriteDataStaticREGISTER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWriteDataStaticREGISTER.Controls.Add(Me.Label29)
        Me.panWriteDataStaticREGISTER.Controls.Add(Me.txtStaticREGISTERdataWrite)
        Me.panWriteDataStaticREGISTER.Controls.Add(Me.butCancelStaticREGISTERwrite)
        Me.panWriteDataStaticREGISTER.Controls.Add(Me.butStaticREGISTERwrite)
        Me.panWriteDataStaticREGISTER.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panWriteDataStaticREGISTER.Location = New System.Drawing.Point(13, 257)
        Me.panWriteDataStaticREGISTER.Name = "panWriteDataStaticREGISTER"
        Me.panWriteDataStaticREGISTER.Size = New System.Drawing.Size(275, 59)
        Me.panWriteDataStaticREGISTER.TabIndex = 85
        Me.panWriteDataStaticREGISTER.Visible = False
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(198, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 15)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "data"
        '
        'txtStaticREGISTERdataWrite
        '
        Me.txtStaticREGISTERdataWrite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtStaticREGISTERdataWrite.Location = New System.Drawing.Point(236, 22)
        Me.txtStaticREGISTERdataWrite.MaxLength = 2
        Me.txtStaticREGISTERdataWrite.Name = "txtStaticREGISTERdataWrite"
        Me.txtStaticREGISTERdataWrite.Size = New System.Drawing.Size(29, 23)
        Me.txtStaticREGISTERdataWrite.TabIndex = 65
        Me.txtStaticREGISTERdataWrite.Text = "00"
        Me.txtStaticREGISTERdataWrite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butCancelStaticREGISTERwrite
        '
        Me.butCancelStaticREGISTERwrite.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancelStaticREGISTERwrite.Location = New System.Drawing.Point(12, 12)
        Me.butCancelStaticREGISTERwrite.Name = "butCancelStaticREGISTERwrite"
        Me.butCancelStaticREGISTERwrite.Size = New System.Drawing.Size(87, 33)
        Me.butCancelStaticREGISTERwrite.TabIndex = 62
        Me.butCancelStaticREGISTERwrite.Text = "Cancel"
        Me.butCancelStaticREGISTERwrite.UseVisualStyleBackColor = True
        '
        'butStaticREGISTERwrite
        '
        Me.butStaticREGISTERwrite.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butStaticREGISTERwrite.Location = New System.Drawing.Point(105, 12)
        Me.butStaticREGISTERwrite.Name = "butStaticREGISTERwrite"
        Me.butStaticREGISTERwrite.Size = New System.Drawing.Size(87, 33)
        Me.butStaticREGISTERwrite.TabIndex = 63
        Me.butStaticREGISTERwrite.Text = "Write"
        Me.butStaticREGISTERwrite.UseVisualStyleBackColor = True
        '
        'gridStaticREGISTERSbits
        '
        Me.gridStaticREGISTERSbits.AllowUserToAddRows = False
        Me.gridStaticREGISTERSbits.AllowUserToDeleteRows = False
        Me.gridStaticREGISTERSbits.AllowUserToResizeColumns = False
        Me.gridStaticREGISTERSbits.AllowUserToResizeRows = False
        Me.gridStaticREGISTERSbits.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gridStaticREGISTERSbits.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gridStaticREGISTERSbits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridStaticREGISTERSbits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        Me.gridStaticREGISTERSbits.Enabled = False
        Me.gridStaticREGISTERSbits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gridStaticREGISTERSbits.Location = New System.Drawing.Point(726, 24)
        Me.gridStaticREGISTERSbits.MultiSelect = False
        Me.gridStaticREGISTERSbits.Name = "gridStaticREGISTERSbits"
        Me.gridStaticREGISTERSbits.ReadOnly = True
        Me.gridStaticREGISTERSbits.RowHeadersVisible = False
        Me.gridStaticREGISTERSbits.RowHeadersWidth = 80
        Me.gridStaticREGISTERSbits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStaticREGISTERSbits.Size = New System.Drawing.Size(284, 201)
        Me.gridStaticREGISTERSbits.TabIndex = 84
        Me.gridStaticREGISTERSbits.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Bit"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 140
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'pictStaticREGISTERSarrow
        '
        Me.pictStaticREGISTERSarrow.Image = CType(resources.GetObject("pictStaticREGISTERSarrow.Image"), System.Drawing.Image)
        Me.pictStaticREGISTERSarrow.Location = New System.Drawing.Point(574, 24)
        Me.pictStaticREGISTERSarrow.Name = "pictStaticREGISTERSarrow"
        Me.pictStaticREGISTERSarrow.Size = New System.Drawing.Size(146, 29)
        Me.pictStaticREGISTERSarrow.TabIndex = 83
        Me.pictStaticREGISTERSarrow.TabStop = False
        Me.pictStaticREGISTERSarrow.Visible = False
        '
        'panStaticREGISTERS
        '
        Me.panStaticREGISTERS.Controls.Add(Me.Label28)
        Me.panStaticREGISTERS.Controls.Add(Me.txtStaticREGISTERaddress)
        Me.panStaticREGISTERS.Controls.Add(Me.butStaticREGISTERSreadAll)
        Me.panStaticREGISTERS.Controls.Add(Me.butDisplayWriteStaticREGISTER)
        Me.panStaticREGISTERS.Controls.Add(Me.butStaticREGISTERSread)
        Me.panStaticREGISTERS.Location = New System.Drawing.Point(14, 14)
        Me.panStaticREGISTERS.Name = "panStaticREGISTERS"
        Me.panStaticREGISTERS.Size = New System.Drawing.Size(274, 225)
        Me.panStaticREGISTERS.TabIndex = 64
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(161, 172)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(47, 15)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "Pointer"
        '
        'txtStaticREGISTERaddress
        '
        Me.txtStaticREGISTERaddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtStaticREGISTERaddress.Enabled = False
        Me.txtStaticREGISTERaddress.Location = New System.Drawing.Point(219, 169)
        Me.txtStaticREGISTERaddress.MaxLength = 4
        Me.txtStaticREGISTERaddress.Name = "txtStaticREGISTERaddress"
        Me.txtStaticREGISTERaddress.Size = New System.Drawing.Size(47, 23)
        Me.txtStaticREGISTERaddress.TabIndex = 6
        Me.txtStaticREGISTERaddress.Text = "0000"
        Me.txtStaticREGISTERaddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butStaticREGISTERSreadAll
        '
        Me.butStaticREGISTERSreadAll.Location = New System.Drawing.Point(13, 20)
        Me.butStaticREGISTERSreadAll.Name = "butStaticREGISTERSreadAll"
        Me.butStaticREGISTERSreadAll.Size = New System.Drawing.Size(131, 65)
        Me.butStaticREGISTERSreadAll.TabIndex = 42
        Me.butStaticREGISTERSreadAll.Text = "Read Configuration (ALL STATIC REGISTERS)"
        Me.butStaticREGISTERSreadAll.UseVisualStyleBackColor = True
        '
        'butDisplayWriteStaticREGISTER
        '
        Me.butDisplayWriteStaticREGISTER.Location = New System.Drawing.Point(13, 179)
        Me.butDisplayWriteStaticREGISTER.Name = "butDisplayWriteStaticREGISTER"
        Me.butDisplayWriteStaticREGISTER.Size = New System.Drawing.Size(132, 32)
        Me.butDisplayWriteStaticREGISTER.TabIndex = 41
        Me.butDisplayWriteStaticREGISTER.Text = "Write Configuration"
        Me.butDisplayWriteStaticREGISTER.UseVisualStyleBackColor = True
        '
        'butStaticREGISTERSread
        '
        Me.butStaticREGISTERSread.Location = New System.Drawing.Point(13, 137)
        Me.butStaticREGISTERSread.Name = "butStaticREGISTERSread"
        Me.butStaticREGISTERSread.Size = New System.Drawing.Size(131, 36)
        Me.butStaticREGISTERSread.TabIndex = 40
        Me.butStaticREGISTERSread.Text = "Read Configuration"
        Me.butStaticREGISTERSread.UseVisualStyleBackColor = True
        '
        'gridStaticREGISTERS
        '
        Me.gridStaticREGISTERS.AllowUserToAddRows = False
        Me.gridStaticREGISTERS.AllowUserToDeleteRows = False
        Me.gridStaticREGISTERS.AllowUserToResizeColumns = False
        Me.gridStaticREGISTERS.AllowUserToResizeRows = False
        Me.gridStaticREGISTERS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.gridStaticREGISTERS.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.gridStaticREGISTERS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStaticREGISTERS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCFileIndex, Me.CCFileData, Me.CCfileLabel})
        Me.gridStaticREGISTERS.Location = New System.Drawing.Point(305, 3)
        Me.gridStaticREGISTERS.MultiSelect = False
        Me.gridStaticREGISTERS.Name = "gridStaticREGISTERS"
        Me.gridStaticREGISTERS.RowHeadersVisible = False
        Me.gridStaticREGISTERS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStaticREGISTERS.Size = New System.Drawing.Size(263, 374)
        Me.gridStaticREGISTERS.TabIndex = 60
        '
        'CCFileIndex
        '
        Me.CCFileIndex.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCFileIndex.HeaderText = "Name"
        Me.CCFileIndex.Name = "CCFileIndex"
        Me.CCFileIndex.Width = 100
        '
        'CCFileData
        '
        Me.CCFileData.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCFileData.HeaderText = "Address"
        Me.CCFileData.Name = "CCFileData"
        Me.CCFileData.Width = 80
        '
        'CCfileLabel
        '
        Me.CCfileLabel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCfileLabel.HeaderText = "Value"
        Me.CCfileLabel.Name = "CCfileLabel"
        Me.CCfileLabel.Width = 80
        '
        'tabDynamicRegisters
        '
        Me.tabDynamicRegisters.Controls.Add(Me.panWriteDataDynamicREGISTER)
        Me.tabDynamicRegisters.Controls.Add(Me.panDynamicREGISTERS)
        Me.tabDynamicRegisters.Controls.Add(Me.pictDynamicREGISTERSarrow)
        Me.tabDynamicRegisters.Controls.Add(Me.gridDynamicREGISTERSbits)
        Me.tabDynamicRegisters.Controls.Add(Me.gridDynamicREGISTERS)
        Me.tabDynamicRegisters.Location = New System.Drawing.Point(4, 24)
        Me.tabDynamicRegisters.Name = "tabDynamicRegisters"
        Me.tabDynamicRegisters.Size = New System.Drawing.Size(1119, 380)
        Me.tabDynamicRegisters.TabIndex = 10
        Me.tabDynamicRegisters.Text = "DYNAMIC REGISTERS"
        Me.tabDynamicRegisters.UseVisualStyleBackColor = True
        '
        'panWriteDataDynamicREGISTER
        '
        Me.panWriteDataDynamicREGISTER.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panWriteDataDynamicREGISTER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWriteDataDynamicREGISTER.Controls.Add(Me.Label14)
        Me.panWriteDataDynamicREGISTER.Controls.Add(Me.txtDynamicREGISTERdataWrite)
        Me.panWriteDataDynamicREGISTER.Controls.Add(Me.butCancelDynamicREGISTERwrite)
        Me.panWriteDataDynamicREGISTER.Controls.Add(Me.butDynamicREGISTERwrite)
        Me.panWriteDataDynamicREGISTER.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panWriteDataDynamicREGISTER.Location = New System.Drawing.Point(22, 264)
        Me.panWriteDataDynamicREGISTER.Name = "panWriteDataDynamicREGISTER"
        Me.panWriteDataDynamicREGISTER.Size = New System.Drawing.Size(312, 77)
        Me.panWriteDataDynamicREGISTER.TabIndex = 84
        Me.panWriteDataDynamicREGISTER.Visible = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(198, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 15)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "Value"
        '
        'txtDynamicREGISTERdataWrite
        '
        Me.txtDynamicREGISTERdataWrite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDynamicREGISTERdataWrite.Location = New System.Drawing.Point(236, 22)
        Me.txtDynamicREGISTERdataWrite.MaxLength = 2
        Me.txtDynamicREGISTERdataWrite.Name = "txtDynamicREGISTERdataWrite"
        Me.txtDynamicREGISTERdataWrite.Size = New System.Drawing.Size(29, 23)
        Me.txtDynamicREGISTERdataWrite.TabIndex = 64
        Me.txtDynamicREGISTERdataWrite.Text = "00"
        Me.txtDynamicREGISTERdataWrite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butCancelDynamicREGISTERwrite
        '
        Me.butCancelDynamicREGISTERwrite.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancelDynamicREGISTERwrite.Location = New System.Drawing.Point(12, 12)
        Me.butCancelDynamicREGISTERwrite.Name = "butCancelDynamicREGISTERwrite"
        Me.butCancelDynamicREGISTERwrite.Size = New System.Drawing.Size(87, 33)
        Me.butCancelDynamicREGISTERwrite.TabIndex = 62
        Me.butCancelDynamicREGISTERwrite.Text = "Cancel"
        Me.butCancelDynamicREGISTERwrite.UseVisualStyleBackColor = True
        '
        'butDynamicREGISTERwrite
        '
        Me.butDynamicREGISTERwrite.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDynamicREGISTERwrite.Location = New System.Drawing.Point(105, 12)
        Me.butDynamicREGISTERwrite.Name = "butDynamicREGISTERwrite"
        Me.butDynamicREGISTERwrite.Size = New System.Drawing.Size(87, 33)
        Me.butDynamicREGISTERwrite.TabIndex = 63
        Me.butDynamicREGISTERwrite.Text = "Write"
        Me.butDynamicREGISTERwrite.UseVisualStyleBackColor = True
        '
        'panDynamicREGISTERS
        '
        Me.panDynamicREGISTERS.Controls.Add(Me.Label27)
        Me.panDynamicREGISTERS.Controls.Add(Me.txtDynamicREGISTERSaddress)
        Me.panDynamicREGISTERS.Controls.Add(Me.butDynamicREGISTERSreadAll)
        Me.panDynamicREGISTERS.Controls.Add(Me.butDisplayWriteDynamicREGISTER)
        Me.panDynamicREGISTERS.Controls.Add(Me.butDynamicREGISTERSread)
        Me.panDynamicREGISTERS.Location = New System.Drawing.Point(22, 27)
        Me.panDynamicREGISTERS.Name = "panDynamicREGISTERS"
        Me.panDynamicREGISTERS.Size = New System.Drawing.Size(312, 219)
        Me.panDynamicREGISTERS.TabIndex = 83
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(186, 179)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 15)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "address"
        '
        'txtDynamicREGISTERSaddress
        '
        Me.txtDynamicREGISTERSaddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDynamicREGISTERSaddress.Enabled = False
        Me.txtDynamicREGISTERSaddress.Location = New System.Drawing.Point(243, 176)
        Me.txtDynamicREGISTERSaddress.MaxLength = 4
        Me.txtDynamicREGISTERSaddress.Name = "txtDynamicREGISTERSaddress"
        Me.txtDynamicREGISTERSaddress.Size = New System.Drawing.Size(56, 23)
        Me.txtDynamicREGISTERSaddress.TabIndex = 6
        Me.txtDynamicREGISTERSaddress.Text = "2002"
        Me.txtDynamicREGISTERSaddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'butDynamicREGISTERSreadAll
        '
        Me.butDynamicREGISTERSreadAll.Location = New System.Drawing.Point(13, 20)
        Me.butDynamicREGISTERSreadAll.Name = "butDynamicREGISTERSreadAll"
        Me.butDynamicREGISTERSreadAll.Size = New System.Drawing.Size(222, 47)
        Me.butDynamicREGISTERSreadAll.TabIndex = 42
        Me.butDynamicREGISTERSreadAll.Text = "Read Dynamic Configuration (ALL DYNAMIC REGISTERS)"
        Me.butDynamicREGISTERSreadAll.UseVisualStyleBackColor = True
        '
        'butDisplayWriteDynamicREGISTER
        '
        Me.butDisplayWriteDynamicREGISTER.Location = New System.Drawing.Point(13, 152)
        Me.butDisplayWriteDynamicREGISTER.Name = "butDisplayWriteDynamicREGISTER"
        Me.butDisplayWriteDynamicREGISTER.Size = New System.Drawing.Size(118, 47)
        Me.butDisplayWriteDynamicREGISTER.TabIndex = 41
        Me.butDisplayWriteDynamicREGISTER.Text = "Write Dynamic Configuration"
        Me.butDisplayWriteDynamicREGISTER.UseVisualStyleBackColor = True
        '
        'butDynamicREGISTERSread
        '
        Me.butDynamicREGISTERSread.Location = New System.Drawing.Point(13, 86)
        Me.butDynamicREGISTERSread.Name = "butDynamicREGISTERSread"
        Me.butDynamicREGISTERSread.Size = New System.Drawing.Size(118, 47)
        Me.butDynamicREGISTERSread.TabIndex = 40
        Me.butDynamicREGISTERSread.Text = "Read Dynamic Configuration"
        Me.butDynamicREGISTERSread.UseVisualStyleBackColor = True
        '
        'pictDynamicREGISTERSarrow
        '
        Me.pictDynamicREGISTERSarrow.Image = CType(resources.GetObject("pictDynamicREGISTERSarrow.Image"), System.Drawing.Image)
        Me.pictDynamicREGISTERSarrow.Location = New System.Drawing.Point(629, 55)
        Me.pictDynamicREGISTERSarrow.Name = "pictDynamicREGISTERSarrow"
        Me.pictDynamicREGISTERSarrow.Size = New System.Drawing.Size(146, 29)
        Me.pictDynamicREGISTERSarrow.TabIndex = 82
        Me.pictDynamicREGISTERSarrow.TabStop = False
        Me.pictDynamicREGISTERSarrow.Visible = False
        '
        'gridDynamicREGISTERSbits
        '
        Me.gridDynamicREGISTERSbits.AllowUserToAddRows = False
        Me.gridDynamicREGISTERSbits.AllowUserToDeleteRows = False
        Me.gridDynamicREGISTERSbits.AllowUserToResizeColumns = False
        Me.gridDynamicREGISTERSbits.AllowUserToResizeRows = False
        Me.gridDynamicREGISTERSbits.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gridDynamicREGISTERSbits.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gridDynamicREGISTERSbits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridDynamicREGISTERSbits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.gridDynamicREGISTERSbits.Enabled = False
        Me.gridDynamicREGISTERSbits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gridDynamicREGISTERSbits.Location = New System.Drawing.Point(781, 55)
        Me.gridDynamicREGISTERSbits.MultiSelect = False
        Me.gridDynamicREGISTERSbits.Name = "gridDynamicREGISTERSbits"
        Me.gridDynamicREGISTERSbits.ReadOnly = True
        Me.gridDynamicREGISTERSbits.RowHeadersVisible = False
        Me.gridDynamicREGISTERSbits.RowHeadersWidth = 80
        Me.gridDynamicREGISTERSbits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDynamicREGISTERSbits.Size = New System.Drawing.Size(285, 201)
        Me.gridDynamicREGISTERSbits.TabIndex = 81
        Me.gridDynamicREGISTERSbits.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Bit"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 60
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.FillWeight = 120.0!
        Me.DataGridViewTextBoxColumn13.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 140
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 80
        '
        'gridDynamicREGISTERS
        '
        Me.gridDynamicREGISTERS.AllowUserToAddRows = False
        Me.gridDynamicREGISTERS.AllowUserToDeleteRows = False
        Me.gridDynamicREGISTERS.AllowUserToResizeColumns = False
        Me.gridDynamicREGISTERS.AllowUserToResizeRows = False
        Me.gridDynamicREGISTERS.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gridDynamicREGISTERS.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.gridDynamicREGISTERS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridDynamicREGISTERS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn0, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.gridDynamicREGISTERS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gridDynamicREGISTERS.Location = New System.Drawing.Point(360, 34)
        Me.gridDynamicREGISTERS.MultiSelect = False
        Me.gridDynamicREGISTERS.Name = "gridDynamicREGISTERS"
        Me.gridDynamicREGISTERS.ReadOnly = True
        Me.gridDynamicREGISTERS.RowHeadersVisible = False
        Me.gridDynamicREGISTERS.RowHeadersWidth = 80
        Me.gridDynamicREGISTERS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDynamicREGISTERS.Size = New System.Drawing.Size(263, 201)
        Me.gridDynamicREGISTERS.TabIndex = 77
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
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'tabStaticRegistersRFinfos
        '
        Me.tabStaticRegistersRFinfos.Controls.Add(Me.panRFINFOS)
        Me.tabStaticRegistersRFinfos.Controls.Add(Me.gridStaticREGISERTSRFInfos)
        Me.tabStaticRegistersRFinfos.Location = New System.Drawing.Point(4, 24)
        Me.tabStaticRegistersRFinfos.Name = "tabStaticRegistersRFinfos"
        Me.tabStaticRegistersRFinfos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStaticRegistersRFinfos.Size = New System.Drawing.Size(1119, 380)
        Me.tabStaticRegistersRFinfos.TabIndex = 8
        Me.tabStaticRegistersRFinfos.Text = "SYSTEM CONFIGURATION"
        Me.tabStaticRegistersRFinfos.UseVisualStyleBackColor = True
        '
        'panRFINFOS
        '
        Me.panRFINFOS.Controls.Add(Me.butStaticREGISTERSRFinfosReadAll)
        Me.panRFINFOS.Location = New System.Drawing.Point(14, 14)
        Me.panRFINFOS.Name = "panRFINFOS"
        Me.panRFINFOS.Size = New System.Drawing.Size(148, 341)
        Me.panRFINFOS.TabIndex = 67
        '
        'butStaticREGISTERSRFinfosReadAll
        '
        Me.butStaticREGISTERSRFinfosReadAll.Location = New System.Drawing.Point(15, 20)
        Me.butStaticREGISTERSRFinfosReadAll.Name = "butStaticREGISTERSRFinfosReadAll"
        Me.butStaticREGISTERSRFinfosReadAll.Size = New System.Drawing.Size(118, 33)
        Me.butStaticREGISTERSRFinfosReadAll.TabIndex = 42
        Me.butStaticREGISTERSRFinfosReadAll.Text = "Read All"
        Me.butStaticREGISTERSRFinfosReadAll.UseVisualStyleBackColor = True
        '
        'gridStaticREGISERTSRFInfos
        '
        Me.gridStaticREGISERTSRFInfos.AllowUserToAddRows = False
        Me.gridStaticREGISERTSRFInfos.AllowUserToDeleteRows = False
        Me.gridStaticREGISERTSRFInfos.AllowUserToResizeColumns = False
        Me.gridStaticREGISERTSRFInfos.AllowUserToResizeRows = False
        Me.gridStaticREGISERTSRFInfos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.gridStaticREGISERTSRFInfos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.gridStaticREGISERTSRFInfos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStaticREGISERTSRFInfos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.gridStaticREGISERTSRFInfos.Enabled = False
        Me.gridStaticREGISERTSRFInfos.Location = New System.Drawing.Point(180, 34)
        Me.gridStaticREGISERTSRFInfos.MultiSelect = False
        Me.gridStaticREGISERTSRFInfos.Name = "gridStaticREGISERTSRFInfos"
        Me.gridStaticREGISERTSRFInfos.RowHeadersVisible = False
        Me.gridStaticREGISERTSRFInfos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStaticREGISERTSRFInfos.Size = New System.Drawing.Size(373, 286)
        Me.gridStaticREGISERTSRFInfos.TabIndex = 65
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 100
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 120
    End Sub

End Class
