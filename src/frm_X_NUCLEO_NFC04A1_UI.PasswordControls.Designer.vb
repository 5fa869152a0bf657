Partial Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCFileIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCFileData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCfileLabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblGPO As System.Windows.Forms.Label
    Friend WithEvents lblGPOpinValue As System.Windows.Forms.Label
    Friend WithEvents txtGPOpinValue As System.Windows.Forms.TextBox
    Friend WithEvents but_ReadGPOpin As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents butDynamicREGISTERSread_I2CSSO As System.Windows.Forms.Button
    Friend WithEvents pictDynamicREGISTERSarrow_PASSWORD As System.Windows.Forms.PictureBox
    Friend WithEvents gridDynamicREGISTERSbits_I2CSSO As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gridDynamicREGISTERS_PASSWORD As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents panPresentWriteDataPASSWORD As System.Windows.Forms.Panel
    Friend WithEvents butPresentPASSWORD As System.Windows.Forms.Button
    Friend WithEvents lblAutoFillPASSWORD As System.Windows.Forms.Label
    Friend WithEvents mskFillPASSWORD As System.Windows.Forms.MaskedTextBox
    Friend WithEvents butCancelPresentWritePASSWORD As System.Windows.Forms.Button
    Friend WithEvents butWritePASSWORD As System.Windows.Forms.Button
    Friend WithEvents PWDataPASSWORD_0 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents panPASSWORD As System.Windows.Forms.Panel
    Friend WithEvents butDisplayPresentPASSWORD As System.Windows.Forms.Button
    Friend WithEvents butDisplayWritePASSWORD As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblLPD As System.Windows.Forms.Label
    Friend WithEvents but_SetLPDpin As System.Windows.Forms.Button
    Friend WithEvents but_ResetLPDpin As System.Windows.Forms.Button
    Friend WithEvents lblMBdynRegister As System.Windows.Forms.Label
    Public WithEvents panWriteDataMBdynReg As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtMBdynRegData As System.Windows.Forms.TextBox
    Friend WithEvents butCancelWriteMBdynReg As System.Windows.Forms.Button
    Friend WithEvents butWriteMBdynReg As System.Windows.Forms.Button
    Friend WithEvents butWriteDynamicRegister_MB_CTRL As System.Windows.Forms.Button

    Private WithEvents scrollbarlistview As MyListener
End Class
