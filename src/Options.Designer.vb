<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Options))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.LblTopGradient = New System.Windows.Forms.Label
        Me.LblSecondColor = New System.Windows.Forms.Label
        Me.LblFirstColor = New System.Windows.Forms.Label
        Me.BtnTopGrad2 = New System.Windows.Forms.Button
        Me.BtnTopGrad1 = New System.Windows.Forms.Button
        Me.BtnTopGrad2Def = New System.Windows.Forms.Button
        Me.BtnTopGrad1Def = New System.Windows.Forms.Button
        Me.TextBoxFaviconXT = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBoxixtfile = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LblTopGradient
        '
        resources.ApplyResources(Me.LblTopGradient, "LblTopGradient")
        Me.LblTopGradient.Name = "LblTopGradient"
        '
        'LblSecondColor
        '
        resources.ApplyResources(Me.LblSecondColor, "LblSecondColor")
        Me.LblSecondColor.Name = "LblSecondColor"
        '
        'LblFirstColor
        '
        resources.ApplyResources(Me.LblFirstColor, "LblFirstColor")
        Me.LblFirstColor.Name = "LblFirstColor"
        '
        'BtnTopGrad2
        '
        resources.ApplyResources(Me.BtnTopGrad2, "BtnTopGrad2")
        Me.BtnTopGrad2.BackColor = System.Drawing.Color.White
        Me.BtnTopGrad2.Name = "BtnTopGrad2"
        '
        'BtnTopGrad1
        '
        resources.ApplyResources(Me.BtnTopGrad1, "BtnTopGrad1")
        Me.BtnTopGrad1.BackColor = System.Drawing.Color.White
        Me.BtnTopGrad1.Name = "BtnTopGrad1"
        '
        'BtnTopGrad2Def
        '
        resources.ApplyResources(Me.BtnTopGrad2Def, "BtnTopGrad2Def")
        Me.BtnTopGrad2Def.Name = "BtnTopGrad2Def"
        '
        'BtnTopGrad1Def
        '
        resources.ApplyResources(Me.BtnTopGrad1Def, "BtnTopGrad1Def")
        Me.BtnTopGrad1Def.Name = "BtnTopGrad1Def"
        '
        'TextBoxFaviconXT
        '
        resources.ApplyResources(Me.TextBoxFaviconXT, "TextBoxFaviconXT")
        Me.TextBoxFaviconXT.Name = "TextBoxFaviconXT"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'CheckBoxixtfile
        '
        resources.ApplyResources(Me.CheckBoxixtfile, "CheckBoxixtfile")
        Me.CheckBoxixtfile.Name = "CheckBoxixtfile"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CheckBoxixtfile)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxFaviconXT)
        Me.Controls.Add(Me.BtnTopGrad2)
        Me.Controls.Add(Me.BtnTopGrad1)
        Me.Controls.Add(Me.BtnTopGrad2Def)
        Me.Controls.Add(Me.BtnTopGrad1Def)
        Me.Controls.Add(Me.LblSecondColor)
        Me.Controls.Add(Me.LblFirstColor)
        Me.Controls.Add(Me.LblTopGradient)
        Me.Menu = Me.mainMenu1
        Me.Name = "Options"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblTopGradient As System.Windows.Forms.Label
    Friend WithEvents LblSecondColor As System.Windows.Forms.Label
    Friend WithEvents LblFirstColor As System.Windows.Forms.Label
    Friend WithEvents BtnTopGrad2 As System.Windows.Forms.Button
    Friend WithEvents BtnTopGrad1 As System.Windows.Forms.Button
    Friend WithEvents BtnTopGrad2Def As System.Windows.Forms.Button
    Friend WithEvents BtnTopGrad1Def As System.Windows.Forms.Button
    Friend WithEvents TextBoxFaviconXT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxixtfile As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
