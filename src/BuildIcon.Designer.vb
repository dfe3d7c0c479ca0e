Imports OpenNETCF.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildIcon
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode dispose pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BuildIcon))
        Me.BtnApply = New System.Windows.Forms.Button
        Me.ProgressBar21 = New OpenNETCF.Windows.Forms.ProgressBar2
        Me.CheckBoxDossIcon = New OpenNETCF.Windows.Forms.CheckBox2
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuBuildPrevious = New System.Windows.Forms.MenuItem
        Me.MenuBuildFinish = New System.Windows.Forms.MenuItem
        Me.CheckBoxStartmenu = New OpenNETCF.Windows.Forms.CheckBox2
        Me.SuspendLayout()
        '
        'BtnApply
        '
        resources.ApplyResources(Me.BtnApply, "BtnApply")
        Me.BtnApply.Name = "BtnApply"
        '
        'ProgressBar21
        '
        resources.ApplyResources(Me.ProgressBar21, "ProgressBar21")
        Me.ProgressBar21.BarColor = System.Drawing.SystemColors.Highlight
        Me.ProgressBar21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBar21.Name = "ProgressBar21"
        Me.ProgressBar21.ShowPercentValueText = True
        Me.ProgressBar21.Step = 0
        '
        'CheckBoxDossIcon
        '
        resources.ApplyResources(Me.CheckBoxDossIcon, "CheckBoxDossIcon")
        Me.CheckBoxDossIcon.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBoxDossIcon.CheckBoxColor = System.Drawing.SystemColors.ControlText
        Me.CheckBoxDossIcon.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CheckBoxDossIcon.Name = "CheckBoxDossIcon"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuBuildPrevious)
        Me.MainMenu1.MenuItems.Add(Me.MenuBuildFinish)
        '
        'MenuBuildPrevious
        '
        resources.ApplyResources(Me.MenuBuildPrevious, "MenuBuildPrevious")
        '
        'MenuBuildFinish
        '
        resources.ApplyResources(Me.MenuBuildFinish, "MenuBuildFinish")
        '
        'CheckBoxStartmenu
        '
        resources.ApplyResources(Me.CheckBoxStartmenu, "CheckBoxStartmenu")
        Me.CheckBoxStartmenu.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBoxStartmenu.CheckBoxColor = System.Drawing.SystemColors.ControlText
        Me.CheckBoxStartmenu.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CheckBoxStartmenu.Name = "CheckBoxStartmenu"
        '
        'BuildIcon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.CheckBoxStartmenu)
        Me.Controls.Add(Me.CheckBoxDossIcon)
        Me.Controls.Add(Me.ProgressBar21)
        Me.Controls.Add(Me.BtnApply)
        Me.Menu = Me.MainMenu1
        Me.Name = "BuildIcon"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnApply As System.Windows.Forms.Button
    Friend WithEvents ProgressBar21 As OpenNETCF.Windows.Forms.ProgressBar2
    Friend WithEvents CheckBoxDossIcon As OpenNETCF.Windows.Forms.CheckBox2
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuBuildPrevious As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBuildFinish As System.Windows.Forms.MenuItem
    Friend WithEvents CheckBoxStartmenu As OpenNETCF.Windows.Forms.CheckBox2
End Class
