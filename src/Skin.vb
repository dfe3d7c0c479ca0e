' Lets the user pick an icon set file from the Skins folder under appath, then opens the Dossier
' dialog with that choice. The chosen file name is passed through the shared global Main_Pathdll
' rather than through the dialog itself. On load, scale factors are computed from the form's
' AutoScaleDimensions against 96. Those factors place a localized caption label and set the height
' of the gradient header band drawn on paint. TransparentLabel draws its text over whatever the
' parent has painted beneath it.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports Microsoft.Win32
Imports System.Reflection
Imports System.IO
Imports System.Resources
Imports System.Globalization

Public Class Skin
	Dim rm As ResourceManager = New resourcemanager("IconXT.Strings", System.Reflection.Assembly.GetExecutingAssembly)
    Dim ci As CultureInfo = System.Globalization.CultureInfo.CurrentCulture
	Dim xScaleFac As Single
    Dim yScaleFac As Single

    Public Sub New()
		MyBase.New()

        'Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    Private Sub Skin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When AutoScaleDimensions is 120 by 120 both factors are 1.25, so the label bounds become
        ' (4, 2, 125, 20) and the header band is 25 pixels tall.
        yScaleFac = Me.AutoScaleDimensions.Height / 96
        xScaleFac = Me.AutoScaleDimensions.Width / 96
        Dim SkinGrd As New TransparentLabel
        SkinGrd.Font = New Font("Tahoma", 8, FontStyle.Bold)
        SkinGrd.Bounds = New System.Drawing.Rectangle(CInt(3 * xScaleFac), CInt(2 * yScaleFac), CInt(100 * xScaleFac), CInt(16 * yScaleFac))
        SkinGrd.Text = rm.GetString("SkinGrd", ci)
        Me.Controls.Add(SkinGrd)
        SkinGrd.BringToFront()
        ' appath must be set before this form loads; .dll files are listed before .ixt files, and
        ' only bare file names are stored, not full paths.
        For Each fileN As String In Directory.GetFiles(appath & ("\Skins"), "*.dll")
            ComboBoxIconsSet.Items.Add(System.IO.Path.GetFileName(fileN))
        Next
        For Each fileN As String In Directory.GetFiles(appath & ("\Skins"), "*.ixt")
            ComboBoxIconsSet.Items.Add(System.IO.Path.GetFileName(fileN))
        Next
    End Sub

    Private Sub MenuSkinNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSkinNext.Click
        If ComboBoxIconsSet.SelectedIndex < 0 Or ComboBoxIconsSet.SelectedIndex > ComboBoxIconsSet.Items.Count Then
            MsgBox(rm.GetString("SkinWarning", ci), MsgBoxStyle.Exclamation)
        Else
            ' Dossier reads the chosen skin from this global, so it must be assigned before the
            ' dialog is created.
            Main_Pathdll = ComboBoxIconsSet.SelectedItem.ToString
            Dim FormDossier As New Dossier
            Me.Text = ""
            FormDossier.ShowDialog()
            FormDossier.Dispose()
            Me.Text = "IconXT"
        End If
    End Sub

    Private Sub Skin_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim g As System.Drawing.Graphics = Me.CreateGraphics()
        Try
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
            ' Both gradient colours are stored as integer ARGB values under the current user's
            ' key; any failure reading or converting them skips the header silently.
            Gradient2.Drawgradient( _
                    g, System.Drawing.Color.FromArgb(key.GetValue("TopBarGrad1")), _
                    System.Drawing.Color.FromArgb(key.GetValue("TopBarGrad2")), _
                    New Rectangle(0, 0, Me.Width, CInt(20 * yScaleFac)))
            key.Close()
        Catch ex As Exception
        End Try
        g.Dispose()
    End Sub

    Private Sub MenuItemHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHome.Click
        Me.Close()
    End Sub
End Class

Public Class TransparentLabel : Inherits Control

    ''' <summary>
    ''' Alternates between a hide-and-refresh pass and a text-drawing pass, so text is drawn on
    ''' every second paint.
    ''' </summary>
    Private bPaintOnce As Boolean = False

    ''' <summary>
    ''' Leaving this empty keeps the parent's pixels behind the text instead of filling the
    ''' control's background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        'Do nothing to override base implementations
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        If bPaintOnce = False Then
            'Sets the mark to paint once
            bPaintOnce = True

            ' Hiding the control and forcing the parent to repaint its bounds synchronously leaves
            ' the parent's image underneath; showing it again triggers the second paint, which
            ' draws the text.
            Me.Visible = False
            'This is required to ensure the label is painted
            'background transparent on first paint
            Parent.Invalidate(Bounds)
            Parent.Refresh()
            Parent.Update()
            Me.Visible = True
        Else
            'Reset mark to paint once
            bPaintOnce = False
            With e.Graphics
                Dim brush As New SolidBrush(Me.ForeColor)
                .DrawString(Text, Font, brush, 1, 1)
                brush.Dispose()
            End With
        End If
    End Sub

End Class
