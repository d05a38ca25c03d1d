''' <summary>
''' Checks how Search narrows and orders what it gathers into gFileCol. It covers name keys matched
''' by prefix or substring, the ticked formats, dropping files whose base name repeats, and sorting
''' by name or by date. Where a test does not fix the order, results pass through Sorted before they
''' are compared.
''' </summary>
Public Class SearchTests

    <Fact>
    Sub FilterKeysIgnoreCaseAndPrefixIsCutFromTheShownName()
        Dim root As String = NewFolder()
        Images(root, "IMG_red_fox.png", "img_blue.png", "fox_img.png")
        Using f As Form1 = NewForm()
            Control(Of TextBox)(f, "txtKey").Text = "img_"
            Check(f, "radPrefix")
            ' Key img_ with radPrefix matches IMG_red_fox and img_blue whatever their case, but
            ' not fox_img, whose key is not at the start.
            Assert.Equal({"IMG_red_fox.png", "img_blue.png"}, Sorted(Search(f, root)))
            Dim html As String = CatalogHtml(f)
            ' The matched prefix is cut before underscores become spaces, so IMG_red_fox.png shows
            ' as red fox.
            Assert.Contains("<FONT SIZE='5'>red fox</FONT>", html)
            Assert.Contains("<FONT SIZE='5'>blue</FONT>", html)

            Control(Of TextBox)(f, "txtKey").Text = "FOX"
            Check(f, "radContains")
            Assert.Equal({"IMG_red_fox.png", "fox_img.png"}, Sorted(Search(f, root)))
            ' Contains mode filters but leaves the name whole, so it shows as IMG red fox.
            Assert.Contains("<FONT SIZE='5'>IMG red fox</FONT>", CatalogHtml(f))

            Check(f, "radFilterDisable")
            ' radFilterDisable ignores the key and lets all three through.
            Assert.Equal(3, Search(f, root).Count)
        End Using
    End Sub

    <Fact>
    Sub TickedFormatsLimitTheSearchAndAllFiveTurnIntoAll()
        Dim root As String = NewFolder()
        Images(root, "a.jpeg", "b.tiff", "c.png", "d.bmp", "e.gif")
        ' With cbPng cleared, only the jpg box is left ticked, and a.jpeg counts as jpg.
        Using f As Form1 = Check(NewForm(), "cbPng", False)
            Assert.Equal({"a.jpeg"}, Search(f, root))
            ' .tiff counts under the tif box.
            Check(f, "cbTif")
            Assert.Equal({"a.jpeg", "b.tiff"}, Sorted(Search(f, root)))

            ' Ticking the last three makes all five ticked, which the form turns into cbAll alone.
            Check(Check(Check(f, "cbBmp"), "cbPng"), "cbGif")
            Dim boxes As String() = {"cbAll", "cbBmp", "cbJpg", "cbPng", "cbGif", "cbTif"}
            Assert.Equal({True, False, False, False, False, False}, boxes.Select(Function(b) Control(Of CheckBox)(f, b).Checked))
            Assert.Equal(5, Search(f, root).Count)

            ' Ticking and then clearing cbJpg still leaves cbAll as the only ticked box.
            Check(Check(f, "cbJpg"), "cbJpg", False)
            Assert.Equal({True, False, False, False, False, False}, boxes.Select(Function(b) Control(Of CheckBox)(f, b).Checked))
        End Using
    End Sub

    <Fact>
    Sub ExcludeDuplicatesKeepsOneFilePerBaseName()
        Dim root As String = NewFolder()
        Images(root, "x.png", "x.jpg", "sub/x.png", "y.png")
        Using f As Form1 = Check(NewForm(), "chk_ExcDupFnm")
            Dim found As List(Of String) = Search(f, root)
            Assert.Equal(2, found.Count)
            Assert.Contains("y.png", found)
            Check(f, "chk_ExcDupFnm", False)
            ' With the box cleared, all four files come back.
            Assert.Equal(4, Search(f, root).Count)
        End Using
    End Sub

    <Fact>
    Sub SortByNameAndByDateOldestOrNewestFirst()
        Dim root As String = NewFolder()
        Images(root, "c.png", "sub/a.png", "sub/b.png")
        ' Under Mono an older last-write time moves the creation time with it.
        File.SetLastWriteTime(Path.Combine(root, "sub/a.png"), New Date(2003, 1, 1))
        File.SetLastWriteTime(Path.Combine(root, "sub/b.png"), New Date(2001, 1, 1))
        File.SetLastWriteTime(Path.Combine(root, "c.png"), New Date(2005, 1, 1))
        Using f As Form1 = Check(NewForm(), "radName")
            ' By name the order runs across folders, so a and b from sub come before c from root.
            Assert.Equal({"a.png", "b.png", "c.png"}, Search(f, root))
            Check(f, "radDate")
            ' Oldest first: b in 2001, a in 2003, c in 2005.
            Assert.Equal({"b.png", "a.png", "c.png"}, Search(f, root))
            Check(f, "radNewest")
            ' Newest first reverses that order.
            Assert.Equal({"c.png", "a.png", "b.png"}, Search(f, root))
        End Using
    End Sub
End Class
