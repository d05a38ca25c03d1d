' Builds an HTML image catalog from a folder tree. A search walks the chosen folder and its
' subfolders, keeps image files that pass the type and file-name filters, and sorts them. It can
' also write resized JPEG thumbnails beside the catalog, then, if the user agrees, writes the
' catalog page and opens it. Control runs from btnSearch_Click through Search (GetFileCount,
' SearchThrough, a sort, CreateThumbnails), then View_Search_Results into CreateHtmlDoc, which
' calls WriteFileSection or WriteThumbFileSection for each entry. These steps share form-level
' state: gFileCol holds the found FileInfo objects, parameter and kPos the name filter, imageSizes
' and imgPerRow the layout, and chosenSaveFile the catalog path, whose folder is also where
' thumbnails live. Thumbnails are numbered by position in gFileCol, so they must be made after
' sorting, and the page must walk gFileCol in that same order.
Imports System.IO

Public Class Form1

#Region "Options and definitions"
    ''' <summary>
    ''' Image families the catalog can include; in the matching functions below, JPG covers both
    ''' .jpg and .jpeg and TIF covers both .tif and .tiff.
    ''' </summary>
    Public Enum EXT
        ALL
        BMP
        PNG
        JPG
        GIF
        TIF
    End Enum

    ''' <summary>
    ''' How the filter key is matched against a file name: PREFIX needs the name to start with it,
    ''' CONTAINS finds it anywhere; both ignore case.
    ''' </summary>
    Public Enum KEYPOS
        PREFIX
        CONTAINS
    End Enum

    ''' <summary>
    ''' Entry point. Fixing the thread culture to en-US makes the culture-aware calls used later
    ''' behave the same whatever the machine's regional settings are: the case-insensitive EndsWith
    ''' and StartsWith checks, String.Compare in the name sort and MonthName in the page header.
    ''' </summary>
    Public Shared Sub Main()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US", False)
        ' Application.Run(Form1) uses the default Form1 instance, so the UI thread runs until that
        ' form closes.
        Application.Run(Form1)
    End Sub
#End Region


#Region "Globals"
    ''' <summary>
    ''' Current filter mode; set by the radPrefix and radContains handlers and read by
    ''' FileParameterMatch.
    ''' </summary>
    Dim kPos As KEYPOS
    ''' <summary>
    ''' Filter key for the running search; String.Empty means no name filter. Search fills it from
    ''' txtKey.
    ''' </summary>
    Dim parameter As String
    ''' <summary>
    ''' Display size in pixels, X as width and Y as height, used for every IMG tag and as the
    ''' thumbnail size.
    ''' </summary>
    Dim imageSizes As Point
    ''' <summary>
    ''' Cells per table row; it also picks each cell's CSS class, and only 3, 4, 6 and 9 have their
    ''' own widths.
    ''' </summary>
    Dim imgPerRow As Integer
    ''' <summary>
    ''' Doubles, so fileNumber / totalFiles divides as a fraction for the progress bar; Search and
    ''' CreateHtmlDoc both reset and reuse them.
    ''' </summary>
    Dim totalFiles, fileNumber As Double
    ''' <summary>
    ''' Count of files accepted so far in the current search, shown in lblCurrentFile as the walk
    ''' goes on.
    ''' </summary>
    Dim foundFiles As Integer
    ''' <summary>
    ''' Full path of the catalog page, empty until chosen. Its folder is also where thumbnails are
    ''' written, deleted and referenced.
    ''' </summary>
    Dim chosenSaveFile As String
    ''' <summary>
    ''' Entry limit used when ContentCataloger_Demo is True; every size setting makes it twice
    ''' imgPerRow, so two full rows.
    ''' </summary>
    Dim Demo_File_Amount As Integer
    ''' <summary>
    ''' These three mirror the display checkboxes through their CheckedChanged handlers and decide
    ''' which parts WriteFileSection and WriteThumbFileSection emit in each cell.
    ''' </summary>
    Dim IncludeOpenFolder As Boolean = True
    Dim IncludeViewImage As Boolean = True
    Dim IncludeFilenames As Boolean = True
    Dim IncludeFilenamesPriorState As Boolean = True
    Dim CheckedFilenamesPriorState As Boolean = True
    ''' <summary>
    ''' CurDir() is read once when the form is created, so the dialogs start in the working folder
    ''' until a save file is chosen.
    ''' </summary>
    Dim defaultFilepath As String = CurDir()                 'used for file open/save dialog
    Dim thumbnailName As String
    Dim thumbSize As Point
    Dim thumbNum As Integer
    ''' <summary>
    ''' Cell background colour, written into the style block by InsertCSS each time a page is made.
    ''' </summary>
    Dim bgColor As Color
    ''' <summary>
    ''' Search results as FileInfo objects, in traversal order until a sort refills it; created in
    ''' Init and cleared at each search, so the same object serves sorting, thumbnailing and page
    ''' writing.
    ''' </summary>
    Dim gFileCol As Collection
    ''' <summary>
    ''' When True, a file whose name without extension matches an earlier result is dropped.
    ''' </summary>
    Dim noDupes As Boolean
    ''' <summary>
    ''' Starting folder for the config dialogs; OpenConfigFile moves it to the catalog's folder once
    ''' one is chosen.
    ''' </summary>
    Dim configInitDir As String
    ''' <summary>
    ''' Copied from chk_ThumbsAutoCreate at each search; it decides both whether thumbnails are made
    ''' and whether the page points at them.
    ''' </summary>
    Dim autoThumb As Boolean


    ''' <summary>
    ''' Starts True, so Form1_Load exits the application unless it has been set to False while the
    ''' splash dialog was open.
    ''' </summary>
    Public eula_rejected As Boolean = True

    '----- LICENSE INITIALIZATION -----
    Public ContentCataloger_User As String = CurDir()
    Public ContentCataloger_Fold As String = ContentCataloger_User & "\Content-Cataloger"
    Public ContentCataloger_Name As String = My.Application.Info.AssemblyName
    Public ContentCataloger_File As String = ContentCataloger_Name & ".win"
    Public ContentCataloger_Full As String = ContentCataloger_Fold & "\" & ContentCataloger_File
    ''' <summary>
    ''' Form1_Load sets this True; CreateHtmlDoc then caps the page at Demo_File_Amount entries.
    ''' </summary>
    Public ContentCataloger_Demo As Boolean = True
    Public ContentCataloger_Test As Boolean = False
    Public ContentCataloger_Regs As String = ContentCataloger_Name & ".reg"
    Public ContentCataloger_Runs As String = ContentCataloger_Fold & "\" & ContentCataloger_Regs
    Public ContentCataloger_Redy As Boolean = False
    Public ContentCataloger_Valid As Boolean = False
    Public ContentCataloger_Vers As String = "3.20"
    Public ContentCataloger_UserKey As String = ""
    Public ContentCataloger_UserReg As String = ""
    Public ContentCataloger_Serial As String = ""
    Public ContentCataloger_Encrypt As String = "<ENCRYPTION-KEY>"
    ''' <summary>
    ''' Init runs first because it reads which size radio button the designer left checked, which is
    ''' only known once the controls exist.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Init()

        'REGISTRATION & LICENSING SECTION -- BEGIN

        Me.Text = ContentCataloger_Name & " v" & ContentCataloger_Vers & "  LITE"
        ContentCataloger_Demo = True

        ' ShowDialog is modal, so the eula_rejected test below waits until the splash screen
        ' closes.
        Splashscreen.ShowDialog()
        If (eula_rejected = True) Then
            Application.Exit()
        End If

    End Sub
#End Region


