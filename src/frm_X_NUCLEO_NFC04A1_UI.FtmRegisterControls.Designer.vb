Partial Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form


    Friend WithEvents tabAREAs As TabControl
    Friend WithEvents tabEEPROM As TabPage
    Friend WithEvents tabFTM As TabPage
    Friend WithEvents tabStaticRegisters As TabPage
    Friend WithEvents gridStaticREGISTERS As DataGridView
    Friend WithEvents panStaticREGISTERS As Panel
    Friend WithEvents butDisplayWriteStaticREGISTER As Button
    Friend WithEvents butStaticREGISTERSread As Button
    Friend WithEvents txtStaticREGISTERaddress As TextBox
    Friend WithEvents butStaticREGISTERSreadAll As Button
    Friend WithEvents tabPasswordManagement As TabPage
    Public WithEvents panWriteDataFTM As Panel
    Friend WithEvents lblAutoFillFTM As Label
    Friend WithEvents mskFillFTM As MaskedTextBox
    Friend WithEvents butCancelWriteFTM As Button
    Friend WithEvents butWriteFTM As Button
    Friend WithEvents PWDataFTM_11 As MaskedTextBox
    Friend WithEvents PWDataFTM_15 As MaskedTextBox
    Friend WithEvents PWDataFTM_14 As MaskedTextBox
    Friend WithEvents PWDataFTM_13 As MaskedTextBox
    Friend WithEvents PWDataFTM_12 As MaskedTextBox
    Friend WithEvents PWDataFTM_10 As MaskedTextBox
    Friend WithEvents PWDataFTM_9 As MaskedTextBox
    Friend WithEvents PWDataFTM_8 As MaskedTextBox
    Friend WithEvents PWDataFTM_7 As MaskedTextBox
    Friend WithEvents PWDataFTM_6 As MaskedTextBox
    Friend WithEvents PWDataFTM_5 As MaskedTextBox
    Friend WithEvents PWDataFTM_4 As MaskedTextBox
    Friend WithEvents PWDataFTM_3 As MaskedTextBox
    Friend WithEvents PWDataFTM_2 As MaskedTextBox
    Friend WithEvents PWDataFTM_1 As MaskedTextBox
    Friend WithEvents PWDataFTM_0 As MaskedTextBox
    Friend WithEvents lstReadFTMView As ListBox
    Friend WithEvents tabDynamicRegisters As TabPage
    Friend WithEvents gridDynamicREGISTERS As DataGridView
    Friend WithEvents tabStaticRegistersRFinfos As TabPage
    Friend WithEvents gridStaticREGISERTSRFInfos As DataGridView
    Friend WithEvents gridDynamicREGISTERSbits As DataGridView
    Friend WithEvents pictDynamicREGISTERSarrow As PictureBox
    Friend WithEvents pictStaticREGISTERSarrow As PictureBox
    Friend WithEvents gridStaticREGISTERSbits As DataGridView
    Friend WithEvents panDynamicREGISTERS As Panel
    Friend WithEvents txtDynamicREGISTERSaddress As TextBox
    Friend WithEvents butDynamicREGISTERSreadAll As Button
End Class
