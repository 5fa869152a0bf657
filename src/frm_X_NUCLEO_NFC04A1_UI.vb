Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports X_NUCLEO_NFC04A1_namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
