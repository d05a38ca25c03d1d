''' <summary>
''' Round-trips settings through WriteConfigFile and ReadConfigFile. One form sets the paths, title,
''' key, sort and filter choices, formats, include options and a layout, then writes them. A second
''' fresh form reads the file back and must show the same state.
''' </summary>
Public Class ConfigTests

    <Fact>
    Sub SavedConfigLoadsBackIntoAFreshForm()
        Dim cfg As String = Path.Combine(NewFolder(), "settings.cfg")
        Using f As Form1 = NewForm()
            Control(Of TextBox)(f, "txtStartDirectory").Text = "/pictures"
            SetField(f, "chosenSaveFile", "/out/cat.html")
            Control(Of TextBox)(f, "txtCatalogTitle").Text = "Trip"
            Control(Of TextBox)(f, "txtKey").Text = "fox"
            For Each box As String In {"radDate", "radNewest", "radContains", "cbBmp", "cbGif", "chk_ThumbsAutoCreate", "rad_Size5"}
                Check(f, box)
            Next
            For Each box As String In {"cbJpg", "cbPng", "chk_IncludeFilenames", "chk_IncludeOpenFolder"}
                Check(f, box, False)
            Next
            Invoke(f, "WriteConfigFile", cfg)
        End Using
        Assert.Equal(20, File.ReadAllLines(cfg).Length)

        Using g As Form1 = NewForm()
            Invoke(g, "ReadConfigFile", cfg)
            Assert.Equal("/pictures", Control(Of TextBox)(g, "txtStartDirectory").Text)
            Assert.Equal("/out/cat.html", Field(g, "chosenSaveFile"))
            ' Reading the save path back also shows it on lblSaveFile.
            Assert.Equal("/out/cat.html", Control(Of Label)(g, "lblSaveFile").Text)
            Assert.Equal("Trip", Control(Of TextBox)(g, "txtCatalogTitle").Text)
            Assert.Equal("fox", Control(Of TextBox)(g, "txtKey").Text)
            Dim boxes As String() = {"radDate", "radNewest", "radContains", "cbAll", "cbBmp", "cbJpg", "cbPng", "cbGif", "cbTif",
                                     "chk_IncludeFilenames", "chk_IncludeOpenFolder", "chk_IncludeViewImage", "chk_ThumbsAutoCreate", "rad_Size5"}
            ' cbAll comes back off, bmp and gif on, jpg and png off. The two cleared include boxes
            ' stay off, while chk_IncludeViewImage keeps its default tick.
            Assert.Equal({True, True, True, False, True, False, False, True, False, False, False, True, True, True},
                         boxes.Select(Function(b) CBool(Control(Of Object)(g, b).Checked)))
            ' Restoring rad_Size5 brings its layout back too: 150 by 200 pictures, six a row.
            Assert.Equal(New Point(150, 200), Field(g, "imageSizes"))
            Assert.Equal(6, Field(g, "imgPerRow"))
        End Using
    End Sub
End Class
