<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Skin
    Inherits System.Windows.Forms.Form

    'Form outrepasse la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Skin))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItemHome = New System.Windows.Forms.MenuItem
        Me.MenuSkinNext = New System.Windows.Forms.MenuItem
        Me.ComboBoxIconsSet = New System.Windows.Forms.ComboBox
        Me.LblSkinInf = New System.Windows.Forms.Label
        Me.LblIconsetDesc = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItemHome)
        Me.mainMenu1.MenuItems.Add(Me.MenuSkinNext)
        '
        'MenuItemHome
        '
        resources.ApplyResources(Me.MenuItemHome, "MenuItemHome")
        '
        'MenuSkinNext
        '
        resources.ApplyResources(Me.MenuSkinNext, "MenuSkinNext")
        '
        'ComboBoxIconsSet
        '
        resources.ApplyResources(Me.ComboBoxIconsSet, "ComboBoxIconsSet")
        Me.ComboBoxIconsSet.Name = "ComboBoxIconsSet"
        '
        'LblSkinInf
        '
        resources.ApplyResources(Me.LblSkinInf, "LblSkinInf")
        Me.LblSkinInf.Name = "LblSkinInf"
        '
        'LblIconsetDesc
        '
        resources.ApplyResources(Me.LblIconsetDesc, "LblIconsetDesc")
        Me.LblIconsetDesc.Name = "LblIconsetDesc"
        '
        'Skin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ComboBoxIconsSet)
        Me.Controls.Add(Me.LblSkinInf)
        Me.Controls.Add(Me.LblIconsetDesc)
        Me.Menu = Me.mainMenu1
        Me.Name = "Skin"
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ComboBoxIconsSet As System.Windows.Forms.ComboBox
    Friend WithEvents LblSkinInf As System.Windows.Forms.Label
    Friend WithEvents LblIconsetDesc As System.Windows.Forms.Label
    Friend WithEvents MenuSkinNext As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHome As System.Windows.Forms.MenuItem

End Class
