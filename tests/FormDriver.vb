Imports System.Reflection

' Forms on Mono share one display connection: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as the program joins it: its designer controls, its handlers, and its private
''' fields and methods by reflection where the form has no public door.
''' </summary>
Friend Module FormDriver
    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>A Form1 prepared as its Load prepares it before the licence dialog: Init runs.</summary>
    Function NewForm() As Form1
        Dim f As New Form1()
        Invoke(f, "Init")
        Return f
    End Function

    Function Control(Of T)(f As Form1, name As String) As T
        Return CType(GetType(Form1).GetProperty(name, Members).GetValue(f), T)
    End Function

    Function Check(f As Form1, name As String, Optional value As Boolean = True) As Form1
        Control(Of Object)(f, name).Checked = value
        Return f
    End Function

    Function Field(f As Form1, name As String) As Object
        Return GetType(Form1).GetField(name, Members).GetValue(f)
    End Function

    Sub SetField(f As Form1, name As String, value As Object)
        GetType(Form1).GetField(name, Members).SetValue(f, value)
    End Sub

    Function Invoke(f As Form1, name As String, ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, Members).Invoke(f, args)
    End Function

    Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "cc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Draws a small image under each name (relative to dir); folders are made as needed.</summary>
    Sub Images(dir As String, ParamArray names() As String)
        For Each name As String In names
            Dim file As String = Path.Combine(dir, name)
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            Using bmp As New Bitmap(40, 30)
                bmp.Save(file, Imaging.ImageFormat.Png)
            End Using
        Next
    End Sub

    ''' <summary>Search over dir as Create Catalog runs it; gives the found files' names.</summary>
    Function Search(f As Form1, dir As String, Optional catalog As String = Nothing) As List(Of String)
        Control(Of TextBox)(f, "txtStartDirectory").Text = dir
        SetField(f, "chosenSaveFile", If(catalog, Path.Combine(NewFolder(), "catalog.html")))
        Invoke(f, "Search")
        Dim names As New List(Of String)
        For Each fi As FileInfo In CType(Field(f, "gFileCol"), Collection)
            names.Add(fi.Name)
        Next
        Return names
    End Function

    ''' <summary>Writes the catalog of the last search and gives its HTML.</summary>
    Function CatalogHtml(f As Form1) As String
        Return File.ReadAllText(CStr(Invoke(f, "CreateHtmlDoc", Field(f, "gFileCol"))))
    End Function

    ''' <summary>Runs action while a timer closes each message box it opens; gives how many it closed.</summary>
    Function BoxesClosed(action As Action) As Integer
        Dim closed As Integer = 0
        Using answer As New Timer With {.Interval = 200}
            AddHandler answer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.OfType(Of Form)().Where(Function(o) Not TypeOf o Is Form1).ToList()
                        box.Close()
                        closed += 1
                    Next
                End Sub
            answer.Start()
            action()
        End Using
        Return closed
    End Function

    Function Sorted(names As IEnumerable(Of String)) As String()
        Return names.OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function
End Module
