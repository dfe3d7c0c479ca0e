' Options dialog for the app's title-bar gradient colors, an icon path and the .ixt file
' association, all kept in the registry. Load seeds the two gradient colors under the app's key in
' HKEY_CURRENT_USER with defaults if they are absent, and fills the controls. Paint reads both
' colors back on every repaint, so the button handlers only need to write the registry for the bar
' to change. The scale factors set in Load size both the heading label and the painted bar.
Imports System.Reflection
Imports OpenNETCF.Windows.Forms
Imports System.Globalization
Imports Microsoft.Win32
Imports System.Resources

Public Class Options
    Dim rm As New ResourceManager("IconXT.Strings", System.Reflection.Assembly.GetExecutingAssembly) 'Fichier de ressources
    Dim ci As CultureInfo = CultureInfo.CurrentCulture
    ''' <summary>
    ''' Ratio of the form's AutoScaleDimensions to a 96 baseline, set in Load. For example, a Width
    ''' of 192 gives 2, so the heading label starts 6 pixels from the left. They are 0 until Load
    ''' runs.
    ''' </summary>
    Dim xScaleFac As Single
    Dim yScaleFac As Single

    Private Sub BtnTopGrad1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTopGrad1.Click

        Dim picker As New ColorPicker
        picker.ShowDialog()
        picker.Dispose()
        ' After OK, the chosen color is read from VarGlobales.Couleur as an ARGB integer and
        ' stored under TopBarGrad1, where Paint will find it.
        If picker.DialogResult = Windows.Forms.DialogResult.OK Then
            BtnTopGrad1.BackColor = Color.FromArgb(VarGlobales.Couleur)
            Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
            reg.SetValue("TopBarGrad1", VarGlobales.Couleur)
            reg.Close()
        End If

    End Sub

    Private Sub BtnTopGrad2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTopGrad2.Click

        Dim picker As New ColorPicker
        picker.ShowDialog()
        picker.Dispose()
        If picker.DialogResult = Windows.Forms.DialogResult.OK Then
            BtnTopGrad2.BackColor = Color.FromArgb(VarGlobales.Couleur)
            Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
            reg.SetValue("TopBarGrad2", VarGlobales.Couleur)
            reg.Close()
        End If

    End Sub

    Private Sub BtnTopGrad1Def_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTopGrad1Def.Click

        Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
        ' Stored as the decimal string of the ARGB integer with alpha 255, here "-3881729"
        ' (&HFFC4C4FF). Reading it back converts the string implicitly to an Integer for FromArgb.
        reg.SetValue("TopBarGrad1", Color.FromArgb(196, 196, 255).ToArgb.ToString)
        BtnTopGrad1.BackColor = Color.FromArgb(reg.GetValue("TopBarGrad1"))
        reg.Close()

    End Sub

    Private Sub BtnTopGrad2Def_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTopGrad2Def.Click

        Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
        ' Same default as Load writes for TopBarGrad2 when it is missing, so "reset" and first run
        ' give the same color.
        reg.SetValue("TopBarGrad2", Color.FromArgb(118, 132, 255).ToArgb.ToString)
        BtnTopGrad2.BackColor = Color.FromArgb(reg.GetValue("TopBarGrad2"))
        reg.Close()

    End Sub

    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' These factors also set the painted bar's height. At a Height of 120 they give 1.25, so
        ' the bar is 25 pixels tall.
        yScaleFac = Me.AutoScaleDimensions.Height / 96
        xScaleFac = Me.AutoScaleDimensions.Width / 96

        ' A transparent label is added in code and brought to front so the localized heading sits
        ' over the gradient bar that Paint draws.
        Dim OptionsGrd As New TransparentLabel
        OptionsGrd.Font = New Font("Tahoma", 8, FontStyle.Bold)

        With OptionsGrd
            .Bounds = New Rectangle(3 * xScaleFac, 2 * yScaleFac, 100 * xScaleFac, 16 * yScaleFac)
            .Text = rm.GetString("OptionsGrd", ci)
            Me.Controls.Add(OptionsGrd)
            OptionsGrd.BringToFront()
        End With

        Try
            Dim reg As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
            ' Setting Text raises TextChanged, which writes the same path straight back to the
            ' registry.
            TextBoxFaviconXT.Text = reg.GetValue("PathFaviconXT")
            reg.Close()
        Catch ex As Exception
            'La clé n'existe pas donc on ne met rien dans la TextBox
        End Try

        Try
            ' CreateSubKey opens the key or creates it, so on first run the default gradient
            ' colors get written here.
            Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
            Dim valeurgrad1 As Object = reg.GetValue("TopBarGrad1")
            If valeurgrad1 Is Nothing Then
                reg.SetValue("TopBarGrad1", Color.FromArgb(196, 196, 255).ToArgb.ToString)
                BtnTopGrad1.BackColor = Color.FromArgb(196, 196, 255)
            Else
                BtnTopGrad1.BackColor = Color.FromArgb(valeurgrad1.ToString)
            End If
            reg.Close()
        Catch ex As Exception
            'Error
        End Try

        Try
            Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT")
            Dim valeurgrad2 As Object = reg.GetValue("TopBarGrad2")
            If valeurgrad2 Is Nothing Then
                reg.SetValue("TopBarGrad2", Color.FromArgb(118, 132, 255).ToArgb.ToString)
                BtnTopGrad2.BackColor = Color.FromArgb(118, 132, 255)
            Else
                BtnTopGrad2.BackColor = Color.FromArgb(valeurgrad2.ToString)
            End If
            reg.Close()
        Catch ex As Exception
            'Error
        End Try

        Try
            ' OpenSubKey gives Nothing when the extension is not registered in HKEY_CLASSES_ROOT.
            ' Setting Checked here does not raise Click, so loading never runs the registration
            ' code.
            Dim reg As RegistryKey = Registry.ClassesRoot.OpenSubKey(".ixt")
            If reg Is Nothing Then
                CheckBoxixtfile.Checked = False
            Else
                CheckBoxixtfile.Checked = True
            End If
            reg.Close()
        Catch ex As Exception
            'La clé n'existe pas donc on ne met rien dans la CheckBox
        End Try

    End Sub

    Private Sub Options_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' The bar is drawn onto the form at its full width and 20 scaled pixels tall. If either
        ' value cannot be read or converted, the exception is swallowed and no gradient is drawn.
        Dim g As Graphics = Me.CreateGraphics
        Try
            Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
            'Création du dégradé de la topbar:
            Gradient2.Drawgradient(g, Color.FromArgb(reg.GetValue("TopBarGrad1")), Color.FromArgb(reg.GetValue("TopBarGrad2")), New Rectangle(0, 0, Me.Width, 20 * yScaleFac))
            reg.Close()
        Catch ex As Exception
            'Error
        End Try
        g.Dispose()

    End Sub

    Private Sub TextBoxFaviconXT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFaviconXT.TextChanged

        Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
        ' Runs on every keystroke, so each change to the path is saved immediately.
        reg.SetValue("PathFaviconXT", TextBoxFaviconXT.Text)
        reg.Close()

    End Sub

    Private Sub CheckBoxixtfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxixtfile.Click
        ' When Click fires, Checked already holds the new state. If checked, .ixt is mapped to the
        ' ixtfile type, with a description, an icon at resource -101 of the DLL in
        ' VarGlobales.appath, and an open command that passes the file as %1.
        If CheckBoxixtfile.Checked = True Then
            Dim reg As RegistryKey = Registry.ClassesRoot.CreateSubKey(".ixt")
            reg.SetValue("", "ixtfile")
            reg.Close()
            reg = Registry.ClassesRoot.CreateSubKey("ixtfile")
            reg.SetValue("", "IconXT Skin File")
            reg.Close()
            reg = Registry.ClassesRoot.CreateSubKey("ixtfile\DefaultIcon")
            reg.SetValue("", (VarGlobales.appath + "\IconXT2Type.dll,-101"))
            reg.Close()
            reg = Registry.ClassesRoot.CreateSubKey("ixtfile\Shell\Open\Command")
            reg.SetValue("", ControlChars.Quote & Assembly.GetExecutingAssembly.Location & ControlChars.Quote & ControlChars.Quote & "%1" & ControlChars.Quote)
            reg.Close()
        Else
            ' Unchecking removes both the extension key and the type key with all their subkeys.
            ' DeleteSubKeyTree throws if either key does not exist.
            Dim keyClassesRoot As RegistryKey = Registry.ClassesRoot
            keyClassesRoot.DeleteSubKeyTree(".ixt")
            keyClassesRoot.DeleteSubKeyTree("ixtfile")
            keyClassesRoot.Close()
        End If

    End Sub
End Class
