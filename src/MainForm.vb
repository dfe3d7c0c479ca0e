' Runs the launcher's main window: it shows three list items that open a skin dialog, start an
' external program whose path is kept in the registry, or open a file-type dialog. On load it
' writes default gradient colours to the registry if they are missing, picks 32- or 64-pixel icons
' from the screen scaling, and prepares the application folders. Each resize recomputes the scale
' factors and redraws the top bar gradient from those registry colours. The caption and other
' visible text come from culture-specific string resources.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Reflection
Imports OpenNETCF.Windows.Forms
Imports OpenNETCF.IO
Imports OpenNETCF
Imports System.Data
Imports Microsoft.Win32
Imports System.Globalization
Imports System.Resources
Public Class MainForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Every caption and message on this form is looked up through this manager and the culture
    ''' below, so a missing resource name shows up as empty or missing text rather than a compile
    ''' error.
    ''' </summary>
    Dim rm As New ResourceManager("IconXT.Strings", Assembly.GetExecutingAssembly())
    Dim ci As CultureInfo = CultureInfo.CurrentCulture

    ' XScaleFac and YScaleFac are form variables that 
    ' store scale factors for width and height respectively.
    Dim xScaleFac, yScaleFac As Single

    Shared Sub Main()
        Application.Run(MainForm)
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Créer un TransparentLabel
        Dim MainGrd As New TransparentLabel
        MainGrd.Font = New Font("Tahoma", 8, FontStyle.Bold)
        ' The position and size are in 96-DPI units scaled by the factors. At factor 2 the label
        ' sits at (6,4) and is 200 by 32 pixels.
        MainGrd.Bounds = New Rectangle(3 * XScaleFac, 2 * YScaleFac, 100 * XScaleFac, 16 * YScaleFac)
        MainGrd.Text = rm.GetString("MainGrd", ci)
        ' The label is a child of the picture box, so it is drawn over the gradient bar.
        PictureBox1.Controls.Add(MainGrd)
        MainGrd.BringToFront()

        '-- set default registry values
        Try
            ' CreateSubKey opens the key or creates it if it is absent. Any registry failure is
            ' swallowed, which leaves the default unwritten.
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
            Dim value As Object = key.GetValue("TopBarGrad1")
            If value Is Nothing Then
                ' The colour is stored as its ARGB integer in text. Because the alpha is 255 that
                ' integer is negative, and MainForm_Resize turns it back into a colour with CInt
                ' and Color.FromArgb. An existing value is never overwritten, so a user's choice
                ' survives restarts.
                key.SetValue("TopBarGrad1", Color.FromArgb(196, 196, 255).ToArgb.ToString)
            End If
            key.Close()
        Catch ex As Exception
        End Try
        Try
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
            Dim value As Object = key.GetValue("TopBarGrad2")
            If value Is Nothing Then
                key.SetValue("TopBarGrad2", Color.FromArgb(118, 132, 255).ToArgb.ToString)
            End If
            key.Close()
        Catch ex As Exception
        End Try
        ' The bar was drawn during InitializeComponent, before the defaults above were written.
        MainForm_Resize(Me, EventArgs.Empty)

        ' A width of 192 means twice the 96-DPI baseline, so 64-pixel icons are used. Any other
        ' value falls back to 32 pixels. Both branches assume the list view already holds at least
        ' three items, in the same order as the images.
        If AutoScaleDimensions.Width = 192 Then
            Dim ImagelistSq64 As New ImageList
            ImagelistSq64.ImageSize = New Size(64, 64)
            ImagelistSq64.Images.Add(My.Resources.Folder64)
            ImagelistSq64.Images.Add(My.Resources.PIE64)
            ImagelistSq64.Images.Add(My.Resources.filetype64)
            ListViewMain.LargeImageList = ImagelistSq64
            ListViewMain.Items(0).ImageIndex = 0
            ListViewMain.Items(1).ImageIndex = 1
            ListViewMain.Items(2).ImageIndex = 2
        Else
            Dim ImagelistSq32 As New ImageList
            ImagelistSq32.ImageSize = New Size(32, 32)
            ImagelistSq32.Images.Add(My.Resources.Folder32)
            ImagelistSq32.Images.Add(My.Resources.PIE32)
            ImagelistSq32.Images.Add(My.Resources.Filetype32)
            ListViewMain.LargeImageList = ImagelistSq32
            ListViewMain.Items(0).ImageIndex = 0
            ListViewMain.Items(1).ImageIndex = 1
            ListViewMain.Items(2).ImageIndex = 2
        End If

        ' Variable Globales
        appath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' Both paths are computed once here, from the assembly's folder and the Programs special
        ' folder.
        PathStartMenu = Environment2.GetFolderPath(Environment2.SpecialFolder.Programs)

        Dim RepSkins As String = appath & "\Skins"
        ' The Skins folder is created beside the executable if it does not exist yet.
        If Not System.IO.Directory.Exists(RepSkins) Then
            System.IO.Directory.CreateDirectory(RepSkins)
        End If

        Call LogFile.createlog()
        ' Textbox
        TextBoxPresentation.Text = rm.GetString("Presentation1", ci) & vbCrLf _
              & rm.GetString("Presentation2", ci)
    End Sub

    Private Sub MenuNext_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ' Exit from the application
    Private Sub MenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuExit.Click
        Me.Close()
    End Sub

    ' Display the Settings Form
    Private Sub MenuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSettings.Click
        Dim FormOptions As New Options
        ' The caption is blanked while the modal dialog is open and restored afterwards.
        ' ShowDialog returns only after the dialog closes, and Dispose then releases it.
        Me.Text = ""
        FormOptions.ShowDialog()
        FormOptions.Dispose()
        Me.Text = "IconXT"
    End Sub

    Private Sub MainForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    End Sub

    ' Generate a About Form
    Private Sub MenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAbout.Click
        Dim FormAbout As New About
        Me.Text = ""
        FormAbout.ShowDialog()
        FormAbout.Dispose()
        Me.Text = "IconXT"
    End Sub

    Private Sub ListViewMain_ItemActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListViewMain.ItemActivate
        ' Display the item selected
        If ListViewMain.SelectedIndices.Count > 0 Then
            Dim lvitm As ListViewItem = ListViewMain.Items(ListViewMain.SelectedIndices(0))
            ' The item's position decides the action: 0 opens the skin dialog, 1 starts the
            ' external program and 2 opens the file-type dialog.
            Select Case lvitm.Index
                Case 0
                    Dim FormSkin As New Skin
                    Me.Text = ""
                    FormSkin.ShowDialog()
                    FormSkin.Dispose()
                    Me.Text = "IconXT"
                Case 1
                    Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
                    Dim value As Object = key.GetValue("PathFaviconXT")
                    key.Close()
                    ' If the PathFaviconXT value is missing, or starting the process at that path
                    ' throws, the same warning message is shown.
                    If value Is Nothing Then
                        MsgBox(rm.GetString("FaviconXTWarning", ci), MsgBoxStyle.Exclamation)
                    Else
                        ' If the Path Favicon XT in registry exist 
                        ' Start Favicon XT
                        Try
                            Dim i As New ProcessStartInfo
                            i.FileName = value.ToString()
                            Process.Start(i)
                            Return
                        Catch ex As Exception
                            MsgBox(rm.GetString("FaviconXTWarning", ci), MsgBoxStyle.Exclamation)
                            Return
                        End Try
                    End If
                Case 2
                    Dim FormType As New FileType
                    Me.Text = ""
                    FormType.ShowDialog()
                    FormType.Dispose()
                    Me.Text = "IconXT"
                Case Else
                    MsgBox(rm.GetString("Warning", ci))
            End Select
        End If
    End Sub

    Private Sub MainForm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus

    End Sub

    ' Change the textbox when you switch an item
    Private Sub ListViewMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListViewMain.SelectedIndexChanged
        If ListViewMain.SelectedIndices.Count > 0 Then
            Dim lvitm As ListViewItem = ListViewMain.Items(ListViewMain.SelectedIndices(0))
            ' The description text follows the same item order as ListViewMain_ItemActivate, so
            ' adding or reordering items means updating both Select blocks.
            Select Case lvitm.Index
                Case 0
                    TextBoxPresentation.Text = rm.GetString("PresentationIconXT", ci)
                Case 1
                    TextBoxPresentation.Text = rm.GetString("PresentationFaviconXT", ci)
                Case 2
                    TextBoxPresentation.Text = rm.GetString("PresentationFileType", ci)
                Case Else
                    MsgBox(rm.GetString("Warning", ci))
            End Select
        End If
    End Sub

    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Determine scaling factor.
        YScaleFac = Me.AutoScaleDimensions.Height / 96.0
        ' Recomputing the factors on every resize keeps them current for MainForm_Load, which runs
        ' this handler again after writing the defaults.
        XScaleFac = Me.AutoScaleDimensions.Width / 96.0

        PictureBox1.Width = Me.Width
        Dim bmp As Bitmap
        Dim g As Graphics = Nothing
        ' The bar is 20 units high. At factor 2 the bitmap is 40 pixels high and as wide as the
        ' form.
        bmp = New Bitmap(Me.Width, CInt(20 * YScaleFac))
        g = Graphics.FromImage(bmp)
        Try
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
            ' Colours are read back with CInt from the stored strings. If the key or a value is
            ' unreadable, the exception is swallowed and the bar keeps a blank bitmap.
            Gradient2.Drawgradient(g, Color.FromArgb(CInt(key.GetValue("TopBarGrad1"))), Color.FromArgb(CInt(key.GetValue("TopBarGrad2"))), New Rectangle(0, 0, Me.Width, 20 * YScaleFac))
            key.Close()
        Catch ex As Exception
        End Try
        Dim previous As Image = PictureBox1.Image
        PictureBox1.Image = bmp
        ' The bitmap stays in use as the PictureBox image; the one it replaces is disposed.
        If previous IsNot Nothing Then previous.Dispose()
        ' Disposing the Graphics releases only the drawing surface; the bitmap it drew on stays
        ' valid as the picture box image.
        g.Dispose()
    End Sub
End Class
