' A modal color picker keeps one red, green and blue triple in three fields. Three track bars,
' three text boxes and mouse movement over a palette image each write to those fields and then
' call Maj, which copies the triple back into every control and the preview label. When the form
' closes without Cancel, the preview color is stored in VarGlobales.Couleur as an ARGB integer
' string.
Imports OpenNETCF.Windows.Forms

Public Class ColorPicker
    Public bmp As Bitmap
    Private rouge As Integer
    Private vert As Integer
    Private bleu As Integer


    Private Sub ColorPicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A scale width of 192 selects the VGA palette image, and any other value selects the QVGA
        ' one. Copying the resource into a new Bitmap gives GetPixel a bitmap to read later.
        If Me.AutoScaleDimensions.Width = 192 Then
            Me.Pbox_palette.Image = New Bitmap(My.Resources.PaletteVGA)
        Else
            Me.Pbox_palette.Image = New Bitmap(My.Resources.PaletteQVGA)
        End If

        ' The fields start from the track bars' designer values, so the first Maj shows a
        ' consistent state.
        rouge = Me.TrackBarRouge.Value
        vert = Me.TrackBarVert.Value
        bleu = Me.TrackBarBleu.Value

        Maj()

    End Sub

    Public Sub Maj()
        ' Color.FromArgb throws for components outside 0 to 255, which is why the text handlers
        ' filter their input.
        Me.Lblresult.BackColor = Color.FromArgb(rouge, vert, bleu)
        Me.TrackBarRouge.Value = rouge
        Me.TrackBarVert.Value = vert
        Me.TrackBarBleu.Value = bleu
        Me.TextBoxRouge.Text = rouge
        Me.TextBoxVert.Text = vert
        Me.TextBoxBleu.Text = bleu
    End Sub

    Private Sub TrackBarRouge_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarRouge.ValueChanged
        rouge = Me.TrackBarRouge.Value
        Maj()
    End Sub

    Private Sub TrackBarVert_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarVert.ValueChanged
        vert = Me.TrackBarVert.Value
        Maj()
    End Sub

    Private Sub TrackBarBleu_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarBleu.ValueChanged
        bleu = Me.TrackBarBleu.Value
        Maj()
    End Sub

    Private Sub TextBoxRouge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRouge.TextChanged
        Dim valeur As Integer
        ' Empty, non-numeric or out-of-range text such as "300" is ignored, so the current color
        ' stays as it is.
        If Integer.TryParse(Me.TextBoxRouge.Text, valeur) AndAlso valeur >= 0 AndAlso valeur <= 255 Then
            rouge = valeur
            Maj()
        End If
    End Sub

    Private Sub TextBoxVert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxVert.TextChanged
        Dim valeur As Integer
        If Integer.TryParse(Me.TextBoxVert.Text, valeur) AndAlso valeur >= 0 AndAlso valeur <= 255 Then
            vert = valeur
            Maj()
        End If
    End Sub

    Private Sub TextBoxBleu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxBleu.TextChanged
        Dim valeur As Integer
        If Integer.TryParse(Me.TextBoxBleu.Text, valeur) AndAlso valeur >= 0 AndAlso valeur <= 255 Then
            bleu = valeur
            Maj()
        End If
    End Sub

    Private Sub Pbox_palette_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pbox_palette.MouseMove
        Try
            Dim palette As Bitmap = Pbox_palette.Image
            Dim unePX As New Color
            ' GetPixel throws when the pointer lies outside the bitmap. The empty Catch skips
            ' those moves.
            unePX = palette.GetPixel(e.X, e.Y)
            rouge = unePX.R
            vert = unePX.G
            bleu = unePX.B
            Maj()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Setting DialogResult closes the modal form, which raises Closing.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub ColorPicker_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Every close other than Cancel saves the color, including closes with no result set.
        If DialogResult <> Windows.Forms.DialogResult.Cancel Then
            rouge = Me.Lblresult.BackColor.R
            vert = Me.Lblresult.BackColor.G
            bleu = Me.Lblresult.BackColor.B
            ' ToArgb includes alpha 255, so pure red is stored as "-65536".
            VarGlobales.Couleur = Color.FromArgb(rouge, vert, bleu).ToArgb.ToString
        End If
    End Sub
End Class
