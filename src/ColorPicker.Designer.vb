<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorPicker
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ColorPicker))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.ButtonOK = New System.Windows.Forms.MenuItem
        Me.ButtonCancel = New System.Windows.Forms.MenuItem
        Me.TrackBarRouge = New System.Windows.Forms.TrackBar
        Me.TrackBarBleu = New System.Windows.Forms.TrackBar
        Me.TrackBarVert = New System.Windows.Forms.TrackBar
        Me.TextBoxRouge = New System.Windows.Forms.TextBox
        Me.TextBoxVert = New System.Windows.Forms.TextBox
        Me.TextBoxBleu = New System.Windows.Forms.TextBox
        Me.lblrouge = New System.Windows.Forms.Label
        Me.lblblue = New System.Windows.Forms.Label
        Me.lblgreen = New System.Windows.Forms.Label
        Me.Lblresult = New System.Windows.Forms.Label
        Me.Pbox_palette = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.ButtonOK)
        Me.mainMenu1.MenuItems.Add(Me.ButtonCancel)
        '
        'ButtonOK
        '
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        '
        'ButtonCancel
        '
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        '
        'TrackBarRouge
        '
        resources.ApplyResources(Me.TrackBarRouge, "TrackBarRouge")
        Me.TrackBarRouge.Maximum = 255
        Me.TrackBarRouge.Name = "TrackBarRouge"
        Me.TrackBarRouge.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TrackBarBleu
        '
        resources.ApplyResources(Me.TrackBarBleu, "TrackBarBleu")
        Me.TrackBarBleu.Maximum = 255
        Me.TrackBarBleu.Name = "TrackBarBleu"
        Me.TrackBarBleu.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TrackBarVert
        '
        resources.ApplyResources(Me.TrackBarVert, "TrackBarVert")
        Me.TrackBarVert.Maximum = 255
        Me.TrackBarVert.Name = "TrackBarVert"
        Me.TrackBarVert.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TextBoxRouge
        '
        resources.ApplyResources(Me.TextBoxRouge, "TextBoxRouge")
        Me.TextBoxRouge.Name = "TextBoxRouge"
        '
        'TextBoxVert
        '
        resources.ApplyResources(Me.TextBoxVert, "TextBoxVert")
        Me.TextBoxVert.Name = "TextBoxVert"
        '
        'TextBoxBleu
        '
        resources.ApplyResources(Me.TextBoxBleu, "TextBoxBleu")
        Me.TextBoxBleu.Name = "TextBoxBleu"
        '
        'lblrouge
        '
        resources.ApplyResources(Me.lblrouge, "lblrouge")
        Me.lblrouge.Name = "lblrouge"
        '
        'lblblue
        '
        resources.ApplyResources(Me.lblblue, "lblblue")
        Me.lblblue.Name = "lblblue"
        '
        'lblgreen
        '
        resources.ApplyResources(Me.lblgreen, "lblgreen")
        Me.lblgreen.Name = "lblgreen"
        '
        'Lblresult
        '
        resources.ApplyResources(Me.Lblresult, "Lblresult")
        Me.Lblresult.Name = "Lblresult"
        '
        'Pbox_palette
        '
        resources.ApplyResources(Me.Pbox_palette, "Pbox_palette")
        Me.Pbox_palette.Name = "Pbox_palette"
        '
        'ColorPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TrackBarRouge)
        Me.Controls.Add(Me.Lblresult)
        Me.Controls.Add(Me.lblgreen)
        Me.Controls.Add(Me.lblblue)
        Me.Controls.Add(Me.lblrouge)
        Me.Controls.Add(Me.TextBoxBleu)
        Me.Controls.Add(Me.TextBoxVert)
        Me.Controls.Add(Me.TextBoxRouge)
        Me.Controls.Add(Me.TrackBarVert)
        Me.Controls.Add(Me.TrackBarBleu)
        Me.Controls.Add(Me.Pbox_palette)
        Me.Menu = Me.mainMenu1
        Me.Name = "ColorPicker"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOK As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonCancel As System.Windows.Forms.MenuItem
    Private WithEvents Pbox_palette As System.Windows.Forms.PictureBox
    Friend WithEvents TrackBarRouge As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarBleu As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarVert As System.Windows.Forms.TrackBar
    Friend WithEvents TextBoxRouge As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVert As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBleu As System.Windows.Forms.TextBox
    Friend WithEvents lblrouge As System.Windows.Forms.Label
    Friend WithEvents lblblue As System.Windows.Forms.Label
    Friend WithEvents lblgreen As System.Windows.Forms.Label
    Friend WithEvents Lblresult As System.Windows.Forms.Label
End Class
