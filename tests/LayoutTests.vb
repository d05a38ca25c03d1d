Public Class LayoutTests

    <Fact>
    Sub ChoosingALayoutSetsSizeRowAndPicture()
        Using f As Form1 = NewForm()
            Check(f, "rad_Size3")
            Assert.Equal(New Point(300, 200), Field(f, "imageSizes"))
            Assert.Equal(3, Field(f, "imgPerRow"))
            ' The placeholder for Landscape is the only 30x20 one.
            Assert.Equal(New Size(30, 20), Control(Of PictureBox)(f, "pic_ImageSize").Image.Size)
        End Using
    End Sub
End Class
