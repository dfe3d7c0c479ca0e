<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.LblCopyright = New System.Windows.Forms.Label()
        Me.LinkLabelSELRILIA = New System.Windows.Forms.LinkLabel()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.PictureBox21 = New OpenNETCF.Windows.Forms.PictureBox2()
        Me.SuspendLayout()
        '
        'LblCopyright
        '
        Me.LblCopyright.ForeColor = System.Drawing.SystemColors.ControlDark
        resources.ApplyResources(Me.LblCopyright, "LblCopyright")
        Me.LblCopyright.Name = "LblCopyright"
        '
        'LinkLabelSELRILIA
        '
        resources.ApplyResources(Me.LinkLabelSELRILIA, "LinkLabelSELRILIA")
        Me.LinkLabelSELRILIA.Name = "LinkLabelSELRILIA"
        '
        'LblVersion
        '
        resources.ApplyResources(Me.LblVersion, "LblVersion")
        Me.LblVersion.Name = "LblVersion"
        '
        'PictureBox21
        '
        resources.ApplyResources(Me.PictureBox21, "PictureBox21")
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.TransparentColor = System.Drawing.Color.White
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.PictureBox21)
        Me.Controls.Add(Me.LblCopyright)
        Me.Controls.Add(Me.LinkLabelSELRILIA)
        Me.Controls.Add(Me.LblVersion)
        Me.Menu = Me.mainMenu1
        Me.Name = "About"
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents LblCopyright As System.Windows.Forms.Label
    Friend WithEvents LinkLabelSELRILIA As System.Windows.Forms.LinkLabel
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents PictureBox21 As OpenNETCF.Windows.Forms.PictureBox2
End Class
