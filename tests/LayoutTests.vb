''' <summary>
''' Checks that a layout choice sets the picture size, pictures per row, preview image and the
''' cells' CSS class, and that Tiny Square takes the filenames option away.
''' </summary>
Public Class LayoutTests

    <Fact>
    Sub ChoosingALayoutSetsSizeRowPictureAndCellClass()
        Dim root As String = NewFolder()
        Images(root, "a.png")
        Using f As Form1 = NewForm()
            Check(f, "rad_Size3")
            Assert.Equal(New Point(300, 200), Field(f, "imageSizes"))
            Assert.Equal(3, Field(f, "imgPerRow"))
            ' The placeholder for Landscape is the only 30x20 one.
            Assert.Equal(New Size(30, 20), Control(Of PictureBox)(f, "pic_ImageSize").Image.Size)

            Search(f, root)
            Dim html As String = CatalogHtml(f)
            ' Landscape cells carry the class three and a 300 by 200 picture size.
            Assert.Contains("<TD CLASS='three'>", html)
            Assert.Contains("WIDTH='300' HEIGHT='200'", html)
        End Using
    End Sub

    <Fact>
    Sub TinySquareSwitchesFilenamesOffAndLeavingItSwitchesThemBackOn()
        Using f As Form1 = NewForm()
            Dim filenames As CheckBox = Control(Of CheckBox)(f, "chk_IncludeFilenames")
            ' rad_Size7 is Tiny Square: nine a row, with filenames unchecked and the box disabled.
            Check(f, "rad_Size7")
            Assert.Equal(9, Field(f, "imgPerRow"))
            Assert.False(filenames.Checked)
            Assert.False(filenames.Enabled)
            Check(f, "rad_Size1")
            Assert.True(filenames.Checked)
            Assert.True(filenames.Enabled)
            ' The IncludeFilenames field follows the checkbox back to True.
            Assert.True(Field(f, "IncludeFilenames"))
        End Using
    End Sub
End Class
