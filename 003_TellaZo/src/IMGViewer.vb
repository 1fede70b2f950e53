Public Class IMGViewer
    Public ImgLoad As String
    Private ImageFile As System.Drawing.Image

    Private Sub ImgViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Clipboard.SetText(ImgLoad)
            ' Image.FromFile keeps the file locked while the image is alive, so it is disposed on
            ' closing.
            ' libgdiplus opens the path itself, without Mono's backslash mapping.
            ImageFile = Image.FromFile(ImgLoad.Replace("\"c, IO.Path.DirectorySeparatorChar))
            PictureBox1.Image = ImageFile
            PictureBox1.Visible = True
            Me.Text = ImgLoad & " - StarlyCode Studio"
        Catch ex As Exception
            ' Any load failure, such as a missing file or an unreadable format, shows the path and
            ' a notice instead of the picture.
            Label1.Visible = True
            Label1.Text = ImgLoad & Environment.NewLine & My.Resources.AppResources.error_resource_info
            Exit Sub
        End Try

    End Sub

    Private Sub IMGViewer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If PictureBox1.Image IsNot Nothing Then
                ' The box lets go of the image before it is disposed, so nothing paints from it
                ' afterwards.
                PictureBox1.Image = Nothing
                ImageFile.Dispose()
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub
End Class
