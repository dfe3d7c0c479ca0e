' Shows a form where the user picks a target folder in one of two ways: from a predefined list
' read per language from FolderInfo.xml, or from a directory tree that is filled one level at a
' time. With the tree, the user also picks an icon number. Selecting a tree node stores its path
' with a trailing separator in SelectedFolder and its caption in SelectedFolderName. The Next
' command checks these and copies them into shared values such as Dossier_folderpath and
' VarGlobales.Mode. It then opens BuildIcon modally and closes this form if VarGlobales.Finish
' came back True.
Imports Microsoft.Win32
Imports System.Globalization
Imports System.Resources
Imports System.IO
Imports System.Xml
Imports System.Drawing.Drawing2D


Public Class Dossier
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Root of the tree: the bare directory separator character, which RecupPath compares against
    ''' so the root keeps no extra separator.
    ''' </summary>
    Public gDossierRacine As String = IO.Path.DirectorySeparatorChar
    ''' <summary>
    ''' Empty until a tree node is selected; MenuDossierNext_Click treats empty as no folder chosen.
    ''' </summary>
    Dim SelectedFolder As String
    Dim SelectedFolderName As String
    'Création objet langage
    Dim rm As ResourceManager = New ResourceManager("IconXT.Strings", System.Reflection.Assembly.GetExecutingAssembly())
    ''' <summary>
    ''' Culture used both to fetch localized strings and to choose which language section of
    ''' FolderInfo.xml is read.
    ''' </summary>
    Dim ci As CultureInfo = CultureInfo.CurrentCulture

    'Variables Redim
    Dim xScaleFac As Single
    ''' <summary>
    ''' Ratios of the form's design DPI to 96, used to scale hand-placed pixel sizes in
    ''' Dossier_Load.
    ''' </summary>
    Dim yScaleFac As Single

    ''' <summary>
    ''' The two modes share the same screen area, so exactly one of list or tree (with its icon
    ''' picker) is visible. Switching to the tree clears SelectedFolder, so Next asks for a fresh
    ''' node selection.
    ''' </summary>
    Private Sub RadioButtonPredefined_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPredefined.CheckedChanged
        If RadioButtonPredefined.Checked = True Then
            Me.ListBox21.Visible = True
            Me.TreeView1.Visible = False
            Me.ComboBoxNbreIcon.Visible = False
            Me.LabelIcons.Visible = False
        Else
            Me.ListBox21.Visible = False
            Me.TreeView1.Visible = True
            Me.ComboBoxNbreIcon.Visible = True
            Me.LabelIcons.Visible = True
            Me.SelectedFolder = ""
        End If
    End Sub

