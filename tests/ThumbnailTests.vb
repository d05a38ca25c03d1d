''' <summary>
''' Checks auto-created thumbnails. They are written beside the catalog as thumb plus six digits
''' .jpg and numbered in catalog order. A run deletes old files of that exact pattern only. A
''' catalog placed inside the scanned folder must not pull in its own thumbnails on the next search.
''' </summary>
Public Class ThumbnailTests

    <Fact>
    Sub AutoCreateWritesNumberedThumbsBesideTheCatalogAndOverwriteClearsOldOnes()
        Dim src As String = NewFolder()
        ' A solid colour for each source lets a thumbnail be matched to its source by its centre
        ' pixel.
        Dim colours As New Dictionary(Of String, Color) From {{"c.png", Color.Red}, {"a.png", Color.Lime}, {"b.png", Color.Blue}}
        For Each pair In colours
            Using bmp As New Bitmap(40, 30), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(pair.Value)
                bmp.Save(Path.Combine(src, pair.Key), Imaging.ImageFormat.Png)
            End Using
        Next
        Dim out As String = NewFolder()
        ' Fits the six-digit pattern, so the run removes it.
        File.WriteAllText(Path.Combine(out, "thumb000009.jpg"), "stale")
        ' Other digit counts or prefixes survive the run.
        File.WriteAllText(Path.Combine(out, "thumb12.jpg"), "kept")
        File.WriteAllText(Path.Combine(out, "thumbnail01.jpg"), "kept")

        Using f As Form1 = Check(Check(NewForm(), "radName"), "chk_ThumbsAutoCreate")
            Search(f, src, Path.Combine(out, "cat.html"))
            Dim cells As String() = Split(CatalogHtml(f), "<TD CLASS=")

            ' thumb000009 is gone, thumb000000 to thumb000002 are new, and the two other files
            ' remain.
            Assert.Equal({"cat.html", "thumb000000.jpg", "thumb000001.jpg", "thumb000002.jpg", "thumb12.jpg", "thumbnail01.jpg"},
                         Sorted(Directory.GetFiles(out).Select(Function(p) Path.GetFileName(p))))
            Dim order As String() = {"a.png", "b.png", "c.png"}
            For k As Integer = 0 To 2
                Using thumb As New Bitmap(Path.Combine(out, "thumb00000" & k & ".jpg"))
                    ' Each thumbnail is 200 by 200, whatever the 40 by 30 source.
                    Assert.Equal(New Size(200, 200), thumb.Size)
                    Dim pixel As Color = thumb.GetPixel(100, 100), want As Color = colours(order(k))
                    ' A summed channel difference under 60 allows for JPEG loss.
                    Assert.True(Math.Abs(CInt(pixel.R) - want.R) + Math.Abs(CInt(pixel.G) - want.G) + Math.Abs(CInt(pixel.B) - want.B) < 60)
                End Using
                ' The catalog's k-th cell opens the k-th file and shows thumbnail k.
                Assert.Contains(order(k) & "'", cells(k + 1))
                Assert.Contains("thumb00000" & k & ".jpg", cells(k + 1))
            Next

            ' A catalog inside the scanned folder: the next run skips the thumbnails of the last.
            Dim inside As String = Path.Combine(src, "cat.html")
            ' The first run writes thumbnails into src, and the second search must still find only
            ' the three sources.
            Search(f, src, inside)
            Assert.Equal(order, Search(f, src, inside))
        End Using
    End Sub
End Class
