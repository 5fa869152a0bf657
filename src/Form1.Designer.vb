<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.XNUCLEOSHIELDSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HELPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuStrip1
        '
        Me.mnuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XNUCLEOSHIELDSToolStripMenuItem, Me.HELPToolStripMenuItem})
        Me.mnuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.mnuStrip1.Name = "mnuStrip1"
        Me.mnuStrip1.Size = New System.Drawing.Size(1131, 24)
        Me.mnuStrip1.TabIndex = 1
        Me.mnuStrip1.Text = "MenuStrip1"
        '
        'XNUCLEOSHIELDSToolStripMenuItem
        '
        Me.XNUCLEOSHIELDSToolStripMenuItem.Name = "XNUCLEOSHIELDSToolStripMenuItem"
        Me.XNUCLEOSHIELDSToolStripMenuItem.Size = New System.Drawing.Size(124, 20)
        Me.XNUCLEOSHIELDSToolStripMenuItem.Text = "X-NUCLEO SHIELDS"
        '
        'HELPToolStripMenuItem
        '
        Me.HELPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HELPToolStripMenuItem.Name = "HELPToolStripMenuItem"
        Me.HELPToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.HELPToolStripMenuItem.Text = "HELP"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 595)
        Me.Controls.Add(Me.mnuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuStrip1
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.mnuStrip1.ResumeLayout(False)
        Me.mnuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents XNUCLEOSHIELDSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HELPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
