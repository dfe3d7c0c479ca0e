<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dossier
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuDossierPrevious As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDossierNext As System.Windows.Forms.MenuItem
    Friend WithEvents RadioButtonCustom As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPredefined As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox21 As OpenNETCF.Windows.Forms.ListBox2
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ComboBoxNbreIcon As System.Windows.Forms.ComboBox
    Friend WithEvents MenuDossierIcons As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents LabelIcons As System.Windows.Forms.Label
    Friend WithEvents ContextMenuTreeview As System.Windows.Forms.ContextMenu
    Friend WithEvents ContextMenuListbox As System.Windows.Forms.ContextMenu
    Friend WithEvents MnuSelectTreeview As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSelectListbox As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dossier))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuDossierPrevious = New System.Windows.Forms.MenuItem
        Me.MenuDossierNext = New System.Windows.Forms.MenuItem
        Me.MenuDossierIcons = New System.Windows.Forms.MenuItem
        Me.RadioButtonCustom = New System.Windows.Forms.RadioButton
        Me.RadioButtonPredefined = New System.Windows.Forms.RadioButton
        Me.ListBox21 = New OpenNETCF.Windows.Forms.ListBox2
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ContextMenuTreeview = New System.Windows.Forms.ContextMenu
        Me.MnuSelectTreeview = New System.Windows.Forms.MenuItem
        Me.ComboBoxNbreIcon = New System.Windows.Forms.ComboBox
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.LabelIcons = New System.Windows.Forms.Label
        Me.ContextMenuListbox = New System.Windows.Forms.ContextMenu
        Me.MnuSelectListbox = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuDossierPrevious)
        Me.mainMenu1.MenuItems.Add(Me.MenuDossierNext)
        Me.mainMenu1.MenuItems.Add(Me.MenuDossierIcons)
        '
        'MenuDossierPrevious
        '
        resources.ApplyResources(Me.MenuDossierPrevious, "MenuDossierPrevious")
        '
        'MenuDossierNext
        '
        resources.ApplyResources(Me.MenuDossierNext, "MenuDossierNext")
        '
        'MenuDossierIcons
        '
        resources.ApplyResources(Me.MenuDossierIcons, "MenuDossierIcons")
        '
        'RadioButtonCustom
        '
        resources.ApplyResources(Me.RadioButtonCustom, "RadioButtonCustom")
        Me.RadioButtonCustom.Name = "RadioButtonCustom"
        Me.RadioButtonCustom.TabStop = False
        '
        'RadioButtonPredefined
        '
        resources.ApplyResources(Me.RadioButtonPredefined, "RadioButtonPredefined")
        Me.RadioButtonPredefined.Checked = True
        Me.RadioButtonPredefined.Name = "RadioButtonPredefined"
        '
        'ListBox21
        '
        resources.ApplyResources(Me.ListBox21, "ListBox21")
        Me.ListBox21.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox21.BackgroundImage = Nothing
        Me.ListBox21.DataSource = Nothing
        Me.ListBox21.DisplayMember = Nothing
        Me.ListBox21.EvenItemColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ListBox21.ImageList = Nothing
        Me.ListBox21.ItemHeight = 13
        Me.ListBox21.LineColor = System.Drawing.SystemColors.ControlText
        Me.ListBox21.Name = "ListBox21"
        Me.ListBox21.SelectedIndex = -1
        Me.ListBox21.ShowLines = True
        Me.ListBox21.ShowScrollbar = True
        Me.ListBox21.TopIndex = 0
        Me.ListBox21.WrapText = False
        '
        'TreeView1
        '
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.ContextMenu = Me.ContextMenuTreeview
        Me.TreeView1.Name = "TreeView1"
        '
        'ContextMenuTreeview
        '
        Me.ContextMenuTreeview.MenuItems.Add(Me.MnuSelectTreeview)
        '
        'MnuSelectTreeview
        '
        resources.ApplyResources(Me.MnuSelectTreeview, "MnuSelectTreeview")
        '
        'ComboBoxNbreIcon
        '
        resources.ApplyResources(Me.ComboBoxNbreIcon, "ComboBoxNbreIcon")
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items1"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items2"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items3"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items4"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items5"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items6"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items7"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items8"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items9"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items10"))
        Me.ComboBoxNbreIcon.Items.Add(resources.GetString("ComboBoxNbreIcon.Items11"))
        Me.ComboBoxNbreIcon.Name = "ComboBoxNbreIcon"
        '
        'StatusBar1
        '
        resources.ApplyResources(Me.StatusBar1, "StatusBar1")
        Me.StatusBar1.Name = "StatusBar1"
        '
        'LabelIcons
        '
        resources.ApplyResources(Me.LabelIcons, "LabelIcons")
        Me.LabelIcons.Name = "LabelIcons"
        '
        'ContextMenuListbox
        '
        Me.ContextMenuListbox.MenuItems.Add(Me.MnuSelectListbox)
        '
        'MnuSelectListbox
        '
        resources.ApplyResources(Me.MnuSelectListbox, "MnuSelectListbox")
        '
        'Dossier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.LabelIcons)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ComboBoxNbreIcon)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ListBox21)
        Me.Controls.Add(Me.RadioButtonPredefined)
        Me.Controls.Add(Me.RadioButtonCustom)
        Me.Menu = Me.mainMenu1
        Me.Name = "Dossier"
        Me.ResumeLayout(False)

    End Sub 'InitializeComponent
End Class