#Region "Initialization, Error and Enable/Disable Subroutines"
    ''' <summary>
    ''' Sets every working value to its default before the form is shown; Reset later clears only
    ''' the per-run subset.
    ''' </summary>
    Private Sub Init()
        'Default initialization section

        kPos = KEYPOS.PREFIX
        parameter = String.Empty

        ' Select Case True runs the first Case whose expression is True, so the first checked size
        ' button from Size1 to Size7 wins; Case Else gives the same 200 by 200, four-per-row
        ' layout as Size1.
        Select Case True
            Case rad_Size1.Checked
                imageSizes = New Point(200, 200)
                imgPerRow = 4
                ' Two full rows of the chosen layout: Size5, for example, gives 6 per row and a
                ' 12-entry demo limit.
                Demo_File_Amount = 2 * imgPerRow
            Case rad_Size2.Checked
                imageSizes = New Point(200, 300)
                imgPerRow = 4
                Demo_File_Amount = 2 * imgPerRow
            Case rad_Size3.Checked
                imageSizes = New Point(300, 200)
                imgPerRow = 3
                Demo_File_Amount = 2 * imgPerRow
            Case rad_Size4.Checked
                imageSizes = New Point(300, 300)
                imgPerRow = 3
                Demo_File_Amount = 2 * imgPerRow
            Case rad_Size5.Checked
                imageSizes = New Point(150, 200)
                imgPerRow = 6
                Demo_File_Amount = 2 * imgPerRow
            Case rad_Size6.Checked
                imageSizes = New Point(200, 150)
                imgPerRow = 4
                Demo_File_Amount = 2 * imgPerRow
            Case rad_Size7.Checked
                imageSizes = New Point(100, 100)
                imgPerRow = 9
                Demo_File_Amount = 2 * imgPerRow
            Case Else
                imageSizes = New Point(200, 200)
                imgPerRow = 4
                Demo_File_Amount = 2 * imgPerRow
        End Select

        ' Starting at 1 keeps fileNumber / totalFiles a finite fraction before any search has
        ' counted files.
        totalFiles = 1
        fileNumber = 0
        foundFiles = 0
        chosenSaveFile = String.Empty
        thumbnailName = "thumb"
        ' Thumbnails take the display size; CreateThumbnails copies imageSizes again before each
        ' run in case the size changed since.
        thumbSize = New Point(imageSizes.X, imageSizes.Y)
        thumbNum = 0
        ' Parsed from hex rather than taken from a named colour, so ColorTranslator.ToHtml later
        ' writes it back as #CCCCCC.
        bgColor = ColorTranslator.FromHtml("#CCCCCC")

        ' One collection for the life of the form; Search only clears it, so references to
        ' gFileCol stay valid across searches.
        gFileCol = New Collection
        noDupes = False

        configInitDir = defaultFilepath
        autoThumb = False

    End Sub

    ''' <summary>
    ''' Clears the per-run filter, counters and save path; totalFiles goes back to 1 as in Init.
    ''' </summary>
    Private Sub Reset()
        'Reset settings at end of HTML file creation
        parameter = String.Empty
        totalFiles = 1
        fileNumber = 0
        chosenSaveFile = String.Empty
    End Sub

    Private Sub Error_NoDirectory()
        'Encountered when search options menu set but search directory not set
        MsgBox("Please choose a directory to catalog before continuing...")
    End Sub

    Private Sub Error_NoSaveFile()
        'Encountered when search options menu set but save file not set
        MsgBox("Please 'Choose Save File' before continuing...")
    End Sub

    Private Sub Error_DirectoryNotExist()
        MsgBox("That directory does not exist, please try another...")
    End Sub
#End Region

#Region "Extension Checking Functions"
    ''' <summary>
    ''' Declared without a return type, so like the other checks here it returns an Object holding a
    ''' Boolean that callers compare with = True; the test ignores case, so "SCAN.BMP" counts.
    ''' </summary>
    Private Function BmpExt(ByVal fname As String)
        BmpExt = fname.EndsWith(".bmp", True, Globalization.CultureInfo.CurrentCulture)
    End Function

    Private Function GifExt(ByVal fname As String)
        GifExt = fname.EndsWith(".gif", True, Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Either spelling passes: "a.JPEG" fails the first test and matches the second. Only the end
    ''' of the name is checked, so "a.jpg.txt" does not match.
    ''' </summary>
    Private Function JpgExt(ByVal fname As String)
        Dim tmp As Boolean = False
        If fname.EndsWith(".jpg", True, Globalization.CultureInfo.CurrentCulture) = True Then
            tmp = True
        ElseIf fname.EndsWith(".jpeg", True, Globalization.CultureInfo.CurrentCulture) = True Then
            tmp = True
        End If
        JpgExt = tmp
    End Function

    Private Function PngExt(ByVal fname As String)
        PngExt = fname.EndsWith(".png", True, Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Same two-spelling rule as JpgExt: ".tif" and ".tiff" both pass, in any case.
    ''' </summary>
    Private Function TifExt(ByVal fname As String)
        Dim tmp As Boolean = False
        If fname.EndsWith(".tif", True, Globalization.CultureInfo.CurrentCulture) = True Then
            tmp = True
        ElseIf fname.EndsWith(".tiff", True, Globalization.CultureInfo.CurrentCulture) = True Then
            tmp = True
        End If
        TifExt = tmp
    End Function
#End Region

