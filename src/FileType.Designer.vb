<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileType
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileType))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.ProgressBar21 = New OpenNETCF.Windows.Forms.ProgressBar2
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnExtension = New System.Windows.Forms.ColumnHeader
        Me.ColumnType = New System.Windows.Forms.ColumnHeader
        Me.ColumnIcon = New System.Windows.Forms.ColumnHeader
        Me.ColumnCommand = New System.Windows.Forms.ColumnHeader
        Me.ButtonNewExtension = New System.Windows.Forms.Button
        Me.ButtonEditExtension = New System.Windows.Forms.Button
        Me.ButtonDeleteExtension = New System.Windows.Forms.Button
        Me.LblExt = New System.Windows.Forms.Label
        Me.LblFileType = New System.Windows.Forms.Label
        Me.LblIcon = New System.Windows.Forms.Label
        Me.LblApplication = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ProgressBar21
        '
        resources.ApplyResources(Me.ProgressBar21, "ProgressBar21")
        Me.ProgressBar21.BarColor = System.Drawing.SystemColors.Highlight
        Me.ProgressBar21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBar21.Name = "ProgressBar21"
        Me.ProgressBar21.ShowValueText = True
        Me.ProgressBar21.Step = 0
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        '
        'ListView1
        '
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.Columns.Add(Me.ColumnExtension)
        Me.ListView1.Columns.Add(Me.ColumnType)
        Me.ListView1.Columns.Add(Me.ColumnIcon)
        Me.ListView1.Columns.Add(Me.ColumnCommand)
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Name = "ListView1"
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnExtension
        '
        resources.ApplyResources(Me.ColumnExtension, "ColumnExtension")
        '
        'ColumnType
        '
        resources.ApplyResources(Me.ColumnType, "ColumnType")
        '
        'ColumnIcon
        '
        resources.ApplyResources(Me.ColumnIcon, "ColumnIcon")
        '
        'ColumnCommand
        '
        resources.ApplyResources(Me.ColumnCommand, "ColumnCommand")
        '
        'ButtonNewExtension
        '
        resources.ApplyResources(Me.ButtonNewExtension, "ButtonNewExtension")
        Me.ButtonNewExtension.Name = "ButtonNewExtension"
        '
        'ButtonEditExtension
        '
        resources.ApplyResources(Me.ButtonEditExtension, "ButtonEditExtension")
        Me.ButtonEditExtension.Name = "ButtonEditExtension"
        '
        'ButtonDeleteExtension
        '
        resources.ApplyResources(Me.ButtonDeleteExtension, "ButtonDeleteExtension")
        Me.ButtonDeleteExtension.Name = "ButtonDeleteExtension"
        '
        'LblExt
        '
        resources.ApplyResources(Me.LblExt, "LblExt")
        Me.LblExt.Name = "LblExt"
        '
        'LblFileType
        '
        resources.ApplyResources(Me.LblFileType, "LblFileType")
        Me.LblFileType.Name = "LblFileType"
        '
        'LblIcon
        '
        resources.ApplyResources(Me.LblIcon, "LblIcon")
        Me.LblIcon.Name = "LblIcon"
        '
        'LblApplication
        '
        resources.ApplyResources(Me.LblApplication, "LblApplication")
        Me.LblApplication.Name = "LblApplication"
        '
        'FileType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.LblApplication)
        Me.Controls.Add(Me.LblIcon)
        Me.Controls.Add(Me.LblFileType)
        Me.Controls.Add(Me.LblExt)
        Me.Controls.Add(Me.ButtonDeleteExtension)
        Me.Controls.Add(Me.ButtonEditExtension)
        Me.Controls.Add(Me.ButtonNewExtension)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ProgressBar21)
        Me.Menu = Me.mainMenu1
        Me.Name = "FileType"
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ProgressBar21 As OpenNETCF.Windows.Forms.ProgressBar2
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnExtension As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnIcon As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnCommand As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonNewExtension As System.Windows.Forms.Button
    Friend WithEvents ButtonEditExtension As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteExtension As System.Windows.Forms.Button
    Friend WithEvents LblExt As System.Windows.Forms.Label
    Friend WithEvents LblFileType As System.Windows.Forms.Label
    Friend WithEvents LblIcon As System.Windows.Forms.Label
    Friend WithEvents LblApplication As System.Windows.Forms.Label

End Class
