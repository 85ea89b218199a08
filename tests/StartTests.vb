Public Class StartTests
    <Fact>
    Public Sub StartShowsBothSheetsAndTheSampleRoom()
        Using f As New Form1()
            f.Show()
            Assert.Equal(Imaging.ImageFormat.Bmp, f.PictureBox2.Image.RawFormat)
            Assert.Equal(Imaging.ImageFormat.Png, f.PictureBox1.Image.RawFormat)
            Assert.Equal(New Size(256, 256), f.PictureBox2.Image.Size)
            Assert.Equal(New Size(256, 256), f.PictureBox1.Image.Size)
            Assert.Equal("static struct room r1={0,2,1,2,{5,3,7,1},1,{9,4,4},1,{2,2,3,1}};", f.RichTextBox2.Text)
        End Using
    End Sub
End Class