#Region "Arborescence Treeview"
    ''' <summary>
    ''' Adds a single root node under a localized caption, then lists its direct subfolders at once;
    ''' deeper levels wait for BeforeExpand.
    ''' </summary>
    Sub ChargerArborescence()
        Dim nodRacine As New TreeNodeDirectory(gDossierRacine)
        nodRacine.Text = rm.GetString("RootName", ci)
        Me.TreeView1.Nodes.Add(nodRacine)
        ComposerArborescenceDossier(nodRacine)
    End Sub

    ''' <summary>
    ''' Rebuilds one level of children from disk. Clearing first removes the dummy child or an
    ''' earlier listing, so expanding twice never duplicates nodes. A placeholder TreeNode is added
    ''' only to folders that have subfolders, which makes the tree show an expand sign without
    ''' reading the deeper level yet.
    ''' </summary>
    Private Sub ComposerArborescenceDossier(ByVal wRacine As TreeNodeDirectory)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        wRacine.Nodes.Clear()
        Dim aDossier() As String
        aDossier = Directory.GetDirectories(wRacine.Path)

        Dim sDossier As String
        Dim aSousDossier() As String
        Dim nodDossier As TreeNodeDirectory
        For Each sDossier In aDossier
            nodDossier = New TreeNodeDirectory(sDossier)
            ' Subfolders are listed here only to decide whether the node needs the dummy child; a
            ' folder this user may not read is shown as one without subfolders.
            Try
                aSousDossier = Directory.GetDirectories(sDossier)
            Catch ex As Exception
                aSousDossier = New String() {}
            End Try
            If aSousDossier.Length > 0 Then
                nodDossier.Nodes.Add(New TreeNode())
            End If
            ' Affectation de la première image
            nodDossier.ImageIndex = 0
            wRacine.Nodes.Add(nodDossier)
        Next
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The caption goes to SelectedFolderName, so choosing the root stores the localized root name
    ''' rather than a folder name.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim wNode As TreeNodeDirectory
        wNode = CType(e.Node, TreeNodeDirectory)
        Me.SelectedFolderName = wNode.Text
        RecupPath(wNode.Path)
    End Sub

    Sub RecupPath(ByVal wPath As String)
        If wPath = gDossierRacine Then
            Me.SelectedFolder = gDossierRacine
        Else
            ' Paths are stored with a trailing backslash, e.g. "\Windows" becomes "\Windows\"; the
            ' root stays as it is ("\" on the device) so it never becomes "\\".
            Me.SelectedFolder = wPath + "\"
        End If
        ' Status bar shows "icon | folder", e.g. "103 | \Program Files\"; the icon part is blank
        ' until an icon number is chosen.
        StatusBar1.Text = ComboBoxNbreIcon.SelectedItem & " | " & Me.SelectedFolder
    End Sub
#End Region

    Private Sub ListerFichiers(ByVal wPath As String, Optional ByVal wSelection As String = "")
    End Sub

    ''' <summary>
    ''' Runs the scaling setup before anything else because the title label and list item height
    ''' below depend on it.
    ''' </summary>
    Private Sub Dossier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Redim stats
        Me.yScaleFac = Me.AutoScaleDimensions.Height / 96
        Me.xScaleFac = Me.AutoScaleDimensions.Width / 96

        ' creation objet titre
        Dim lbl As New TransparentLabel
        lbl.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
        ' Design sizes are in 96-DPI pixels; at 192 DPI the factor is 2, so the label lands at (6,
        ' 4) with size 200 x 32.
        lbl.Bounds = New Rectangle(3 * xScaleFac, 2 * yScaleFac, 100 * xScaleFac, 16 * yScaleFac)
        lbl.Text = "Configuration"
        Me.Controls.Add(lbl)
        lbl.BringToFront()
        ListBox21.ItemHeight = 13 * yScaleFac
        ListBox21.ContextMenu = ContextMenuListbox
        ChargerArborescence()

        ' Only these four languages have a predefined list. Any other language disables that
        ' choice and forces the tree.
        If ci.TwoLetterISOLanguageName = "en" Or ci.TwoLetterISOLanguageName = "fr" Or ci.TwoLetterISOLanguageName = "no" Or ci.TwoLetterISOLanguageName = "de" Then
            Try
                Dim xmlDoc As New XmlDocument()
                ' Nothing is resolved outside the file itself while loading.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(IO.Path.Combine(appath, "FolderInfo.xml"))
                ' Takes one entry per folder element under the current language's element, using
                ' the text of that element's first child node. Any load or parse error is shown in
                ' a message box, leaving the list as far as it got.
                Dim foldersNode = xmlDoc.SelectNodes("/foldersinfo/" + ci.TwoLetterISOLanguageName + "/folder")
                Dim foldernode As Xml.XmlNode
                For Each foldernode In foldersNode
                    ListBox21.Items.Add(foldernode.ChildNodes.Item(0).InnerText)
                Next
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            Me.RadioButtonPredefined.Enabled = False
            Me.RadioButtonCustom.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Each expansion of a node that has children rebuilds that node's level from disk before it
    ''' opens.
    ''' </summary>
    Private Sub TreeView1_BeforeExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        If e.Node.Nodes.Count > 0 Then
            If TypeOf e.Node.Nodes(0) Is System.Windows.Forms.TreeNode Then
                Dim wNode As TreeNodeDirectory
                wNode = CType(e.Node, TreeNodeDirectory)
                ComposerArborescenceDossier(wNode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In tree mode the icon number is stored before the folder is checked, and the predefined path
    ''' stores only a name, not a folder path. In both modes the shared values are set before
    ''' BuildIcon opens. Finish is reset before closing so a later run of the dialog starts cleared.
    ''' </summary>
    Private Sub MenuDossierNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDossierNext.Click
        If Me.RadioButtonCustom.Checked = True Then
            If Me.ComboBoxNbreIcon.SelectedItem = "" Then
                MsgBox(rm.GetString("IconWarning", ci), MsgBoxStyle.Exclamation)
            Else
                Dossier_foldericon = Me.ComboBoxNbreIcon.SelectedItem
                If Me.SelectedFolder = "" Then
                    MsgBox(rm.GetString("FolderWarning", ci), MsgBoxStyle.Exclamation)
                Else
                    MsgBox(Me.SelectedFolder)

                    Dossier_folderpath = Me.SelectedFolder
                    Dossier_foldername = Me.SelectedFolderName
                    VarGlobales.Mode = "Custom"
                    Dim wfBuild As New BuildIcon
                    Me.Text = ""
                    wfBuild.ShowDialog()
                    wfBuild.Dispose()
                    Me.Text = "IconXT"
                    If VarGlobales.Finish = True Then
                        VarGlobales.Finish = False
                        Me.Close()
                    End If
                End If
            End If

        Else
            ' A negative index means no list entry is selected.
            If Me.ListBox21.SelectedIndex < 0 Or Me.ListBox21.SelectedIndex > Me.ListBox21.Items.Count Then
                MsgBox(rm.GetString("FolderWarning", ci), MsgBoxStyle.Exclamation)
            Else

                MsgBox(Me.ListBox21.Items(Me.ListBox21.SelectedIndex).Text)
                Dossier_foldername = Me.ListBox21.Items(Me.ListBox21.SelectedIndex).Text
                VarGlobales.Mode = "Predefined"
                Dim wfBuild As New BuildIcon
                Me.Text = ""
                wfBuild.ShowDialog()
                wfBuild.Dispose()
                Me.Text = "IconXT"
                If VarGlobales.Finish = True Then
                    VarGlobales.Finish = False
                    Me.Close()
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Going back just closes this form without touching the shared values.
    ''' </summary>
    Private Sub MenuDossierPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDossierPrevious.Click
        Me.Close()
    End Sub

    Private Sub MenuDossierIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDossierIcons.Click

        MsgBox("Help : Icon number > Folder" + vbCrLf + _
               "100>Programs exe" + vbCrLf + _
               "101>Default/new folder" + vbCrLf + _
               "102>My Documents" + vbCrLf + _
               "103>Program Files" + vbCrLf + _
               "104>My music" + vbCrLf + _
               "105>My pictures" + vbCrLf + _
               "106>My Videos" + vbCrLf + _
               "107>Temp" + vbCrLf + _
               "108>Windows" + vbCrLf + _
               "109>Personnal" + vbCrLf + _
               "110>Storage card" + vbCrLf + _
               "111>Root")
    End Sub

    Private Sub ComboBoxNbreIcon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxNbreIcon.SelectedIndexChanged
        StatusBar1.Text = ComboBoxNbreIcon.SelectedItem & " | " & Me.SelectedFolder
    End Sub

    Private Sub ListBox21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox21.SelectedIndexChanged
        StatusBar1.Text = ListBox21.Items(ListBox21.SelectedIndex).Text
    End Sub

    ''' <summary>
    ''' Both context-menu commands reuse the Next logic, so their checks and dialog flow are
    ''' identical.
    ''' </summary>
    Private Sub MnuSelectListbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSelectListbox.Click
        MenuDossierNext_Click(sender, e)
    End Sub

    Private Sub MnuSelectTreeview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSelectTreeview.Click
        MenuDossierNext_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Paints a gradient bar across the top, 20 scaled pixels high, with its two colours read from
    ''' the current user's registry key. CreateSubKey opens the key or creates it if absent. Any
    ''' error in reading or drawing is swallowed, leaving the bar unpainted.
    ''' </summary>
    Private Sub Dossier_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim g As Graphics
        g = Me.CreateGraphics()
        Try
            Dim key As RegistryKey
            key = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")

            Gradient2.Drawgradient(g, Color.FromArgb(key.GetValue("TopBarGrad1")), Color.FromArgb(key.GetValue("TopBarGrad2")), New Rectangle(0, 0, Width, 20 * yScaleFac))
            key.Close()

        Catch ex As Exception
        End Try

        g.Dispose()
    End Sub
End Class
