''' <summary>
''' Tests the Options and ColorPicker forms. Colours are shown from and saved as signed ARGB strings
''' under the settings key, beside the FaviconXT path; the .ixt type is registered and removed in
''' HKEY_CLASSES_ROOT; ColorPicker keeps its text boxes, sliders and result in step. The picker
''' hands its choice back through VarGlobales.Couleur. Saved reads one value as stored from the
''' settings key.
''' </summary>
Public Class OptionsTests

    Private Function Saved(ByVal name As String) As Object
        Using settings As RegistryKey = Registry.CurrentUser.OpenSubKey(Key)
            Return settings.GetValue(name)
        End Using
    End Function

    <Fact>
    Public Sub SettingsShowAndSaveTheColoursAndTheFaviconXTPath()
        SaveColours("-65536", "-16776961")
        Dim shownColours As Integer() = Nothing, picked As Color, restored As Color
        Using main As New IconXT.MainForm
            main.Show()
            Shown(Sub() main.MenuSettings.PerformClick(),
                Sub(form)
                    Dim options As IconXT.Options = CType(form, IconXT.Options)
                    ' The buttons show the saved colours: -65536 as red and -16776961 as blue.
                    shownColours = {options.BtnTopGrad1.BackColor.ToArgb, options.BtnTopGrad2.BackColor.ToArgb}
                    Shown(Sub() options.BtnTopGrad1.PerformClick(),
                        Sub(picker)
                            ' OK after green 128 gives (0, 128, 0). Closing Options then stores it
                            ' as -16744448, which is 0xFF008000.
                            CType(picker, IconXT.ColorPicker).TextBoxVert.Text = "128"
                            CType(picker, IconXT.ColorPicker).ButtonOK.PerformClick()
                        End Sub)
                    picked = options.BtnTopGrad1.BackColor
                    ' The default button restores (118, 132, 255), saved as -9009921.
                    options.BtnTopGrad2Def.PerformClick()
                    restored = options.BtnTopGrad2.BackColor
                    options.TextBoxFaviconXT.Text = "/opt/FaviconXT.exe"
                    options.Close()
                End Sub)
        End Using
        Assert.Equal({Color.Red.ToArgb, Color.Blue.ToArgb}, shownColours)
        Assert.Equal(Color.FromArgb(0, 128, 0).ToArgb, picked.ToArgb)
        Assert.Equal(Color.FromArgb(118, 132, 255).ToArgb, restored.ToArgb)
        Assert.Equal({"-16744448", "-9009921", "/opt/FaviconXT.exe"}, {Saved("TopBarGrad1"), Saved("TopBarGrad2"), Saved("PathFaviconXT")})
    End Sub

    <Fact>
    Public Sub TheIxtBoxRegistersAndRemovesTheIxtFileType()
        Using main As New IconXT.MainForm
            main.Show()
            For Each registered As Boolean In {True, False}
                Using options As New IconXT.Options
                    options.Show()
                    ' The box is ticked exactly when .ixt is registered. Clicking it registers on
                    ' the first pass and removes on the second.
                    Assert.Equal(Not registered, options.CheckBoxixtfile.Checked)
                    Raise(options.CheckBoxixtfile, "OnClick", EventArgs.Empty)
                End Using
                Dim extension As RegistryKey = Registry.ClassesRoot.OpenSubKey(".ixt")
                Dim command As RegistryKey = Registry.ClassesRoot.OpenSubKey("ixtfile\Shell\Open\Command")
                Assert.Equal(registered, extension IsNot Nothing)
                Assert.Equal(registered, command IsNot Nothing)
                If registered Then
                    Assert.Equal("ixtfile", extension.GetValue(""))
                    ' The command is the quoted assembly path followed at once by "%1" in quotes,
                    ' with no space between them.
                    Assert.Equal("""" & GetType(IconXT.MainForm).Assembly.Location & """""%1""", command.GetValue(""))
                End If
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ColorPickerKeepsSlidersAndBoxesInStepAndHandsBackThePointedColour()
        ' Couleur is seeded so the test can show that OK overwrites it.
        IconXT.VarGlobales.Couleur = "unchanged"
        Dim pointed As Color, slider As Integer, box As String = Nothing
        Dim picker As New IconXT.ColorPicker
        Shown(Sub() picker.ShowDialog(),
            Sub(form)
                ' Typing 40 in the red box must move its slider to 40. Moving the blue slider to
                ' 90 must write "90" in its box.
                picker.TextBoxRouge.Text = "40"
                slider = picker.TrackBarRouge.Value
                picker.TrackBarBleu.Value = 90
                box = picker.TextBoxBleu.Text
                Dim palette As PictureBox = CType(picker.Controls("Pbox_palette"), PictureBox)
                ' The palette pixel at (150, 30) is read first. A move with no button down points
                ' at it, and OK hands back its red, green and blue with full alpha as an ARGB
                ' string.
                pointed = New Bitmap(palette.Image).GetPixel(150, 30)
                Raise(palette, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 150, 30, 0))
                picker.ButtonOK.PerformClick()
            End Sub)
        Assert.Equal(40, slider)
        Assert.Equal("90", box)
        Dim handedBack As String = Color.FromArgb(pointed.R, pointed.G, pointed.B).ToArgb.ToString
        Assert.Equal(handedBack, IconXT.VarGlobales.Couleur)
        ' Cancel after typing must leave Couleur as the last OK set it.
        Dim cancelled As New IconXT.ColorPicker
        Shown(Sub() cancelled.ShowDialog(),
            Sub(form)
                cancelled.TextBoxRouge.Text = "7"
                cancelled.ButtonCancel.PerformClick()
            End Sub)
        Assert.Equal(handedBack, IconXT.VarGlobales.Couleur)
    End Sub

    <Fact>
    Public Sub ColorPickerBoxesIgnoreTextOutside0To255()
        Using picker As New IconXT.ColorPicker
            picker.Show()
            picker.TextBoxVert.Text = "255"
            ' Values above 255 or below 0, a word and empty text are all ignored, so the green
            ' slider and the result's green stay at 255.
            For Each typed As String In {"256", "-1", "green", ""}
                picker.TextBoxVert.Text = typed
                Assert.Equal(255, picker.TrackBarVert.Value)
                Assert.Equal(255, picker.Lblresult.BackColor.G)
            Next
        End Using
    End Sub

End Class
