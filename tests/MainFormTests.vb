''' <summary>
''' Checks MainForm's start-up and its menus: the three tools with their icons and descriptions, and
''' the title-bar gradient drawn from the two colours saved under the settings key. It also checks
''' the Skins folder and the log written beside the assembly, and what FaviconXT, About and Exit do.
''' Settings are read at start, so tests that depend on colours or on the FaviconXT path write the
''' key before creating the form. WaitFor polls for marker files left by processes the program
''' starts, since those run apart from the test.
''' </summary>
Public Class MainFormTests

    ''' <summary>Whether the file that a started program writes is there within five seconds.</summary>
    Private Function WaitFor(ByVal file As String) As Boolean
        ' 100 checks with 50 ms sleeps make about five seconds; a last check follows the final
        ' sleep.
        For waited As Integer = 1 To 100
            If IO.File.Exists(file) Then Return True
            Threading.Thread.Sleep(50)
        Next
        Return IO.File.Exists(file)
    End Function

    <Fact>
    Public Sub StartShowsTheThreeToolsAndThePresentation()
        Using main As New IconXT.MainForm
            main.Show()
            Assert.Equal({"Icon sets", "FaviconXT", "File types"}, main.ListViewMain.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            Assert.Equal(3, main.ListViewMain.LargeImageList.Images.Count)
            Assert.Equal(Text("Presentation1") & vbCrLf & Text("Presentation2"), main.TextBoxPresentation.Text)
            Assert.Equal({"Tools", "About", "Settings", "Exit"}, {main.MenuTools.Text, main.MenuAbout.Text, main.MenuSettings.Text, main.MenuExit.Text})
        End Using
    End Sub

    <Fact>
    Public Sub StartWritesTheMissingDefaultColoursAndKeepsAChosenOne()
        ' Passing False means a missing key raises no error. Only the first colour is written:
        ' -65536 is opaque red as a signed ARGB integer.
        Registry.CurrentUser.DeleteSubKeyTree(Key, False)
        Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey(Key)
            settings.SetValue("TopBarGrad1", "-65536")
        End Using
        Dim bar As Bitmap
        Using main As New IconXT.MainForm
            main.Show()
            bar = New Bitmap(main.PictureBox1.Image)
        End Using
        Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(Key)
            Assert.Equal("-65536", settings.GetValue("TopBarGrad1"))
            ' The missing second colour gets the default -9009921, which is 0xFF7684FF, that is
            ' (118, 132, 255).
            Assert.Equal("-9009921", settings.GetValue("TopBarGrad2"))
        End Using
        ' The gradient runs top to bottom: row 0 is the first colour, and row 19 is position 19 of
        ' 0..20 between the two colours.
        Assert.Equal(Color.Red.ToArgb, bar.GetPixel(5, 0).ToArgb)
        Assert.Equal(IconXT.Gradient2.InterpolateLinear(Color.Red, Color.FromArgb(118, 132, 255), 19, 0, 20).ToArgb, bar.GetPixel(bar.Width - 1, 19).ToArgb)
    End Sub

    <Fact>
    Public Sub StartMakesSkinsAndWritesTheLogBesideTheProgram()
        Dim folder As String = Path.GetDirectoryName(GetType(IconXT.MainForm).Assembly.Location)
        ' The Skins folder and the log are removed first, so their presence afterwards shows that
        ' start-up made them.
        If Directory.Exists(Path.Combine(folder, "Skins")) Then Directory.Delete(Path.Combine(folder, "Skins"), True)
        File.Delete(Path.Combine(folder, "IconXT_log.txt"))
        Using main As New IconXT.MainForm
            main.Show()
        End Using
        Assert.True(Directory.Exists(Path.Combine(folder, "Skins")))
        Dim log As String() = File.ReadAllLines(Path.Combine(folder, "IconXT_log.txt"))
        Assert.Contains(folder, log(6))
        Dim physical As Long = New Microsoft.VisualBasic.Devices.ComputerInfo().TotalPhysicalMemory
        ' Memory above UInt32.MaxValue is capped, so 8 GiB reads 4096 Mo: 4294967295/1048576 is
        ' just under 4096 and rounds up.
        Assert.Equal("Total Physical: " & Math.Round(Math.Min(physical, UInt32.MaxValue) / 1048576) & " Mo", log(8))
        Assert.StartsWith("Avail Virtual: ", log(13))
    End Sub

    <Fact>
    Public Sub SelectingAToolDescribesIt()
        Using main As New IconXT.MainForm
            main.Show()
            Dim names As String() = {"PresentationIconXT", "PresentationFaviconXT", "PresentationFileType"}
            For i As Integer = 0 To 2
                ' Clearing first makes each Selected = True a fresh selection, which swaps in that
                ' tool's description.
                main.ListViewMain.SelectedItems.Clear()
                main.ListViewMain.Items(i).Selected = True
                Assert.Equal(Text(names(i)), main.TextBoxPresentation.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheTitleBarBlendsTheTwoSavedColours()
        ' -16776961 is 0xFF0000FF, opaque blue.
        SaveColours("-65536", "-16776961")
        Using main As New IconXT.MainForm
            main.Show()
            ' The first child of PictureBox1 carries the MainGrd text over the bar.
            Assert.Equal(Text("MainGrd"), main.PictureBox1.Controls(0).Text)
            Dim bar As New Bitmap(main.PictureBox1.Image)
            Assert.Equal(Color.Red.ToArgb, bar.GetPixel(5, 0).ToArgb)
            Assert.Equal(IconXT.Gradient2.InterpolateLinear(Color.Red, Color.Blue, 19, 0, 20).ToArgb, bar.GetPixel(bar.Width - 1, 19).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        Dim main As New IconXT.MainForm
        main.Show()
        main.MenuExit.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub FaviconXTStartsTheSavedProgramOrWarns()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim program As String = Path.Combine(folder, "faviconxt")
        ' A shell script that only touches a marker file stands in for FaviconXT; chmod makes it
        ' executable.
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "touch """ & program & ".started""" & vbLf)
        Process.Start("chmod", "+x """ & program & """").WaitForExit()
        Dim answers As New List(Of String)
        Using main As New IconXT.MainForm
            main.Show()
            main.ListViewMain.Items(1).Selected = True
            ' No saved path and a path to a missing file each give one FaviconXTWarning. The real
            ' program starts with no message, so exactly two warnings are expected.
            For Each saved As String In {Nothing, program & ".missing", program}
                Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey(Key)
                    settings.DeleteValue("PathFaviconXT", False)
                    If saved IsNot Nothing Then settings.SetValue("PathFaviconXT", saved)
                End Using
                answers.AddRange(Shown(Sub() Raise(main.ListViewMain, "OnItemActivate", EventArgs.Empty)))
            Next
        End Using
        Assert.Equal({Text("FaviconXTWarning"), Text("FaviconXTWarning")}, answers)
        Assert.True(WaitFor(program & ".started"))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndOpensTheSiteInTheBrowser()
        Dim browsed As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "iexplore.log")
        File.Delete(browsed)
        Dim version As String = Nothing, logo As Image = Nothing
        Using main As New IconXT.MainForm
            main.Show()
            Shown(Sub() main.MenuAbout.PerformClick(),
                Sub(form)
                    Dim about As IconXT.About = CType(form, IconXT.About)
                    version = about.LblVersion.Text
                    logo = about.PictureBox21.Image
                    ' Clicking the link should start the browser, which is expected to write the
                    ' site address to iexplore.log under HOME.
                    Raise(about.LinkLabelSELRILIA, "OnClick", EventArgs.Empty)
                    about.Close()
                End Sub)
        End Using
        ' The version shown is "IconXT 1.5.0." followed by the assembly's build number.
        Assert.Equal("IconXT 1.5.0." & GetType(IconXT.MainForm).Assembly.GetName().Version.Build, version)
        Assert.NotNull(logo)
        Assert.True(WaitFor(browsed))
        Assert.Equal("www.minolix.example", File.ReadAllText(browsed).Trim())
    End Sub

End Class