#Region "DirSearch based functions"

    ''' <summary>
    ''' Replaces the contents of col2 with the items of col1 in order. col2 is cleared first, so the
    ''' two must be different collections. The sorts use this to refill the caller's collection
    ''' object in place.
    ''' </summary>
    Private Sub CopyColToCol(ByRef col1 As Collection, ByRef col2 As Collection)
        col2.Clear()
        For Each itm As Object In col1
            col2.Add(itm)
        Next
    End Sub

    ''' <summary>
    ''' Returns the part of a path after its last backslash or forward slash by walking back from
    ''' the end and counting characters. For "C:\a\b.jpg" the walk stops at the backslash at index
    ''' 4, cnt moves to 5 and chrCount is 5, giving "b.jpg". A path with no separator, such as
    ''' "abc", runs down to index 0 and returns the whole string.
    ''' </summary>
    Private Function GetFilename(ByVal str As String)
        'Routine to get filename from full path name
        Dim flg As Boolean = False
        Dim substr As String = String.Empty
        Dim cnt As Integer = str.Length - 1
        Dim chrCount As Integer = 0
        While flg = False
            substr = str.Substring(cnt, 1)

            'Check for begininning of filename at backslash or foward slash
            If substr = "\" Or substr = "/" Then
                ' Step forward past the separator so the substring starts at the first character
                ' of the name; both branches then leave the loop.
                cnt += 1
                If cnt < str.Length Then
                    Exit While
                Else
                    Exit While
                End If
            Else
                cnt -= 1
                chrCount += 1
            End If

            'Check for end of string bound
            If cnt <= 0 Then
                ' Reaching index 0 without a separator means the character at 0 belongs to the
                ' name too, so it is counted and the whole string is taken.
                chrCount += 1
                flg = True
            End If
        End While

        ' An out-of-range request yields an empty name instead of an exception.
        Try
            substr = str.Substring(cnt, chrCount)
        Catch ex As Exception
            substr = ""
        End Try

        GetFilename = substr
    End Function

    ''' <summary>
    ''' Directory.Exists is False for a missing path, an empty string, or a path that names a file
    ''' rather than a folder.
    ''' </summary>
    Private Function CheckForValidDirectory(ByVal dir As String)
        'Return true/false on whether directory exists
        CheckForValidDirectory = Directory.Exists(dir)
    End Function

    ''' <summary>
    ''' Case-insensitive prefix test under the thread culture, so "IMG" matches "img_01.png".
    ''' </summary>
    Private Function FileName_StartsWith(ByVal key As String, ByVal fname As String)
        FileName_StartsWith = fname.StartsWith(key, True, Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' InStr returns the 1-based position of the key or 0. Lowercasing both sides makes the test
    ''' ignore case, and a nonzero result counts as True in the caller's If. For "Beach_Sunset.jpg"
    ''' and key "sun" it returns 7.
    ''' </summary>
    Private Function FileName_Contains(ByVal key As String, ByVal fname As String)
        FileName_Contains = InStr(LCase(fname), LCase(key))
    End Function

    ''' <summary>
    ''' With cbAll checked, any of the five families passes. Otherwise a name passes when it matches
    ''' at least one checked type, so each If can only raise tmp, never lower it. The checkbox
    ''' handlers re-check cbAll whenever the last single type is unchecked.
    ''' </summary>
    Private Function FileName_Extension(ByVal fname As String)
        Dim tmp As Boolean = False
        If cbAll.Checked = True Then        'Scenario 1:"ALL" extensions selected   
            If BmpExt(fname) = True Then
                tmp = True
            ElseIf GifExt(fname) = True Then
                tmp = True
            ElseIf JpgExt(fname) = True Then
                tmp = True
            ElseIf PngExt(fname) = True Then
                tmp = True
            ElseIf TifExt(fname) = True Then
                tmp = True
            End If
        Else                                'Scenario 2:Specific extensions selected
            If cbBmp.Checked = True Then
                If BmpExt(fname) = True Then
                    tmp = True
                End If
            End If
            If cbJpg.Checked = True Then
                If JpgExt(fname) = True Then
                    tmp = True
                End If
            End If
            If cbPng.Checked = True Then
                If PngExt(fname) = True Then
                    tmp = True
                End If
            End If
            If cbGif.Checked = True Then
                If GifExt(fname) = True Then
                    tmp = True
                End If
            End If
            If cbTif.Checked = True Then
                If TifExt(fname) = True Then
                    tmp = True
                End If
            End If
        End If
        FileName_Extension = tmp
    End Function

    ''' <summary>
    ''' The type filter is applied first, then the key, and an empty parameter accepts every file of
    ''' a selected type. With key "img" in PREFIX mode, "IMG_01.png" passes and "my_img.png" does
    ''' not; in CONTAINS mode both pass.
    ''' </summary>
    Private Function FileParameterMatch(ByVal fname As String)
        'Check if file is a valid filtered or unfiltered file.
        Dim tmp As Boolean = False
        If FileName_Extension(fname) = True Then
            If parameter <> String.Empty Then
                Select Case kPos
                    Case KEYPOS.PREFIX
                        If FileName_StartsWith(parameter, fname) = True Then
                            tmp = True
                        End If
                    Case KEYPOS.CONTAINS
                        If FileName_Contains(parameter, fname) Then
                            tmp = True
                        End If
                End Select
            Else
                tmp = True
            End If
        End If
        FileParameterMatch = tmp
    End Function

    ''' <summary>
    ''' percent is a fraction from 0 to 1 and is scaled to 0 to 100. Math.Round rounds halves to
    ''' even, so 25 of 200 files gives 12.5 and shows 12.
    ''' </summary>
    Private Sub UpdateProgressBar(ByVal percent As Double)
        pbProgress.Value = Math.Round((percent * 100), 0)
    End Sub

    ''' <summary>
    ''' Adds each item of col2 to the end of col1. Every item must be a FileInfo, or the loop's cast
    ''' fails.
    ''' </summary>
    Private Sub AppendFiles(ByRef col1 As Collection, ByRef col2 As Collection)
        'Append col2 to col1
        For Each fi As FileInfo In col2
            col1.Add(fi)
        Next
    End Sub

    ''' <summary>
    ''' Tells whether a file name is one CreateThumbnail writes. "thumb000042.jpg" becomes
    ''' "thumb000042", which starts with "thumb", has 11 characters and ends in six digits, so it
    ''' counts. "thumbnail.jpg" becomes "thumbnail", only 9 characters, so it does not.
    ''' </summary>
    Private Function isThumb(ByVal fname As String)
        Dim tmp As Boolean = False

        ' fname is a ByVal copy, so stripping the extension here leaves the caller's string
        ' unchanged.
        RemoveExt(fname)

        'fname begins with "thumb" and is 11 characters long
        If FileName_StartsWith(thumbnailName, fname) = True Then
            tmp = True
        End If
        ' The base name must be exactly "thumb" plus the six-digit index CreateThumbnail writes,
        ' so DeleteThumbs leaves other names that start with "thumb" alone. The prefix check
        ' ignores case.
        If fname.Count <> 11 OrElse Not fname.Substring(5) Like "######" Then
            tmp = False
        End If

        isThumb = tmp
    End Function

    ''' <summary>
    ''' The one-argument My.Computer.FileSystem.DeleteFile removes the file permanently rather than
    ''' sending it to the Recycle Bin.
    ''' </summary>
    Private Sub DeleteThumb(ByVal fname As String)
        My.Computer.FileSystem.DeleteFile(fname)
    End Sub

    ''' <summary>
    ''' GetFiles without options lists only the top level of dir, so thumbnails in subfolders are
    ''' left, and only names isThumb accepts are removed.
    ''' </summary>
    Private Sub DeleteThumbs(ByVal dir As String)
        'Delete all thumbs in selected directory
        For Each fname As String In My.Computer.FileSystem.GetFiles(dir)
            'If File is a thumbnail file created by this application
            If isThumb(GetFilename(fname)) = True Then
                DeleteThumb(fname)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes one JPEG thumbnail whose name is count padded to six digits, so count 42 writes
    ''' "thumb000042.jpg" in dir. The whole source image is drawn into a thumbSize rectangle, so it
    ''' is stretched to that size without keeping its aspect ratio.
    ''' </summary>
    Private Sub CreateThumbnail(ByVal filename As String, ByVal dir As String, ByVal count As Integer)
        Dim bmp As Bitmap
        Dim thmb As Bitmap
        Dim myRectangle As Rectangle
        Dim myRectangle2 As Rectangle
        Dim pathnm As String
        Dim fname As String

        'Get next thumbnail filename, include 0's for padding
        fname = count.ToString().PadLeft(6, "0")
        ' PadLeft only adds zeros and never cuts, so an index above 999999 yields a longer number.
        pathnm = Path.Combine(dir, thumbnailName & fname & ".jpg")

        ' The Bitmap constructor opens filename and keeps it open until the bitmap is disposed.
        bmp = New Bitmap(filename)
        thmb = New Bitmap(thumbSize.X, thumbSize.Y)
        myRectangle = New Rectangle(0, 0, thumbSize.X, thumbSize.Y)
        myRectangle2 = New Rectangle(0, 0, bmp.Width, bmp.Height)

        'Create thumbnail
        Dim g As Graphics = Graphics.FromImage(thmb)
        g.DrawImage(bmp, myRectangle, myRectangle2, GraphicsUnit.Pixel)

        'Save thumbnail
        thmb.Save(pathnm, System.Drawing.Imaging.ImageFormat.Jpeg)
        ' Releases the source file and the GDI+ memory before the next thumbnail.
        g.Dispose()
        thmb.Dispose()
        bmp.Dispose()
    End Sub

    ''' <summary>
    ''' Runs only when autoThumb is True, writing into the catalog's folder. Thumbnails are numbered
    ''' from 0 in the order of files, which must be the same collection and order that CreateHtmlDoc
    ''' walks later, since WriteThumbFileSection rebuilds each thumbnail name from that index.
    ''' </summary>
    Private Sub CreateThumbnails(ByRef files As Collection)
        'Create thumbnails in same subdirectory as Catalog file
        Dim dir As String
        Dim totalcount As Integer

        ' The overwrite choice is read once per run.
        Dim chk As Boolean = chk_ThumbsOverwrite.Checked
        ' Thumbnails take the display size current at this search, matching the WIDTH and HEIGHT
        ' the page will write.
        thumbSize.X = imageSizes.X
        thumbSize.Y = imageSizes.Y

        'Set subdirectory name for thumbnail save location
        If autoThumb = True Then
            dir = String.Empty
            ' dir becomes the catalog's folder, without a trailing separator.
            GetDirectory(chosenSaveFile, dir)
            ' Deleting first also removes numbered thumbnails beyond this run's count, left by an
            ' earlier run with more files.
            If chk = True Then
                'Delete old thumbnails if Overwrite Checkbox is selected
                DeleteThumbs(dir)
            End If
            totalcount = 0
            For Each filen As FileInfo In files
                CreateThumbnail(filen.FullName, dir, totalcount)
                totalcount += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reverses DisableControls; the two lists of controls must stay matched.
    ''' </summary>
    Private Sub EnableControls()
        'Enable necessary controls
        panSort.Enabled = True
        panExt.Enabled = True
        panFilter.Enabled = True
        btnSelectDirectory.Enabled = True
        btnSearch.Enabled = True
    End Sub

    Private Sub DisableControls()
        'Disable necessary controls
        panSort.Enabled = False
        panExt.Enabled = False
        panFilter.Enabled = False
        btnSelectDirectory.Enabled = False
        btnSearch.Enabled = False

    End Sub

    ''' <summary>
    ''' Counts every file in dir and all its subfolders, whatever its type, because SearchThrough
    ''' advances fileNumber for each file it looks at. The two totals must agree for the progress
    ''' bar to end at 100 percent. The result is an Object holding an Integer.
    ''' </summary>
    Private Function GetFileCount(ByVal dir As String)
        Dim tmp As Integer = 0

        ' A folder that can't be read counts as empty; SearchThrough skips it the same way.
        Try
            ' Listing subfolders serves as a probe: an unreadable folder throws here before any
            ' counting starts.
            My.Computer.FileSystem.GetDirectories(dir)
        Catch ex As UnauthorizedAccessException
            GetFileCount = 0
            Exit Function
        End Try

        'Get all Files in current directory
        'Increment file count
        For Each fname As String In My.Computer.FileSystem.GetFiles(dir)
            tmp += 1
        Next

        'Get all Directories in current directory
        'Recursively run this subroutine
        For Each dirname As String In My.Computer.FileSystem.GetDirectories(dir)
            tmp += GetFileCount(dirname)
        Next

        GetFileCount = tmp
    End Function

    ''' <summary>
    ''' Linear scan of the used-index list; each call costs one step per file already placed by the
    ''' sort.
    ''' </summary>
    Private Function BeenUsed(ByVal index As Integer, ByVal usedCol As Collection)
        Dim tmp As Boolean = False

        'Check if there is a match
        For Each itm As Integer In usedCol
            If index = itm Then
                tmp = True
                Exit For
            End If
        Next

        BeenUsed = tmp
    End Function
#End Region

#Region "File Sorting Functions"
    ''' <summary>
    ''' Selection sort by CreationTime. Each While pass walks all files, skips indexes already in
    ''' catchCol, and keeps the oldest (radOldest) or newest file left. The pick goes to sortCol and
    ''' its index to catchCol. A pass that finds no unused file ends the loop, and filesCol is
    ''' refilled from sortCol. With n files there are n + 1 passes, each calling BeenUsed per file,
    ''' so time grows with the cube of n.
    ''' </summary>
    Private Sub SortByDate(ByRef filesCol As Collection)

        Dim earliest As FileInfo = Nothing
        Dim complete As Boolean = False
        Dim icnt As Integer = 0
        Dim eindex As Integer = 0
        Dim flg As Boolean = False
        Dim catchCol As New Collection          'Checks if index has been added before
        Dim sortCol As New Collection           'Sorted collection of index values

        'Loop until all files are sorted
        While (complete = False)

            ' icnt is fi's position in filesCol. It must rise for every file, used or not, so
            ' positions line up with the indexes stored in catchCol.
            For Each fi As FileInfo In filesCol

                'Compare DateTime values
                If flg = True Then
                    ' The first unused file of a pass seeds earliest. Later files replace it only
                    ' on a strict difference, so equal times keep their earlier position. Oldest
                    ' first with times 3, 1, 2: pass one picks index 1, pass two index 2, pass
                    ' three index 0.
                    If (BeenUsed(icnt, catchCol) = False) Then
                        'Older
                        If radOldest.Checked = True Then
                            If earliest.CreationTime > fi.CreationTime Then
                                earliest = fi
                                eindex = icnt
                            End If
                            'Newer
                        Else
                            If earliest.CreationTime < fi.CreationTime Then
                                earliest = fi
                                eindex = icnt
                            End If
                        End If
                    End If
                Else
                    If (BeenUsed(icnt, catchCol) = False) Then
                        earliest = fi
                        eindex = icnt
                        flg = True
                    End If
                End If
                icnt += 1

            Next
            'Sort Finished, end while loop
            If flg = False Then
                ' No unused file was seen in this pass, so every index is already in catchCol.
                complete = True
            Else
                'Update Sorted Files
                catchCol.Add(eindex)
                sortCol.Add(earliest)
            End If


            ' Reset the position and the seed flag before the next pass.
            icnt = 0
            flg = False
        End While
        'Update Collection via sortCol
        CopyColToCol(sortCol, filesCol)
    End Sub

    ''' <summary>
    ''' The same selection sort as SortByDate, ordered by String.Compare of Name. The comparison is
    ''' culture-aware under en-US, so letters are compared before case and "apple" comes before
    ''' "Banana". Ties keep their earlier position.
    ''' </summary>
    Private Sub SortByName(ByRef filesCol As Collection)

        Dim earliest As FileInfo = Nothing
        Dim complete As Boolean = False
        Dim icnt As Integer = 0
        Dim eindex As Integer = 0
        Dim flg As Boolean = False
        Dim catchCol As New Collection
        Dim sortCol As New Collection

        'Loop until all files are sorted
        While (complete = False)

            For Each fi As FileInfo In filesCol

                'Compare names of File
                If flg = True Then
                    If BeenUsed(icnt, catchCol) = False Then
                        ' A result greater than zero means earliest sorts after fi, so fi becomes
                        ' the new pick.
                        If String.Compare(earliest.Name, fi.Name) > 0 Then
                            earliest = fi
                            eindex = icnt
                        End If
                    End If
                Else
                    If BeenUsed(icnt, catchCol) = False Then
                        earliest = fi
                        eindex = icnt
                        flg = True
                    End If
                End If
                icnt += 1
            Next
            'Sort Finished, end while loop
            If flg = False Then
                complete = True
            Else
                'Update Sorted Files
                catchCol.Add(eindex)
                sortCol.Add(earliest)
            End If

            icnt = 0
            flg = False
        End While
        'Update Collection via sortCol
        CopyColToCol(sortCol, filesCol)
    End Sub
#End Region

#Region "Search Functions"
    ''' <summary>
    ''' Validates the inputs, copies the filter options into the form fields, then searches, sorts
    ''' and makes thumbnails. Its early exits all come before DisableControls, so they never leave
    ''' the controls disabled. The page itself is written later by View_Search_Results.
    ''' </summary>
    Private Sub Search()
        Dim trgt As String

        'Make sure filename is set
        If chosenSaveFile = String.Empty Then
            Error_NoSaveFile()
            Exit Sub
        End If

        'Make sure directory is chosen
        trgt = txtStartDirectory.Text

        'Set filter parameter options
        If (trgt = "" Or trgt = String.Empty) Then
            Error_NoDirectory()
            Exit Sub
        End If
        ' A disabled filter and an empty key both leave parameter empty, which FileParameterMatch
        ' treats as no name filter.
        If (txtKey.Text = "" Or radFilterDisable.Checked = True) Then
            parameter = String.Empty
        Else
            parameter = txtKey.Text
        End If
        If chk_ExcDupFnm.Checked = True Then
            noDupes = True
        Else
            noDupes = False
        End If
        If chk_ThumbsAutoCreate.Checked = True Then
            autoThumb = True
        Else
            autoThumb = False
        End If

        'Check if search directory exists
        fileNumber = 0
        ' Counters and results are reset before the folder is checked, so a search of a missing
        ' folder leaves gFileCol empty.
        foundFiles = 0
        gFileCol.Clear()
        If CheckForValidDirectory(trgt) = True Then
            ' Counts all files first, so SearchThrough can show progress as a fraction of the
            ' whole tree.
            totalFiles = GetFileCount(trgt)
            ' The panels and Create Catalog stay disabled while SearchThrough pumps messages and the
            ' sort runs, so filter, type and sort settings can't change and no second search starts.
            DisableControls()
            SearchThrough(trgt)

            'Sort the found files
            If radName.Checked = True Then
                ' With neither name nor date chosen, gFileCol keeps traversal order: each folder's
                ' files, then its subfolders depth-first.
                SortByName(gFileCol)
            ElseIf radDate.Checked = True Then
                SortByDate(gFileCol)
            End If

            'Create Thumbnails, Create HTML Doc
        Else
            Error_DirectoryNotExist()
            Exit Sub
        End If
        ' DoEvents lets the label change paint before the thumbnail work, which runs on this same
        ' thread.
        Application.DoEvents()
        lblCurrentFile.Text = "Creating HTML Document..."
        Application.DoEvents()

        ' Must follow the sort, since thumbnail numbers follow gFileCol's order.
        CreateThumbnails(gFileCol)

        Application.DoEvents()
        EnableControls()
        ' The count is taken after duplicates were dropped, so it can be lower than the number of
        ' matching files.
        lblCurrentFile.Text = "Done. Found " & gFileCol.Count.ToString() & " entries."
        Application.DoEvents()
    End Sub

    Private Function StringMatch(ByVal str1 As String, ByVal str2 As String)
        If str1 = str2 Then
            StringMatch = True
        Else
            StringMatch = False
        End If
    End Function

    ''' <summary>
    ''' True when no stored result has the same name once extensions are stripped. "cat.jpg" in one
    ''' folder and "cat.png" in another count as duplicates, so only the first one found is kept.
    ''' Each call scans all results so far.
    ''' </summary>
    Private Function NotDuplicate(ByVal fInfo As FileInfo)
        Dim newname As String = fInfo.Name
        Dim savedname As String

        RemoveExt(newname)

        For Each item As FileInfo In gFileCol
            savedname = item.Name
            RemoveExt(savedname)
            If StringMatch(newname, savedname) = True Then
                NotDuplicate = False
                Exit Function
            End If
        Next

        NotDuplicate = True
    End Function

    ''' <summary>
    ''' Recursive walk that adds accepted files to gFileCol: the files of dir first, then each
    ''' subfolder in turn. The progress bar and the running count update for each file, and
    ''' Application.DoEvents keeps the window responsive while the walk runs on the UI thread.
    ''' </summary>
    Private Sub SearchThrough(ByVal dir As String)
        Dim fInfo As FileInfo
        Dim filen As String
        Dim dirn As String

        ' A folder that can't be read is skipped, as GetFileCount skips it.
        Try
            My.Computer.FileSystem.GetDirectories(dir)
        Catch ex As UnauthorizedAccessException
            Exit Sub
        End Try

        'Search for valid files
        For Each filen In My.Computer.FileSystem.GetFiles(dir)
            ' fileNumber counts files looked at, not files accepted, to match GetFileCount's
            ' total.
            UpdateProgressBar(fileNumber / totalFiles)
            Me.Update()
            Application.DoEvents()

            ' With auto thumbnails, an earlier run's thumbnails beside the catalog are not content:
            ' CreateThumbnails deletes or rewrites them before it reads its sources.
            If FileParameterMatch(GetFilename(filen)) = True And Not (autoThumb And isThumb(GetFilename(filen)) And _
                String.Compare(Path.GetDirectoryName(Path.GetFullPath(filen)), Path.GetDirectoryName(Path.GetFullPath(chosenSaveFile)), True) = 0) Then
                ' Reached only by files that pass the filters and are not old thumbnails in the
                ' catalog's folder. VB's And does not short-circuit, so every part of that test is
                ' evaluated for each file.
                fInfo = My.Computer.FileSystem.GetFileInfo(filen)
                ' With noDupes, traversal order decides which of two same-named files is kept.
                If noDupes = True Then
                    If NotDuplicate(fInfo) = True Then
                        gFileCol.Add(fInfo)
                        foundFiles += 1
                        lblCurrentFile.Text = "Found " & foundFiles.ToString() & " entries."
                    End If
                Else
                    gFileCol.Add(fInfo)
                    foundFiles += 1
                    lblCurrentFile.Text = "Found " & foundFiles.ToString() & " entries."
                End If
            End If
            ' Counted whether or not the file was accepted.
            fileNumber += 1
            Me.Refresh()
        Next

        'Run this subroutine on all subdirectories
        For Each dirn In My.Computer.FileSystem.GetDirectories(dir)
            ' Depth-first: a subfolder's whole subtree is finished before its next sibling starts.
            SearchThrough(dirn)
        Next

    End Sub
#End Region

#Region "HTML Doc Creation Functions"
    ''' <summary>
    ''' Cuts as many leading characters as the key has. The prefix test ignored case, so key "IMG_"
    ''' also strips "img_" from "img_001.jpg", leaving "001.jpg". EditCatalogEntry calls it only in
    ''' prefix mode with a key set.
    ''' </summary>
    Private Sub RemovePrefix(ByRef editedEntry As String)
        Dim len As Integer

        len = parameter.Count

        editedEntry = editedEntry.Substring(len, editedEntry.Count - len)
    End Sub

    ''' <summary>
    ''' Drops everything from the last period on. "photo.v2.jpg" becomes "photo.v2", a name with no
    ''' period stays whole, and ".hidden" becomes an empty string.
    ''' </summary>
    Private Sub RemoveExt(ByRef entry As String)
        Dim stripExt As String = String.Empty
        Dim ln As Integer = entry.Length
        Dim idx As Integer = ln             'Whole name in case of no file extension
        Dim chr As String

        'Find the last period in the name
        For i As Integer = ln - 1 To 0 Step -1
            chr = entry.Substring(i, 1)
            If chr = "." Then
                idx = i
                Exit For
            End If
        Next

        'Update Entry
        stripExt = entry.Substring(0, idx)
        entry = stripExt

    End Sub

    ''' <summary>
    ''' Builds a new string one character at a time, with each underscore replaced by a space:
    ''' "my_cat_pic" becomes "my cat pic".
    ''' </summary>
    Private Sub AddSpaces(ByRef entry As String)
        'Separate entries with underscore into separate words
        Dim ln As Integer = entry.Length
        Dim newStr As String = ""
        Dim curChr As String = ""
        For i As Integer = 0 To ln - 1
            curChr = entry.Substring(i, 1)
            If curChr = "_" Then
                newStr += " "
            Else
                newStr += curChr
            End If
        Next
        entry = newStr
    End Sub

    ''' <summary>
    ''' Builds the caption shown under an image: the key prefix is removed in prefix mode, the
    ''' extension is dropped and underscores become spaces. With key "img_", "img_beach_day.jpg"
    ''' becomes "beach day".
    ''' </summary>
    Private Function EditCatalogEntry(ByVal entry As String)
        Dim editedEntry As String = entry
        If radPrefix.Checked = True And parameter <> String.Empty Then
            RemovePrefix(editedEntry)
        End If
        RemoveExt(editedEntry)
        AddSpaces(editedEntry)
        EditCatalogEntry = editedEntry
    End Function

    ''' <summary>
    ''' Writes the page's style block. The td classes give each cell the share of the fixed
    ''' 950-pixel table that matches imgPerRow, and every cell gets bgColor as its background.
    ''' </summary>
    Private Sub InsertCSS(ByRef writeHtml As StreamWriter)
        writeHtml.WriteLine("<style type=""text/css"">")
        writeHtml.WriteLine("<!--")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("body {")
        writeHtml.WriteLine("padding: 0;")
        writeHtml.WriteLine("margin: 0;")
        writeHtml.WriteLine("}")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("table {")
        writeHtml.WriteLine("width: 950px;")
        writeHtml.WriteLine("border: 1px solid black;")
        writeHtml.WriteLine("padding: 0;")
        writeHtml.WriteLine("margin: 0;")
        writeHtml.WriteLine("table-layout: fixed;")
        writeHtml.WriteLine("}")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("td {")
        writeHtml.WriteLine("background-color: " + ColorTranslator.ToHtml(bgColor) + ";")
        writeHtml.WriteLine("vertical-align: top;")
        writeHtml.WriteLine("}")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("td.three {")
        writeHtml.WriteLine("width: 33%;")
        writeHtml.WriteLine("}")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("td.four {")
        writeHtml.WriteLine("width: 25%;")
        writeHtml.WriteLine("}")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("td.six {")
        writeHtml.WriteLine("width: 16%;")
        writeHtml.WriteLine("}")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("td.nine {")
        writeHtml.WriteLine("width: 11%;")
        writeHtml.WriteLine("}")
        writeHtml.WriteLine("")
        writeHtml.WriteLine("-->")
        writeHtml.WriteLine("</style>")
    End Sub

    ''' <summary>
    ''' Writes the page head, styles, title banner and creation line, then opens the table and its
    ''' first row, which WriteEndingHtml closes.
    ''' </summary>
    Private Sub WriteStartingHtml(ByRef writeHtml As StreamWriter)
        Dim currentDate As System.DateTime = System.DateTime.Now
        Dim title As String = ""

        'Get Catalog Title and remove the extension
        If txtCatalogTitle.Text = "" Or txtCatalogTitle.Text = String.Empty Then
            ' Without a custom title, the catalog's file name is used: "my_photos.html" gives "my
            ' photos".
            title = GetFilename(chosenSaveFile)
            RemoveExt(title)
            AddSpaces(title)
        Else
            title = txtCatalogTitle.Text
        End If

        writeHtml.WriteLine("<HTML>")
        writeHtml.WriteLine("<HEAD>")
        writeHtml.WriteLine("<TITLE>Content-Cataloger PRO by Prinodor</TITLE>")
        InsertCSS(writeHtml)
        writeHtml.WriteLine("</HEAD>")
        writeHtml.WriteLine("<BODY>")
        writeHtml.WriteLine("<CENTER>")
        writeHtml.WriteLine("<FONT SIZE=7>" + title + "</FONT>")
        writeHtml.WriteLine("<BR>")
        ' MonthName uses the thread culture, so the month is spelled in English; the text reads as
        ' day number, month name and year joined by hyphens.
        writeHtml.WriteLine("<FONT SIZE=3>Created on " & currentDate.Day.ToString & "-" _
                            & MonthName(currentDate.Month) & "-" & currentDate.Year.ToString _
                            & " with </FONT>")
        writeHtml.WriteLine("<A HREF='http://www.prinodor.com/software.html'><FONT SIZE=3>Content-Cataloger PRO</FONT></A> available from ")
        writeHtml.WriteLine("<A HREF='http://www.prinodor.com/'><FONT SIZE=3>Prinodor</FONT></A>")
        writeHtml.WriteLine("<BR>")
        writeHtml.WriteLine("<BR>")
        ' The first row opens here; CreateHtmlDoc closes and reopens rows between cells.
        writeHtml.WriteLine("<TABLE>")
        writeHtml.WriteLine("<TR>")
    End Sub

    ''' <summary>
    ''' Closes the last row opened by WriteStartingHtml or WriteAndEndTR, then the table and the
    ''' page.
    ''' </summary>
    Private Sub WriteEndingHtml(ByRef writeHtml As StreamWriter)
        writeHtml.WriteLine("</TR>")
        writeHtml.WriteLine("</TABLE>")
        writeHtml.WriteLine("<BR>")
        writeHtml.WriteLine("<BR>")
        writeHtml.WriteLine("</CENTER>")
        writeHtml.WriteLine("</BODY>")
        writeHtml.WriteLine("</HTML>")
    End Sub

    ''' <summary>
    ''' Ends the current row and starts the next; the last open row is left for WriteEndingHtml.
    ''' </summary>
    Private Sub WriteAndEndTR(ByRef writeHtml As StreamWriter)
        writeHtml.WriteLine("</TR>")
        writeHtml.WriteLine("<TR>")
    End Sub

    ''' <summary>
    ''' Writes one table cell that shows and links to the original file. The cell class follows
    ''' imgPerRow, and any other count uses the four-per-row width. Paths pass through
    ''' WebUtility.HtmlEncode, which also escapes apostrophes, so a folder such as "Year's best"
    ''' can't end the single-quoted attribute.
    ''' </summary>
    Private Sub WriteFileSection(ByVal fInfo As FileInfo, ByVal writeHtml As StreamWriter)
        Dim currEntry As String = EditCatalogEntry(fInfo.Name)
        Dim tmptitle As String

        'Determine Table Width
        If imgPerRow = 3 Then
            writeHtml.WriteLine("<TD CLASS='three'>")
        ElseIf imgPerRow = 4 Then
            writeHtml.WriteLine("<TD CLASS='four'>")
        ElseIf imgPerRow = 6 Then
            writeHtml.WriteLine("<TD CLASS='six'>")
        ElseIf imgPerRow = 9 Then
            writeHtml.WriteLine("<TD CLASS='nine'>")
        Else
            writeHtml.WriteLine("<TD CLASS='four'>")
        End If

        'Add text and image lines
        writeHtml.WriteLine("<CENTER>")                             'FOR A CENTERED TITLE/IMAGE
        ' With View Image on, a text link opens the original and the picture is shown plain; with
        ' it off, the picture itself is the link. Both open in a new window or tab through
        ' TARGET='_blank'.
        If IncludeViewImage = True Then
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<A HREF='file:///" & Net.WebUtility.HtmlEncode(fInfo.FullName) & "' TARGET='_blank'><FONT COLOR='BLACK'><B>View Image</FONT></B></A>")
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<IMG SRC='file:///" & Net.WebUtility.HtmlEncode(fInfo.FullName) & "' WIDTH='" & imageSizes.X.ToString & "' HEIGHT='" & imageSizes.Y.ToString & "'>")
            writeHtml.WriteLine("<BR>")
        Else
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<A HREF='file:///" & Net.WebUtility.HtmlEncode(fInfo.FullName) & "' TARGET='_blank'>")
            writeHtml.WriteLine("<IMG SRC='file:///" & Net.WebUtility.HtmlEncode(fInfo.FullName) & "' WIDTH='" & imageSizes.X.ToString & "' HEIGHT='" & imageSizes.Y.ToString & "'>")
            writeHtml.WriteLine("</A>")
            writeHtml.WriteLine("<BR>")
        End If
        ' Links to the folder holding the file, taken from its DirectoryName.
        If IncludeOpenFolder = True Then
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<A HREF='file:///" & Net.WebUtility.HtmlEncode(fInfo.DirectoryName) & "'><FONT COLOR='BLACK'><B>Open Folder</B></FONT></A>")
            writeHtml.WriteLine("<BR>")
        End If

        ' The caption is HTML-encoded, so characters such as & and < show literally.
        If IncludeFilenames = True Then
            writeHtml.WriteLine("<BR>")
            tmptitle = "<B><FONT SIZE='5'>" & Net.WebUtility.HtmlEncode(currEntry) & "</FONT></B>"
            writeHtml.WriteLine(tmptitle)
            writeHtml.WriteLine("<BR>")
        End If

        writeHtml.WriteLine("</CENTER>")
        writeHtml.WriteLine("<BR>")
        writeHtml.WriteLine("</TD>")
    End Sub

    ''' <summary>
    ''' Same cell layout as WriteFileSection, but the picture shown is the numbered thumbnail in the
    ''' catalog's folder, while the links still point at the original and its folder. numeral must
    ''' be the index CreateThumbnails gave this file.
    ''' </summary>
    Private Sub WriteThumbFileSection(ByVal numeral As Integer, ByVal fInfo As FileInfo, ByVal writeHtml As StreamWriter)
        Dim currEntry As String = EditCatalogEntry(fInfo.Name)
        Dim tmpimage As String
        Dim tmptitle As String
        Dim dir As String = String.Empty
        ' Six-digit padding matches CreateThumbnail, so index 7 refers to "thumb000007.jpg".
        ' GetDirectory returns the folder without a trailing separator, so the image path adds
        ' one.
        Dim fname As String = numeral.ToString().PadLeft(6, "0")

        'Get directory of index.html
        GetDirectory(chosenSaveFile, dir)


        'Determine Table Width
        If imgPerRow = 3 Then
            writeHtml.WriteLine("<TD CLASS='three'>")
        ElseIf imgPerRow = 4 Then
            writeHtml.WriteLine("<TD CLASS='four'>")
        ElseIf imgPerRow = 6 Then
            writeHtml.WriteLine("<TD CLASS='six'>")
        ElseIf imgPerRow = 9 Then
            writeHtml.WriteLine("<TD CLASS='nine'>")
        Else
            writeHtml.WriteLine("<TD CLASS='four'>")
        End If

        'Add text and image lines
        tmpimage = dir & "\" & thumbnailName & fname & ".jpg"
        writeHtml.WriteLine("<CENTER>")                             'FOR A CENTERED TITLE/IMAGE
        If IncludeViewImage = True Then
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<A HREF='file:///" & Net.WebUtility.HtmlEncode(fInfo.FullName) & "' TARGET='_blank'><FONT COLOR='BLACK'><B>View Image</FONT></B></A>")
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<IMG SRC='file:///" & Net.WebUtility.HtmlEncode(tmpimage) & "' WIDTH='" & imageSizes.X.ToString & "' HEIGHT='" & imageSizes.Y.ToString & "'>")
            writeHtml.WriteLine("<BR>")
        Else
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<A HREF='file:///" & Net.WebUtility.HtmlEncode(fInfo.FullName) & "' TARGET='_blank'>")
            writeHtml.WriteLine("<IMG SRC='file:///" & Net.WebUtility.HtmlEncode(tmpimage) & "' WIDTH='" & imageSizes.X.ToString & "' HEIGHT='" & imageSizes.Y.ToString & "'>")
            writeHtml.WriteLine("</A>")
            writeHtml.WriteLine("<BR>")
        End If
        If IncludeOpenFolder = True Then
            writeHtml.WriteLine("<BR>")
            writeHtml.WriteLine("<A HREF='file:///" & Net.WebUtility.HtmlEncode(fInfo.DirectoryName) & "'><FONT COLOR='BLACK'><B>Open Folder</B></FONT></A>")
            writeHtml.WriteLine("<BR>")
        End If

        If IncludeFilenames = True Then
            writeHtml.WriteLine("<BR>")
            tmptitle = "<B><FONT SIZE='5'>" & Net.WebUtility.HtmlEncode(currEntry) & "</FONT></B>"
            writeHtml.WriteLine(tmptitle)
            writeHtml.WriteLine("<BR>")
        End If

        writeHtml.WriteLine("</CENTER>")
        writeHtml.WriteLine("<BR>")
        writeHtml.WriteLine("</TD>")
    End Sub

    ''' <summary>
    ''' Writes the whole catalog page to chosenSaveFile, replacing any existing file, and returns
    ''' that path for OpenHtmlDoc. Cells follow gFileCol's order, with a row break before each cell
    ''' once imgPerRow cells are in the current row. In demo mode, writing stops after
    ''' Demo_File_Amount cells.
    ''' </summary>
    Private Function CreateHtmlDoc(ByRef files As Collection)
        'Creates/Exports an HTML doc from files, returns the saved HTML filename
        Dim pname As String = chosenSaveFile
        ' StreamWriter given only a path writes UTF-8 and creates or overwrites the file.
        Dim writeHtml As StreamWriter = New StreamWriter(pname)
        Dim count As Integer = 0
        Dim totalcount As Integer = 0

        'Init for progress bar
        fileNumber = 0
        ' In demo mode the progress total is the cap rather than the file count.
        If ContentCataloger_Demo = True Then
            totalFiles = Demo_File_Amount
        Else
            totalFiles = files.Count
        End If

        'Write Top Part of HTML File
        WriteStartingHtml(writeHtml)

        'For each file write the table
        For Each filen As FileInfo In files

            'Only necessary if running as Demo.
            If (ContentCataloger_Demo = True) And fileNumber = Demo_File_Amount Then
                ' With four per row the cap is 8, so the loop leaves before a ninth cell and the
                ' page shows two full rows.
                Exit For
            End If

            'For Thumbs and no Thumbs
            If count = imgPerRow Then
                ' The test runs before writing, so a row is closed only when another cell follows;
                ' ten files at four per row give rows of 4, 4 and 2.
                WriteAndEndTR(writeHtml)
                count = 0
            End If

            'Check if thumbnails used
            If autoThumb = True Then
                ' totalcount counts from 0 in the same order CreateThumbnails used, which pairs
                ' each cell with its own thumbnail.
                WriteThumbFileSection(totalcount, filen, writeHtml)
                totalcount += 1
            Else
                WriteFileSection(filen, writeHtml)
            End If
            fileNumber += 1
            count += 1
        Next

        'Write Bottom Part of HTML File
        WriteEndingHtml(writeHtml)
        ' Close flushes the writer; the file on disk is incomplete until this point.
        writeHtml.Close()

        CreateHtmlDoc = pname
    End Function

    ''' <summary>
    ''' Starts a process whose FileName is the catalog page itself rather than a program.
    ''' </summary>
    Private Sub OpenHtmlDoc(ByVal htmlFile As String)
        Dim myProcess As New Diagnostics.Process
        Dim myProcessStartInfo As New Diagnostics.ProcessStartInfo()
        myProcessStartInfo.FileName = htmlFile
        myProcess.StartInfo = myProcessStartInfo
        myProcess.Start()
    End Sub
#End Region


    '================================================================

#Region "Event Handling Code"
    ''' <summary>
    ''' Search and the page step run back to back. View_Search_Results checks the save path again,
    ''' since Search can return early without one.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Search()
        ' A search stopped for a missing folder has no new results to write.
        If CheckForValidDirectory(txtStartDirectory.Text) = True Then
            View_Search_Results()
        End If
    End Sub

    ''' <summary>
    ''' The page is written only when the user answers Yes, so a search can finish without updating
    ''' the catalog file; any thumbnails were already made by then.
    ''' </summary>
    Private Sub View_Search_Results()
        If chosenSaveFile <> String.Empty Then
            Dim message As String = "Would you like to view New Catalog?"
            Dim ask As MsgBoxResult = MsgBox(message, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "VIEW CATALOG HTML:")
            If ask = MsgBoxResult.Yes Then
                ' CreateHtmlDoc returns the path it wrote, which is passed straight to
                ' OpenHtmlDoc.
                OpenHtmlDoc(CreateHtmlDoc(gFileCol))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts in defaultFilepath, the last catalog folder chosen; cancelling leaves the text box
    ''' unchanged.
    ''' </summary>
    Private Sub btnSelectDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDirectory.Click
        Dim fDialog As New FolderBrowserDialog
        fDialog.SelectedPath = defaultFilepath
        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtStartDirectory.Text = fDialog.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The mode changes only when a button becomes checked, not when it loses its check.
    ''' </summary>
    Private Sub radPrefix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPrefix.CheckedChanged
        If radPrefix.Checked = True Then
            kPos = KEYPOS.PREFIX
        End If
    End Sub
    Private Sub radContains_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radContains.CheckedChanged
        If radContains.Checked = True Then
            kPos = KEYPOS.CONTAINS
        End If
    End Sub

    ''' <summary>
    ''' Oldest and Newest matter only to SortByDate, so they can be used only while date sorting is
    ''' selected.
    ''' </summary>
    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            radOldest.Enabled = True
            radNewest.Enabled = True
        Else
            radOldest.Enabled = False
            radNewest.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Search also ignores the key while this is checked, even if the box still holds text.
    ''' </summary>
    Private Sub radFilterDisable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFilterDisable.CheckedChanged
        If radFilterDisable.Checked = True Then
            txtKey.Enabled = False
        Else
            txtKey.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Collapses five separate ticks into the single All choice.
    ''' </summary>
    Private Sub AreAllExtsChecked()
        'Check if all five extensions are selected
        If cbBmp.Checked = True And cbJpg.Checked = True And cbPng.Checked = True And cbGif.Checked = True And cbTif.Checked = True Then

            ' Each uncheck runs that box's handler; the last one finds nothing checked and checks
            ' cbAll through AreNoExtsChecked, so the line that sets cbAll only confirms it.
            cbBmp.Checked = False
            cbJpg.Checked = False
            cbPng.Checked = False
            cbGif.Checked = False
            cbTif.Checked = False
            cbAll.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' Re-checks cbAll whenever no single type is checked, so the boxes don't stay with nothing
    ''' selected; an attempt to uncheck cbAll on its own is undone the same way.
    ''' </summary>
    Private Sub AreNoExtsChecked()
        'Check if no extensions are selected
        If cbBmp.Checked = False And cbJpg.Checked = False And cbPng.Checked = False And cbGif.Checked = False And cbTif.Checked = False Then

            ' These boxes are already unchecked here, so the assignments raise no events; only
            ' setting cbAll changes anything.
            cbBmp.Checked = False
            cbJpg.Checked = False
            cbPng.Checked = False
            cbGif.Checked = False
            cbTif.Checked = False
            cbAll.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' Clears the single types when All is chosen; each box that changes runs its handler, which
    ''' sees cbAll already checked.
    ''' </summary>
    Private Sub SetAllExtsFalse()
        'Set all extensions to False
        cbBmp.Checked = False
        cbJpg.Checked = False
        cbPng.Checked = False
        cbGif.Checked = False
        cbTif.Checked = False
    End Sub

    ''' <summary>
    ''' All and the single types exclude each other: checking All clears the types, and unchecking
    ''' All is reversed if no type is checked.
    ''' </summary>
    Private Sub cbAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAll.CheckedChanged
        If cbAll.Checked = True Then
            SetAllExtsFalse()
        Else
            AreNoExtsChecked()
        End If
    End Sub

    ''' <summary>
    ''' Checking a type clears All, whose handler then finds this box checked and leaves it alone.
    ''' If all five end up checked, they collapse back into All. Unchecking the last type checks All
    ''' again.
    ''' </summary>
    Private Sub cbBmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBmp.CheckedChanged
        If cbBmp.Checked = True Then
            cbAll.Checked = False
            AreAllExtsChecked()
        Else
            AreNoExtsChecked()
        End If
    End Sub

    Private Sub cbJpg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbJpg.CheckedChanged
        If cbJpg.Checked = True Then
            cbAll.Checked = False
            AreAllExtsChecked()
        Else
            AreNoExtsChecked()
        End If
    End Sub

    Private Sub cbPng_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPng.CheckedChanged
        If cbPng.Checked = True Then
            cbAll.Checked = False
            AreAllExtsChecked()
        Else
            AreNoExtsChecked()
        End If
    End Sub
    Private Sub cbGif_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGif.CheckedChanged
        If cbGif.Checked = True Then
            cbAll.Checked = False
            AreAllExtsChecked()
        Else
            AreNoExtsChecked()
        End If
    End Sub

    Private Sub cbTif_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTif.CheckedChanged
        If cbTif.Checked = True Then
            cbAll.Checked = False
            AreAllExtsChecked()
        Else
            AreNoExtsChecked()
        End If
    End Sub

    Private Sub radName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radName.CheckedChanged

    End Sub

    Private Sub radFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFolder.CheckedChanged
        'DO NOTHING IN LITE VERSION
    End Sub

    ''' <summary>
    ''' Only an OK result changes the catalog path. The chosen folder becomes defaultFilepath, where
    ''' the folder and save dialogs then start.
    ''' </summary>
    Private Sub btnSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFile.Click
        Dim fDialog As New SaveFileDialog
        Dim fInfo As System.IO.FileInfo

        fDialog.InitialDirectory = defaultFilepath
        fDialog.RestoreDirectory = False
        fDialog.Filter = "HTML Files (*.html)|*.html"
        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then     'Only evaluate if clicked OK
            chosenSaveFile = fDialog.FileName                            'File saved to variable = chosenSaveFile
            lblSaveFile.Text = chosenSaveFile
            fInfo = New System.IO.FileInfo(fDialog.FileName)
            defaultFilepath = fInfo.DirectoryName
        End If
    End Sub

    ''' <summary>
    ''' Each size button sets the display size, cells per row and demo cap, and shows a preview
    ''' picture. Unlike Size7, these handlers don't test Checked, so they also run when their button
    ''' loses its check.
    ''' </summary>
    Private Sub rad_Size1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Size1.CheckedChanged
        imageSizes.X = 200
        imageSizes.Y = 200
        imgPerRow = 4
        Demo_File_Amount = 2 * imgPerRow
        pic_ImageSize.Image = My.Resources.CCv3_ImageSize1
    End Sub
    Private Sub rad_Size2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Size2.CheckedChanged
        imageSizes.X = 200
        imageSizes.Y = 300
        imgPerRow = 4
        Demo_File_Amount = 2 * imgPerRow
        pic_ImageSize.Image = My.Resources.CCv3_ImageSize2
    End Sub
    Private Sub rad_Size3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Size3.CheckedChanged
        imageSizes.X = 300
        imageSizes.Y = 200
        imgPerRow = 3
        Demo_File_Amount = 2 * imgPerRow
        pic_ImageSize.Image = My.Resources.CCv3_ImageSize3
    End Sub
    Private Sub rad_Size4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Size4.CheckedChanged
        imageSizes.X = 300
        imageSizes.Y = 300
        imgPerRow = 3
        Demo_File_Amount = 2 * imgPerRow
        pic_ImageSize.Image = My.Resources.CCv3_ImageSize4
    End Sub
    Private Sub rad_Size5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Size5.CheckedChanged
        imageSizes.X = 150
        imageSizes.Y = 200
        imgPerRow = 6
        Demo_File_Amount = 2 * imgPerRow
        pic_ImageSize.Image = My.Resources.CCv3_ImageSize5
    End Sub
    Private Sub rad_Size6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Size6.CheckedChanged
        imageSizes.X = 200
        imageSizes.Y = 150
        imgPerRow = 4
        Demo_File_Amount = 2 * imgPerRow
        pic_ImageSize.Image = My.Resources.CCv3_ImageSize6
    End Sub
    ''' <summary>
    ''' Choosing Size7 turns filenames off and locks their checkbox. Leaving it turns filenames back
    ''' on and unlocks the box, whatever the setting was before.
    ''' </summary>
    Private Sub rad_Size7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Size7.CheckedChanged
        If rad_Size7.Checked = True Then
            imageSizes.X = 100
            imageSizes.Y = 100
            imgPerRow = 9
            Demo_File_Amount = 2 * imgPerRow
            pic_ImageSize.Image = My.Resources.CCv3_ImageSize7
            IncludeFilenames = False
            chk_IncludeFilenames.Checked = False
            chk_IncludeFilenames.Enabled = False
        Else
            IncludeFilenames = True
            chk_IncludeFilenames.Checked = True
            chk_IncludeFilenames.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Saves the settings one per line, in the fixed order ReadConfigFile reads back: folder,
    ''' catalog path, sort (0 name, 1 folder, 2 date), 0 oldest or 1 newest, title, filter (0 off, 1
    ''' prefix, 2 contains) and key. Then six 1/0 flags for All, BMP, JPG, PNG, GIF and TIF, width,
    ''' height, four 1/0 display and thumbnail flags, and the size button 1 to 7. A new setting must
    ''' be added to both methods at the same position.
    ''' </summary>
    Private Sub WriteConfigFile(ByVal filename As String)
        Dim writeConfig As StreamWriter = New StreamWriter(filename)
        writeConfig.WriteLine(txtStartDirectory.Text)
        writeConfig.WriteLine(chosenSaveFile)

        If radName.Checked = True Then
            writeConfig.WriteLine("0")
        ElseIf radFolder.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("2")
        End If

        ' Newest is written whenever Oldest isn't checked, even when sorting by name.
        If radOldest.Checked = True Then
            writeConfig.WriteLine("0")
        Else
            writeConfig.WriteLine("1")
        End If

        writeConfig.WriteLine(txtCatalogTitle.Text)

        If radFilterDisable.Checked = True Then
            writeConfig.WriteLine("0")
        ElseIf radPrefix.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("2")
        End If

        writeConfig.WriteLine(txtKey.Text)

        If cbAll.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If cbBmp.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If cbJpg.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If cbPng.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If cbGif.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If cbTif.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If

        ' Width and height are saved as numbers, but on reading they only choose a size button.
        writeConfig.WriteLine(imageSizes.X.ToString())
        writeConfig.WriteLine(imageSizes.Y.ToString())

        If chk_IncludeFilenames.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If chk_IncludeOpenFolder.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If chk_IncludeViewImage.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        If chk_ThumbsAutoCreate.Checked = True Then
            writeConfig.WriteLine("1")
        Else
            writeConfig.WriteLine("0")
        End If
        ' The size index is read last by ReadConfigFile, so it decides the final size button.
        If rad_Size1.Checked = True Then
            writeConfig.WriteLine("1")
        ElseIf rad_Size2.Checked = True Then
            writeConfig.WriteLine("2")
        ElseIf rad_Size3.Checked = True Then
            writeConfig.WriteLine("3")
        ElseIf rad_Size4.Checked = True Then
            writeConfig.WriteLine("4")
        ElseIf rad_Size5.Checked = True Then
            writeConfig.WriteLine("5")
        ElseIf rad_Size6.Checked = True Then
            writeConfig.WriteLine("6")
        ElseIf rad_Size7.Checked = True Then
            writeConfig.WriteLine("7")
        Else
            writeConfig.WriteLine("1")
        End If

        writeConfig.Close()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub CreateConfigFile()
        'Use FileDialog to Save Config File
        Dim fDialog As New SaveFileDialog
        fDialog.Filter = "Config Files (*.cfg)|*.cfg"
        fDialog.InitialDirectory = configInitDir
        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            WriteConfigFile(fDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the settings in the order WriteConfigFile wrote them. Setting a control raises its
    ''' CheckedChanged handler, so fields such as kPos, imageSizes, imgPerRow and IncludeFilenames
    ''' are updated through those handlers rather than here. A file that ends early makes ReadLine
    ''' return Nothing, which equals no code and so takes each Else branch.
    ''' </summary>
    Private Sub ReadConfigFile(ByVal filename As String)
        Dim readConfig As StreamReader = New StreamReader(filename)
        Dim tmp As String = String.Empty

        'Directory
        txtStartDirectory.Text = readConfig.ReadLine()

        'Catalog File
        chosenSaveFile = readConfig.ReadLine()
        ' The catalog path is taken as read; no dialog confirms it.
        lblSaveFile.Text = chosenSaveFile

        'Folder/Name/Date
        tmp = readConfig.ReadLine()
        If tmp = "0" Then
            radName.Checked = True
            radFolder.Checked = False
            radDate.Checked = False
        ElseIf tmp = "1" Then
            radFolder.Checked = True
            radName.Checked = False
            radDate.Checked = False
        Else
            radDate.Checked = True
            radFolder.Checked = False
            radName.Checked = False
        End If

        'Oldest/Newest
        tmp = readConfig.ReadLine()
        If tmp = "0" Then
            radOldest.Checked = True
            radNewest.Checked = False
        Else
            radNewest.Checked = True
            radOldest.Checked = False
        End If

        'Catalog Title
        txtCatalogTitle.Text = readConfig.ReadLine()

        'Filter Disable/Prefix/Contains
        tmp = readConfig.ReadLine()
        If tmp = "0" Then
            radFilterDisable.Checked = True
            radPrefix.Checked = False
            radContains.Checked = False
        ElseIf tmp = "1" Then
            radPrefix.Checked = True
            radFilterDisable.Checked = False
            radContains.Checked = False
        Else
            radContains.Checked = True
            radFilterDisable.Checked = False
            radPrefix.Checked = False
        End If

        'Filter Search Text
        txtKey.Text = readConfig.ReadLine()

        'File Extensions
        tmp = readConfig.ReadLine()
        ' The extension flags are set in file order, so handlers may briefly check cbAll. For a
        ' file WriteConfigFile produced, each later "1" for a type clears it again, and the boxes
        ' end up as saved.
        If tmp = "1" Then
            cbAll.Checked = True
        Else
            cbAll.Checked = False
        End If
        tmp = readConfig.ReadLine()
        If tmp = "1" Then
            cbBmp.Checked = True
        Else
            cbBmp.Checked = False
        End If
        tmp = readConfig.ReadLine()
        If tmp = "1" Then
            cbJpg.Checked = True
        Else
            cbJpg.Checked = False
        End If
        tmp = readConfig.ReadLine()
        If tmp = "1" Then
            cbPng.Checked = True
        Else
            cbPng.Checked = False
        End If
        tmp = readConfig.ReadLine()
        If tmp = "1" Then
            cbGif.Checked = True
        Else
            cbGif.Checked = False
        End If
        tmp = readConfig.ReadLine()
        If tmp = "1" Then
            cbTif.Checked = True
        Else
            cbTif.Checked = False
        End If

        'Image Size
        imageSizes.X = Convert.ToInt32(readConfig.ReadLine())
        imageSizes.Y = Convert.ToInt32(readConfig.ReadLine())
        ' The values read above are replaced as soon as a size button's handler runs, so they
        ' matter only for choosing the button; a pair not listed falls to Size4.
        If (imageSizes.X = 200 And imageSizes.Y = 200) Then
            rad_Size1.Checked = True
            rad_Size2.Checked = False
            rad_Size3.Checked = False
            rad_Size4.Checked = False
            rad_Size5.Checked = False
            rad_Size6.Checked = False
            rad_Size7.Checked = False
        ElseIf (imageSizes.X = 200 And imageSizes.Y = 300) Then
            rad_Size2.Checked = True
            rad_Size1.Checked = False
            rad_Size3.Checked = False
            rad_Size4.Checked = False
            rad_Size5.Checked = False
            rad_Size6.Checked = False
            rad_Size7.Checked = False
        ElseIf (imageSizes.X = 300 And imageSizes.Y = 200) Then
            rad_Size3.Checked = True
            rad_Size1.Checked = False
            rad_Size2.Checked = False
            rad_Size4.Checked = False
            rad_Size5.Checked = False
            rad_Size6.Checked = False
            rad_Size7.Checked = False
        ElseIf (imageSizes.X = 300 And imageSizes.Y = 300) Then
            rad_Size4.Checked = True
            rad_Size1.Checked = False
            rad_Size2.Checked = False
            rad_Size3.Checked = False
            rad_Size5.Checked = False
            rad_Size6.Checked = False
            rad_Size7.Checked = False
        ElseIf (imageSizes.X = 150 And imageSizes.Y = 200) Then
            rad_Size5.Checked = True
            rad_Size1.Checked = False
            rad_Size2.Checked = False
            rad_Size3.Checked = False
            rad_Size4.Checked = False
            rad_Size6.Checked = False
            rad_Size7.Checked = False
        ElseIf (imageSizes.X = 200 And imageSizes.Y = 150) Then
            rad_Size6.Checked = True
            rad_Size1.Checked = False
            rad_Size2.Checked = False
            rad_Size3.Checked = False
            rad_Size4.Checked = False
            rad_Size5.Checked = False
            rad_Size7.Checked = False
        ElseIf (imageSizes.X = 100 And imageSizes.Y = 100) Then
            rad_Size7.Checked = True
            rad_Size1.Checked = False
            rad_Size2.Checked = False
            rad_Size3.Checked = False
            rad_Size4.Checked = False
            rad_Size5.Checked = False
            rad_Size6.Checked = False
        Else
            rad_Size4.Checked = True
            rad_Size1.Checked = False
            rad_Size2.Checked = False
            rad_Size3.Checked = False
            rad_Size5.Checked = False
            rad_Size6.Checked = False
            rad_Size7.Checked = False
        End If

        'Display (Filenames, OpenFolder, ViewImage)
        tmp = readConfig.ReadLine()
        If tmp = "0" Then
            chk_IncludeFilenames.Checked = False
        Else
            chk_IncludeFilenames.Checked = True
        End If

        tmp = readConfig.ReadLine()
        If tmp = "0" Then
            chk_IncludeOpenFolder.Checked = False
        Else
            chk_IncludeOpenFolder.Checked = True
        End If

        tmp = readConfig.ReadLine()
        If tmp = "0" Then
            chk_IncludeViewImage.Checked = False
        Else
            chk_IncludeViewImage.Checked = True
        End If


        'Auto-Create Thumbnails
        tmp = readConfig.ReadLine()
        If tmp = "0" Then
            chk_ThumbsAutoCreate.Checked = False
        Else
            chk_ThumbsAutoCreate.Checked = True
        End If

        ' Read last, so the button named here replaces the one chosen from width and height; an
        ' unknown value gives Size1.
        tmp = readConfig.ReadLine()
        If tmp = "1" Then
            rad_Size1.Checked = True
        ElseIf tmp = "2" Then
            rad_Size2.Checked = True
        ElseIf tmp = "3" Then
            rad_Size3.Checked = True
        ElseIf tmp = "4" Then
            rad_Size4.Checked = True
        ElseIf tmp = "5" Then
            rad_Size5.Checked = True
        ElseIf tmp = "6" Then
            rad_Size6.Checked = True
        ElseIf tmp = "7" Then
            rad_Size7.Checked = True
        Else
            rad_Size1.Checked = True
        End If

        readConfig.Close()
    End Sub

    ''' <summary>
    ''' If a catalog path is set, its folder becomes configInitDir before the dialog opens, and
    ''' CreateConfigFile starts there afterwards too.
    ''' </summary>
    Private Sub OpenConfigFile()
        Dim fDialog As New OpenFileDialog

        'Set initial directory to Catalog File save directory.
        If chosenSaveFile <> String.Empty And chosenSaveFile <> "" Then
            ' GetDirectory writes straight into configInitDir through its ByRef parameter.
            GetDirectory(chosenSaveFile, configInitDir)     'Update with most probable config path
        End If
        fDialog.InitialDirectory = configInitDir
        fDialog.Filter = "Config Files (*.cfg)|*.cfg"
        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ReadConfigFile(fDialog.FileName)
        End If
    End Sub

    Private Sub btn_SaveConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveConfig.Click
        CreateConfigFile()
    End Sub

    Private Sub btn_LoadConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadConfig.Click
        OpenConfigFile()
    End Sub

    'Gets parent directory, based on a path string
    Private Sub GetDirectory(ByVal path As String, ByRef dir As String)
        ' Walks back from the end until it has read a slash or backslash, then keeps everything
        ' before it. For "C:\a\b.html" the loop reads the backslash at index 4, ends with idx at
        ' 3, and the increment gives "C:\a". A path with no separator gives an empty string.
        Dim chr As String = String.Empty
        Dim idx As Integer = 0
        idx = path.Length - 1
        While idx >= 0 And chr <> "/" And chr <> "\"
            chr = path.Substring(idx, 1)
            idx -= 1
        End While
        idx += 1
        dir = path.Substring(0, idx)
    End Sub

    ''' <summary>
    ''' Keeps IncludeFilenames in step with the box; ReadConfigFile reaches the field through this
    ''' handler.
    ''' </summary>
    Private Sub chk_IncludeFilenames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IncludeFilenames.CheckedChanged
        If chk_IncludeFilenames.Checked = True Then
            IncludeFilenames = True
        Else
            IncludeFilenames = False
        End If
    End Sub
    Private Sub chk_IncludeOpenFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IncludeOpenFolder.CheckedChanged
        If chk_IncludeOpenFolder.Checked = True Then
            IncludeOpenFolder = True
        Else
            IncludeOpenFolder = False
        End If
    End Sub
    Private Sub chk_IncludeViewImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IncludeViewImage.CheckedChanged
        If chk_IncludeViewImage.Checked = True Then
            IncludeViewImage = True
        Else
            IncludeViewImage = False
        End If
    End Sub

    Private Sub btn_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'DO NOTHING IN LITE VERSION
    End Sub

    Private Sub btn_Activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'DO NOTHING IN LITE VERSION
    End Sub

    Private Sub pic_PrinodorHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_PrinodorHome.Click
        Process.Start("http://www.prinodor.com")
    End Sub

    Private Sub btn_Purchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Purchase.Click
        Process.Start("http://www.prinodor.com/products.html")
    End Sub

    ''' <summary>
    ''' The new colour takes effect the next time a page is written; Cancel keeps the old one.
    ''' </summary>
    Private Sub btn_BackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BackColor.Click
        Dim cDialog As New ColorDialog
        If cDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            bgColor = cDialog.Color
        End If
    End Sub

    Private Sub chk_ThumbsOverwrite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ThumbsOverwrite.CheckedChanged

    End Sub

    Private Sub chk_ThumbsAutoCreate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ThumbsAutoCreate.CheckedChanged

    End Sub

    ''' <summary>
    ''' Each help button shows one fixed, OK-only message box; vbCr breaks the text into lines.
    ''' </summary>
    Private Sub btn_Help1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help1.Click
        MsgBox("Use this field to find the folder/directory which is storing " & vbCr _
               & "the content that you want to create your new catalog from.", _
               MsgBoxStyle.OkOnly, "WHERE TO SEARCH")
    End Sub

    Private Sub btn_Help2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help2.Click
        MsgBox("Use the Choose Save File button to find the folder/directory " & vbCr _
               & "where you wish to create your new catalog in HTML format " & vbCr _
               & "and any thumbnails that may be required (if applicable).", _
               MsgBoxStyle.OkOnly, "WHAT TO SAVE")
    End Sub

    Private Sub btn_Help3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help3.Click
        MsgBox("Use this field to create your own custom title text " & vbCr _
               & "to be included at the top of your new HTML catalog.", _
               MsgBoxStyle.OkOnly, "CUSTOMIZED TITLE")
    End Sub

    Private Sub btn_Help4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help4.Click
        MsgBox("Use these options to configure the sort order by which discovered " & vbCr _
               & "content matches will be arranged and what additional information " & vbCr _
               & "to include for this content in your new HTML catalog.", _
               MsgBoxStyle.OkOnly, "SORT and INFO")
    End Sub

    Private Sub btn_Help5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help5.Click
        MsgBox("Use these options to include all matching content, or just those with " & vbCr _
               & "a custom prefix or containing specified text in filename for matches.", _
               MsgBoxStyle.OkOnly, "CUSTOM FILENAMES")
    End Sub

    Private Sub btn_Help6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help6.Click
        MsgBox("Choose which graphic image filetypes to include in searches " & vbCr _
               & "to customize matches to specific formats in your new catalog.", _
               MsgBoxStyle.OkOnly, "GRAPHIC FILETYPES")
    End Sub

    Private Sub btn_Help7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help7.Click
        MsgBox("For very large content collections, most browsers will fail to display your " & vbCr _
               & "new catalog correctly if system resources are limited.  Use Auto-Create to " & vbCr _
               & "create separate thumbnail images in your new HTML catalog for matches.", _
               MsgBoxStyle.OkOnly, "THUMBNAILS")
    End Sub

    Private Sub btn_Help8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help8.Click
        MsgBox("Choose from a variety of image sizes for matches included in your " & vbCr _
               & "new HTML catalog ranging from compact with more items per line to " & vbCr _
               & "larger sizes for better visibility and easier recognition.", _
               MsgBoxStyle.OkOnly, "PAGE LAYOUT")
    End Sub
End Class
