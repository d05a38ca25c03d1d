''' <summary>
''' Checks the HTML catalog Form1 writes after a search. It covers which files the search finds and
''' in what order, how many cells and rows the LITE build emits, and how the title and the shown
''' names appear. It also checks that Search refuses to run without a save file or an existing start
''' folder. Each test makes images in a fresh temp folder, runs Search through FormDriver, then
''' reads back the file that CreateHtmlDoc wrote.
''' </summary>
Public Class CatalogTests

    <Fact>
    Sub CreateCatalogWritesOneCellPerImageInFolderOrderUpToTheLiteCap()
        Dim root As String = NewFolder()
        ' Ten images over three folder levels with mixed extensions; every one holds PNG bytes, so
        ' only the extension decides whether it counts.
        Images(root, "a.jpg", "sub/b.png", "sub/inner/c.gif", "sub/inner/d.bmp", "sub/inner/e.tif",
               "sub/inner/f.jpeg", "sub/inner/g.png", "sub/inner/h.png", "sub/inner/i.png", "sub/inner/j.png")
        ' A non-image file that the search must pass over.
        File.WriteAllText(Path.Combine(root, "notes.txt"), "not an image")

        ' cbAll makes every listed extension count, including .jpeg and .tif.
        Using f As Form1 = Check(NewForm(), "cbAll")
            ' With no title typed, the title comes from the catalog file name, my_pics.html, with
            ' the extension dropped and underscores turned to spaces.
            Dim found As List(Of String) = Search(f, root, Path.Combine(NewFolder(), "my_pics.html"))
            Assert.Equal(10, found.Count)
            Assert.DoesNotContain("notes.txt", found)
            ' Each folder's files come before its subfolders.
            Assert.Equal({"a.jpg", "b.png"}, found.Take(2))

            Dim html As String = CatalogHtml(f)
            Assert.Contains("<FONT SIZE=7>my pics</FONT>", html)
            ' Small Square: four cells a row, and the LITE build writes two rows only.
            Assert.Equal(8, Split(html, "<TD CLASS=").Length - 1)
            Assert.Equal(2, Split(html, "<TR>").Length - 1)
            ' Four TD elements per row, and nothing after the second row but the table's end, so
            ' the two cut-off files leave no partial row.
            Assert.Matches("<TR>\s*(<TD[\s\S]*?</TD>\s*){4}</TR>\s*<TR>\s*(<TD[\s\S]*?</TD>\s*){4}</TR>\s*</TABLE>", html)
            For Each name As String In found.Take(8)
                ' Each cell links by a path ending in /name and a closing quote, so each of the
                ' first eight found files has a cell.
                Assert.Contains("/" & name & "'", html)
            Next

            ' A typed title replaces the one taken from the file name.
            Control(Of TextBox)(f, "txtCatalogTitle").Text = "Holiday"
            Assert.Contains("<FONT SIZE=7>Holiday</FONT>", CatalogHtml(f))

            ' An apostrophe in a name stays inside the quoted attributes.
            Dim quoted As String = NewFolder()
            Images(quoted, "bob's_cat.png")
            ' With no catalog path given, Search writes to catalog.html in a new temp folder.
            Search(f, quoted)
            html = CatalogHtml(f)
            ' The apostrophe becomes &#39; both in the link and in the shown name, where the
            ' underscore also becomes a space.
            Assert.Contains("/bob&#39;s_cat.png' TARGET=", html)
            Assert.Contains("<FONT SIZE='5'>bob&#39;s cat</FONT>", html)
            Assert.DoesNotContain("bob's", html)
        End Using
    End Sub

    ''' <summary>
    ''' The include boxes start ticked, so the first catalog shows both links and the name.
    ''' </summary>
    <Fact>
    Sub IncludeOptionsChangeWhatACellHolds()
        Dim root As String = NewFolder()
        Images(root, "red_fox.png")
        Using f As Form1 = NewForm()
            Search(f, root)
            Dim cell As String = CatalogHtml(f)
            Assert.Contains("View Image", cell)
            Assert.Contains("Open Folder", cell)
            Assert.Contains("<FONT SIZE='5'>red fox</FONT>", cell)

            ' Each include box is cleared and the catalog is rebuilt from the same search results.
            Check(f, "chk_IncludeFilenames", False)
            Check(f, "chk_IncludeOpenFolder", False)
            Check(f, "chk_IncludeViewImage", False)
            cell = CatalogHtml(f)
            Assert.DoesNotContain("View Image", cell)
            Assert.DoesNotContain("Open Folder", cell)
            Assert.DoesNotContain("red fox", cell)
            ' Without the View Image link, the picture itself links to the file.
            Assert.Matches("<A HREF='file:///[^']*red_fox.png' TARGET='_blank'>\s*<IMG SRC=", cell)
        End Using
    End Sub

    <Fact>
    Sub TheChosenBackgroundColourFillsTheCells()
        Dim root As String = NewFolder()
        Images(root, "a.png")
        Using f As Form1 = NewForm()
            Search(f, root)
            ' 18, 52 and 86 are 12, 34 and 56 in hex, so the td style must read #123456.
            SetField(f, "bgColor", Color.FromArgb(18, 52, 86))
            Assert.Matches("td \{\s*background-color: #123456;", CatalogHtml(f))
        End Using
    End Sub

    <Fact>
    Sub SearchStopsWithAMessageWithoutSaveFileOrFolder()
        Dim root As String = NewFolder()
        Images(root, "a.png")
        Using f As Form1 = NewForm()
            Control(Of TextBox)(f, "txtStartDirectory").Text = root
            ' A fresh form has no save file chosen, so this direct call shows one message box,
            ' which the timer closes.
            Assert.Equal(1, BoxesClosed(Sub() Invoke(f, "Search")))
            ' The second stop is an empty start folder, and the third is a folder that does not
            ' exist.
            Assert.Equal(1, BoxesClosed(Sub() Search(f, "")))
            Assert.Equal(1, BoxesClosed(Sub() Search(f, Path.Combine(root, "missing"))))
            ' None of the three refused runs added anything to gFileCol, even though root holds
            ' a.png.
            Assert.Equal(0, CType(Field(f, "gFileCol"), Collection).Count)
        End Using
    End Sub
End Class
