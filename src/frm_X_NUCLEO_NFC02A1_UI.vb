' Declares designer-managed controls for the form: a DataGridView with three text-box columns and
' a label, all WithEvents so that event handlers can bind to them through Handles clauses.
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_X_NUCLEO_NFC02A1_UI
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents gridStaticOTP As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label14 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this a private instance field, starting at zero.
    ''' </summary>
    Dim gORG As Long
End Class
