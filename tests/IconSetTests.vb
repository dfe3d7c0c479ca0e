''' <summary>
''' Drives the icon-set path: choosing a set in Skin, picking a folder in Dossier from the tree or
''' the predefined list, then writing the folder icon and the Start Menu shortcut in BuildIcon. The
''' forms pass their choices through shared VarGlobales fields such as Main_Pathdll, Mode and the
''' Dossier_ fields, so the last test sets those fields itself and opens BuildIcon alone. Each test
''' shows MainForm first, since the later forms use its appath and PathStartMenu. Nested Shown calls
''' answer each modal window a step opens and return the names or message texts seen.
''' </summary>
Public Class IconSetTests

    ''' <summary>Starts the program as Main does, for its folder and Start Menu.</summary>
    Private Function Started() As IconXT.MainForm
        Dim main As New IconXT.MainForm
        main.Show()
        Return main
    End Function

    Private Function NewFolder() As String
        ' A GUID in "N" form adds 32 hex digits, so each test gets its own folder; the name also
        ' contains a space.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "IconXT " & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub IconSetsListsTheDllsThenTheIxtsAndWarnsUntilOneIsChosen()
        Using main As IconXT.MainForm = Started()
            Dim skins As String = Path.Combine(IconXT.VarGlobales.appath, "Skins")
            ' Skins is emptied, then three empty files are written. Only the .dll and the .ixt
            ' should be listed, dlls first, so c.txt must be left out.
            For Each file As String In Directory.GetFiles(skins)
                IO.File.Delete(file)
            Next
            For Each name As String In {"a.ixt", "b.dll", "c.txt"}
                IO.File.WriteAllText(Path.Combine(skins, name), "")
            Next
            Dim listed As Object() = Nothing, warned As List(Of String) = Nothing, opened As List(Of String) = Nothing
            ' Row 0 is "Icon sets", which opens the Skin form.
            main.ListViewMain.Items(0).Selected = True
            Dim seen As List(Of String) = Shown(Sub() Raise(main.ListViewMain, "OnItemActivate", EventArgs.Empty),
                Sub(form)
                    Dim skin As IconXT.Skin = CType(form, IconXT.Skin)
                    listed = skin.ComboBoxIconsSet.Items.Cast(Of Object).ToArray()
                    ' Next with no set chosen only shows SkinWarning and keeps Skin open.
                    warned = Shown(Sub() skin.MenuSkinNext.PerformClick())
                    ' Given the order b.dll then a.ixt, index 1 is a.ixt. The next Next opens
                    ' Dossier with no answer, so Shown closes it, and Main_Pathdll ends as
                    ' "a.ixt".
                    skin.ComboBoxIconsSet.SelectedIndex = 1
                    opened = Shown(Sub() skin.MenuSkinNext.PerformClick())
                    ' Home closes Skin, which lets the outer Shown return.
                    skin.MenuItemHome.PerformClick()
                End Sub)
            Assert.Equal({"Skin"}, seen)
            Assert.Equal({"b.dll", "a.ixt"}, listed)
            Assert.Equal({Text("SkinWarning")}, warned)
            Assert.Equal({"Dossier"}, opened)
            Assert.Equal("a.ixt", IconXT.VarGlobales.Main_Pathdll)
        End Using
    End Sub

    <Fact>
    Public Sub DossierShowsTheFolderChosenInTheTreeAndBuildsItsIcon()
        Dim folder As String = NewFolder()
        Dim parent As String = Path.GetDirectoryName(folder)
        Using main As IconXT.MainForm = Started()
            IconXT.VarGlobales.Main_Pathdll = "b.dll"
            Dim dossier As New IconXT.Dossier
            Dim status As String = Nothing, built As List(Of String) = Nothing
            Shown(Sub() dossier.ShowDialog(),
                Sub(form)
                    dossier.RadioButtonCustom.Checked = True
                    Dim node As TreeNode = dossier.TreeView1.Nodes(0)
                    Assert.Equal(Text("RootName"), node.Text)
                    ' The first tree node is the root, so the path root is skipped. Each level is
                    ' expanded to load its TreeNodeDirectory children, and the one whose Path
                    ' equals the parent, then the new folder, is taken.
                    For Each part As String In {Path.GetPathRoot(folder), parent, folder}.Skip(1)
                        node.Expand()
                        node = node.Nodes.Cast(Of IconXT.TreeNodeDirectory)().Single(Function(n) n.Path = part)
                    Next
                    dossier.TreeView1.SelectedNode = node
                    ' Index 1 stands for icon 101, so the status bar reads "101 | " plus the
                    ' folder path with a trailing backslash.
                    dossier.ComboBoxNbreIcon.SelectedIndex = 1
                    status = dossier.StatusBar1.Text
                    ' Next first shows a message with the folder path, then opens BuildIcon. With
                    ' both boxes ticked, Apply must bring the bar to 100.
                    built = Shown(Sub() dossier.MenuDossierNext.PerformClick(),
                        Sub(build)
                            Dim icon As IconXT.BuildIcon = CType(build, IconXT.BuildIcon)
                            icon.CheckBoxDossIcon.Checked = True
                            icon.CheckBoxStartmenu.Checked = True
                            icon.BtnApply.PerformClick()
                            Assert.Equal(100, icon.ProgressBar21.Value)
                            icon.MenuBuildFinish.PerformClick()
                        End Sub)
                End Sub)
            Assert.Equal("101 | " & folder & "\", status)
            Assert.Equal({folder & "\", "BuildIcon"}, built)
            ' After BuildIcon finishes, Dossier has been closed or hidden.
            Assert.True(dossier.IsDisposed OrElse Not dossier.Visible)
            ' icon.lnk holds "1#", then the set's path in Skins with the icon as a negative index
            ' (-101). The Start Menu shortcut holds "1#" and the quoted folder path.
            Assert.Equal("1#" & IconXT.VarGlobales.appath & "\Skins\b.dll,-101", File.ReadAllText(Path.Combine(folder, "icon.lnk")).TrimEnd())
            Assert.Equal("1#""" & folder & "\""", File.ReadAllText(Path.Combine(IconXT.VarGlobales.PathStartMenu, Path.GetFileName(folder) & ".lnk")).TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub DossierNextWarnsUntilAFolderAndAnIconAreChosen()
        Using main As IconXT.MainForm = Started()
            Dim dossier As New IconXT.Dossier
            Dim noFolder As List(Of String) = Nothing, noIcon As List(Of String) = Nothing, noTreeFolder As List(Of String) = Nothing
            Shown(Sub() dossier.ShowDialog(),
                Sub(form)
                    ' With no list item, Select warns FolderWarning. Custom mode with no icon
                    ' makes Next warn IconWarning. With an icon but no tree node, the tree Select
                    ' still warns FolderWarning.
                    noFolder = Shown(Sub() dossier.MnuSelectListbox.PerformClick())
                    dossier.RadioButtonCustom.Checked = True
                    noIcon = Shown(Sub() dossier.MenuDossierNext.PerformClick())
                    dossier.ComboBoxNbreIcon.SelectedIndex = 0
                    noTreeFolder = Shown(Sub() dossier.MnuSelectTreeview.PerformClick())
                    dossier.MenuDossierPrevious.PerformClick()
                End Sub)
            Assert.Equal({Text("FolderWarning")}, noFolder)
            Assert.Equal({Text("IconWarning")}, noIcon)
            Assert.Equal({Text("FolderWarning")}, noTreeFolder)
        End Using
    End Sub

    <Fact>
    Public Sub APredefinedFolderTakesItsPathAndIconFromFolderInfo()
        Using main As IconXT.MainForm = Started()
            Dim dossier As New IconXT.Dossier
            Dim names As String() = Nothing, built As List(Of String) = Nothing
            Shown(Sub() dossier.ShowDialog(),
                Sub(form)
                    names = Enumerable.Range(0, dossier.ListBox21.Items.Count).Select(Function(i) dossier.ListBox21.Items(i).Text).ToArray()
                    ' Index 3 is "My Music". Select shows its name in a message box, then opens
                    ' BuildIcon, closed unanswered, after storing Predefined mode, "\My
                    ' Documents\My Music\" and icon 104.
                    dossier.ListBox21.SelectedIndex = 3
                    Assert.Equal("My Music", dossier.StatusBar1.Text)
                    built = Shown(Sub() dossier.MnuSelectListbox.PerformClick())
                    dossier.MenuDossierPrevious.PerformClick()
                End Sub)
            Assert.Equal({"Programs", "My Documents", "Program Files", "My Music", "My Pictures", "My Videos", "Temp", "Windows", "Personal", "Storage Card", "Root"}, names)
            Assert.Equal({"My Music", "BuildIcon"}, built)
            Assert.Equal({"Predefined", "My Music", "\My Documents\My Music\", "104"},
                         {IconXT.VarGlobales.Mode, IconXT.VarGlobales.Dossier_foldername, IconXT.VarGlobales.Dossier_folderpath, IconXT.VarGlobales.Dossier_foldericon})
        End Using
    End Sub

    <Fact>
    Public Sub ThePredefinedFoldersFollowTheLanguageAndOthersGetTheTreeOnly()
        Dim culture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Using main As IconXT.MainForm = Started()
            Try
                ' French and German offer localized predefined folders, their first item being
                ' Programs; Spanish offers none, so only the tree is shown. The thread culture is
                ' restored in Finally so later tests keep theirs.
                For Each language As String() In {({"fr-FR", "Programmes"}), ({"de-DE", "Startmenü Programme"}), ({"es-ES", Nothing})}
                    Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo(language(0))
                    Using dossier As New IconXT.Dossier
                        dossier.Show()
                        Assert.Equal(language(1) IsNot Nothing, dossier.RadioButtonPredefined.Enabled)
                        Assert.Equal(language(1) Is Nothing, dossier.TreeView1.Visible)
                        If language(1) IsNot Nothing Then Assert.Equal(language(1), dossier.ListBox21.Items(0).Text)
                    End Using
                Next
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BuildIconShowsWritesAndDeletesTheFolderIconAndTheShortcut()
        Dim folder As String = NewFolder()
        Using main As IconXT.MainForm = Started()
            IconXT.VarGlobales.Mode = "Custom"
            IconXT.VarGlobales.Main_Pathdll = "set.ixt"
            IconXT.VarGlobales.Dossier_folderpath = folder & "\"
            IconXT.VarGlobales.Dossier_foldername = Path.GetFileName(folder)
            IconXT.VarGlobales.Dossier_foldericon = "105"
            Dim icon As String = Path.Combine(folder, "icon.lnk")
            Dim shortcut As String = Path.Combine(IconXT.VarGlobales.PathStartMenu, Path.GetFileName(folder) & ".lnk")
            ' On the first pass no files exist, so both boxes start unticked and Apply writes
            ' both. On the second pass they start ticked because the files exist, and Apply with
            ' them unticked deletes both.
            For Each wanted As Boolean In {True, False}
                Using build As New IconXT.BuildIcon
                    build.Show()
                    Assert.Equal(Not wanted, build.CheckBoxDossIcon.Checked)
                    Assert.Equal(Not wanted, build.CheckBoxStartmenu.Checked)
                    build.CheckBoxDossIcon.Checked = wanted
                    build.CheckBoxStartmenu.Checked = wanted
                    build.BtnApply.PerformClick()
                    Assert.Equal(100, build.ProgressBar21.Value)
                End Using
                Assert.Equal(wanted, File.Exists(icon))
                Assert.Equal(wanted, File.Exists(shortcut))
            Next
        End Using
    End Sub

End Class
