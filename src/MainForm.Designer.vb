<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuTools As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExit As System.Windows.Forms.MenuItem

    Friend WithEvents ImageListView As System.Windows.Forms.ImageList
    Friend WithEvents TextBoxPresentation As OpenNETCF.Windows.Forms.TextBox2
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListViewMain As System.Windows.Forms.ListView

    ' <summary>
    ' Form.Dispose Override 
    ' </summary>
    ' <param name="disposing">true if called from Dispose method, false otherwise</param>
    ' <remarks>If originating from Form.Dispose, we dispose the 
    '   visual components.</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' <summary>
    ' Required method for Windows Form Designer support. 
    ' </summary>
    ' <remarks>Do not change the method contents inside the 
    ' source code editor. The Forms designer might not be able to load 
    ' this method if it was changed manually.</remarks>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuTools = New System.Windows.Forms.MenuItem()
        Me.MenuAbout = New System.Windows.Forms.MenuItem()
        Me.MenuSettings = New System.Windows.Forms.MenuItem()
        Me.MenuExit = New System.Windows.Forms.MenuItem()
        Me.ImageListView = New System.Windows.Forms.ImageList()
        Me.TextBoxPresentation = New OpenNETCF.Windows.Forms.TextBox2()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ListViewMain = New System.Windows.Forms.ListView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuTools)
        '
        'MenuTools
        '
        resources.ApplyResources(Me.MenuTools, "MenuTools")
        Me.MenuTools.MenuItems.Add(Me.MenuAbout)
        Me.MenuTools.MenuItems.Add(Me.MenuSettings)
        Me.MenuTools.MenuItems.Add(Me.MenuExit)
        '
        'MenuAbout
        '
        resources.ApplyResources(Me.MenuAbout, "MenuAbout")
        '
        'MenuSettings
        '
        resources.ApplyResources(Me.MenuSettings, "MenuSettings")
        '
        'MenuExit
        '
        resources.ApplyResources(Me.MenuExit, "MenuExit")
        '
        'ImageListView
        '
        resources.ApplyResources(Me.ImageListView, "ImageListView")
        Me.ImageListView.Images.Clear()
        Me.ImageListView.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Icon))
        Me.ImageListView.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Icon))
        Me.ImageListView.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Icon))
        '
        'TextBoxPresentation
        '
        resources.ApplyResources(Me.TextBoxPresentation, "TextBoxPresentation")
        Me.TextBoxPresentation.CharacterCasing = OpenNETCF.Windows.Forms.CharacterCasing.Normal
        Me.TextBoxPresentation.Name = "TextBoxPresentation"
        '
        'Splitter1
        '
        resources.ApplyResources(Me.Splitter1, "Splitter1")
        Me.Splitter1.Name = "Splitter1"
        '
        'ListViewMain
        '
        resources.ApplyResources(Me.ListViewMain, "ListViewMain")
        resources.ApplyResources(ListViewItem4, "ListViewItem4")
        ListViewItem4.Text = resources.GetString("ListViewMain.Items")
        resources.ApplyResources(ListViewItem5, "ListViewItem5")
        ListViewItem5.Text = resources.GetString("ListViewMain.Items1")
        resources.ApplyResources(ListViewItem6, "ListViewItem6")
        ListViewItem6.Text = resources.GetString("ListViewMain.Items2")
        Me.ListViewMain.Items.Add(ListViewItem4)
        Me.ListViewMain.Items.Add(ListViewItem5)
        Me.ListViewMain.Items.Add(ListViewItem6)
        Me.ListViewMain.LargeImageList = Me.ImageListView
        Me.ListViewMain.Name = "ListViewMain"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ListViewMain)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TextBoxPresentation)
        Me.Menu = Me.mainMenu1
        Me.Name = "MainForm"
        Me.ResumeLayout(False)

    End Sub

End Class
