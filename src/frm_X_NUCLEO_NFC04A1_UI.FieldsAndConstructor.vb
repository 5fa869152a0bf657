Partial Public Class frm_X_NUCLEO_NFC04A1_UI
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form

    Public EEPROMmemory As New Memoire
    ''' <summary>
    ''' Row tracking starts at 1, not 0, for both the EEPROM and FTM copies.
    ''' </summary>
    Public EEPROM_ligne_courante As Long = 1
    Public FTMmemory As New Memoire
    Public FTM_ligne_courante As Long = 1
    
    Dim glngAddMax As Long = 32767
    Dim gMemoryOrganisation As Long = 16
    Dim gAddressFormat As Long = 4
  
    Public MAXBYTESNUMBER As Long = 256

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form dispose even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
