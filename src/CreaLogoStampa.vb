''' <summary>
''' Builds the print header image. On each showing, the centre name and the address line are copied
''' from shared values into the two text boxes. Button1 uses logo.jpg from cartelloghi when present,
''' otherwise the LogoCentro resource, draws it at 200x200 on a white 1000x200 bitmap, writes the
''' two edited lines at x 220, saves the result as LogoStampa.jpg in the same folder and previews
''' it. Backslashes become the platform separator for the file calls. Button2 hides MANUALE together
''' with this form.
''' </summary>
Public Class CreaLogoStampa
    Private Sub CreaLogoStampa_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = NomeCentro
        TextBox2.Text = Via_Ce & " - " & cap_Ce & " " & Citta_Ce
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The centre logo with the two lines beside it, saved as LogoStampa.jpg, the header of the prints.
        Dim logo As Image
        If Dir(cartelloghi & "\logo.jpg") <> "" Then logo = Image.FromFile(Replace(cartelloghi & "\logo.jpg", "\", IO.Path.DirectorySeparatorChar)) Else logo = My.Resources.LogoCentro
        Dim immagine As New Bitmap(1000, 200)
        Using g As Graphics = Graphics.FromImage(immagine)
            g.Clear(Color.White)
            g.DrawImage(logo, 0, 0, 200, 200)
            g.DrawString(TextBox1.Text, New Font("Arial", 36, FontStyle.Bold), Brushes.Black, 220, 30)
            g.DrawString(TextBox2.Text, New Font("Arial", 24), Brushes.Black, 220, 110)
        End Using
        logo.Dispose()
        immagine.Save(Replace(cartelloghi & "\LogoStampa.jpg", "\", IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Jpeg)
        PictureBox1.Image = immagine
        MsgBox("Logo per le stampe creato: " & cartelloghi & "\LogoStampa.jpg", MsgBoxStyle.Information, "CREA LOGO STAMPA")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MANUALE.Hide()
        Me.Hide()
    End Sub
End Class
