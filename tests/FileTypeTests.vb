''' <summary>
''' Tests the file-types tool against entries written into HKEY_CLASSES_ROOT: an extension key
''' naming a type, and under that type a DefaultIcon and a Shell\Open\Command default value.
''' Register creates a key if needed and sets its default value. Row finds the one list row for an
''' extension. One test opens the tool from the main window and checks the list, the description
''' labels and the new-extension dialog. The other drives FileType directly to check rows that lack
''' a command or an icon.
''' </summary>
Public Class FileTypeTests

    Private Sub Register(ByVal name As String, ByVal value As String)
        Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey(name)
            key.SetValue("", value)
        End Using
    End Sub

    ''' <summary>
    ''' Single throws when no row or more than one row has that text, so a missing or duplicated
    ''' extension fails the test here.
    ''' </summary>
    Private Function Row(ByVal list As ListView, ByVal extension As String) As ListViewItem
        Return list.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = extension)
    End Function

    <Fact>
    Public Sub FileTypesListsTheRegistryAndDescribesTheChosenRow()
        Register(".xtest", "xtestfile")
        Register("xtestfile\DefaultIcon", "xtest.dll,-3")
        Register("xtestfile\Shell\Open\Command", "xtest.exe %1")
        Dim cells As String() = Nothing, labels As String() = Nothing, types As Object() = Nothing, full, once As Boolean
        Using main As New IconXT.MainForm
            main.Show()
            ' Row 2 is "File types"; selecting it and raising OnItemActivate opens the tool as a
            ' tap on the icon would.
            main.ListViewMain.Items(2).Selected = True
            Shown(Sub() Raise(main.ListViewMain, "OnItemActivate", EventArgs.Empty),
                Sub(form)
                    Dim fileTypes As IconXT.FileType = CType(form, IconXT.FileType)
                    ' Filling the list twice, then checking that each extension appears once,
                    ' shows that a second fill does not add duplicate rows; the bar must also
                    ' reach its maximum.
                    fileTypes.Button1.PerformClick()
                    fileTypes.Button1.PerformClick()
                    full = fileTypes.ProgressBar21.Value = fileTypes.ProgressBar21.Maximum
                    once = fileTypes.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).Distinct().Count() = fileTypes.ListView1.Items.Count
                    ' The row's cells run extension, type name, icon, command: ".xtest",
                    ' "xtestfile", "xtest.dll,-3", "xtest.exe %1".
                    cells = Row(fileTypes.ListView1, ".xtest").SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(c) c.Text).ToArray()
                    Row(fileTypes.ListView1, ".xtest").Selected = True
                    labels = {fileTypes.LblExt.Text, fileTypes.LblFileType.Text, fileTypes.LblIcon.Text, fileTypes.LblApplication.Text}
                    ' The inner Shown answers the New Extension dialog, which must offer the
                    ' registered type among its choices; the outer answer then closes the tool.
                    Shown(Sub() fileTypes.ButtonNewExtension.PerformClick(),
                        Sub(extension)
                            types = CType(extension, IconXT.Extension).ComboBox1.Items.Cast(Of Object)().ToArray()
                            extension.Close()
                        End Sub)
                    fileTypes.Close()
                End Sub)
        End Using
        Assert.True(full)
        Assert.True(once)
        Assert.Equal({".xtest", "xtestfile", "xtest.dll,-3", "xtest.exe %1"}, cells)
        Assert.Equal({"Extension : .xtest", "File Type : xtestfile", "Icon : xtest.dll,-3", "Application : xtest.exe %1"}, labels)
        Assert.Contains("xtestfile", types)
    End Sub

    <Fact>
    Public Sub ARowWithoutACommandShowsTheErrorAndOneWithoutAnIconKeepsItsCommand()
        ' .xnocommand has an icon but no open command; .xnoicon has a command but no DefaultIcon.
        Register(".xnocommand", "xnocommandfile")
        Register("xnocommandfile\DefaultIcon", "xnocommand.dll,-1")
        Register(".xnoicon", "xnoiconfile")
        Register("xnoiconfile\Shell\Open\Command", "xnoicon.exe %1")
        Using types As New IconXT.FileType
            types.Show()
            types.Button1.PerformClick()
            ' A row without a command has three cells and raises exactly one message box, yet its
            ' icon label is still filled.
            Dim messages As List(Of String) = Shown(Sub() Row(types.ListView1, ".xnocommand").Selected = True)
            Assert.Equal(3, Row(types.ListView1, ".xnocommand").SubItems.Count)
            Assert.Equal(1, messages.Count)
            Assert.Equal("Icon : xnocommand.dll,-1", types.LblIcon.Text)
            ' Clearing first makes the next Selected = True a new selection, so that row's details
            ' are loaded.
            types.ListView1.SelectedItems.Clear()
            Assert.Empty(Shown(Sub() Row(types.ListView1, ".xnoicon").Selected = True))
            Assert.Equal({"Icon : ", "Application : xnoicon.exe %1"}, {types.LblIcon.Text, types.LblApplication.Text})
        End Using
    End Sub

End Class
