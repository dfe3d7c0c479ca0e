' An About form that sizes its contents to the screen's DPI and paints a gradient title bar. Load
' derives scale factors relative to 96 DPI, adds a bold transparent heading from the localized
' strings, picks an icon size and shows the version; Paint draws the gradient bar using yScaleFac
' and two colours read from the current user's registry.
Imports Microsoft.Win32
Imports OpenNETCF.Windows.Forms

Public Class About

    Dim rm As Resources.ResourceManager = New Resources.ResourceManager("IconXT.Strings", _
    Reflection.Assembly.GetExecutingAssembly)
    Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
    ' create somewhere to store scale factors
    Dim xScaleFac As Single
    Dim yScaleFac As Single

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' work out my scale factors
        Me.yScaleFac = Me.AutoScaleDimensions.Height / 96.0
        Me.xScaleFac = Me.AutoScaleDimensions.Width / 96.0
        Dim CustomText As TransparentLabel = New TransparentLabel()
        CustomText.Font = New Font("Tahoma", 8, FontStyle.Bold)
        CustomText.Bounds = New Rectangle(3 * xScaleFac, 2 * yScaleFac, 100 * xScaleFac, _
        16 * yScaleFac)
        CustomText.Text = rm.GetString("AboutGrd", ci)
        Me.Controls.Add(CustomText)
        CustomText.BringToFront()

        ' Only exactly 192 gets the 128-pixel icon; any other DPI uses the 64-pixel one.
        If Me.AutoScaleDimensions.Width = 192.0F Then
            Me.PictureBox21.Image = New Bitmap(My.Resources.Resources.IconXT_128)
        Else
            Me.PictureBox21.Image = New Bitmap(My.Resources.Resources.IconXT_64)
        End If

        ' Only the Build number of the assembly version follows the fixed prefix.
        lblVersion.Text = "IconXT 1.5.0." & System.Reflection.Assembly.GetExecutingAssembly().GetName.Version.Build.ToString


    End Sub

    Private Sub About_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = Me.CreateGraphics

        Try
            ' CreateSubKey opens the key, creating it if absent; any failure here is swallowed, so
            ' the bar is simply not drawn.
            Dim ThemeKey As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
            Gradient2.Drawgradient(g, Color.FromArgb(ThemeKey.GetValue("TopBarGrad1")), Color.FromArgb(ThemeKey.GetValue("TopBarGrad2")), New System.Drawing.Rectangle(0, 0, Me.Width, 20 * yScaleFac))
            ThemeKey.Close()
        Catch ex As Exception
        End Try
        g.Dispose()

    End Sub

    Private Sub LinkLabelSELRILIA_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabelSELRILIA.Click
        Process.Start("iexplore.exe", "www.minolix.example")
    End Sub

End Class
