<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the guide as Sub Main does, in a fresh folder that holds the shipped grey colours.
''' </summary>
Public Module Guide
    ''' <summary>
    ''' Makes a uniquely named folder under the temp path and copies the Grayscale colour files from
    ''' the test output into it. It then makes that folder the current directory and starts
    ''' Program.txt through Start.Zapusk, returning the main form. Each call therefore begins in a
    ''' folder that holds only those colours, which the file-based tests rely on.
    ''' </summary>
    Public Function Begin() As Forms
        Dim papka As String = Path.Combine(Path.GetTempPath(), "guide" & Guid.NewGuid().ToString("N"))
        Dim grey As String = Path.Combine("Explorerpedia", "Colors", "Grayscale")
        Directory.CreateDirectory(Path.Combine(papka, grey))
        For Each fil As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, grey))
            File.Copy(fil, Path.Combine(papka, grey, Path.GetFileName(fil)))
        Next
        Environment.CurrentDirectory = papka
        Return Start.Zapusk(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Program.txt"))
    End Function

    ''' <summary>
    ''' Finds a running object by its unique name, written as window, dot, object.
    ''' </summary>
    Public Function Ob(ByVal uniqName As String) As Object
        Return RunProj.GetObjFromUniqName(uniqName)
    End Function

    ''' <summary>
    ''' Simulates a key by calling the KeyDown handler for Window1.Text1 directly, with no real
    ''' keyboard event.
    ''' </summary>
    Public Sub Key(ByVal klavisha As Keys)
        CodeAlg.Window10Text10_Keydown(Ob("Window1.Text1"), New KeyEventArgs(klavisha))
    End Sub
End Module

Public Class StartTests
    <Fact>
    Public Sub GuideOpensWindow1WithItsIconOnlyWhenTheIconFileExists()
        Dim main As Forms = Guide.Begin()
        Assert.Equal("Window1", main.obj.Name)
        Assert.Same(main.obj, CodeAlg.Window10Window10)
        Assert.Equal("Nothing", GetProperty(main, "Icon").str)

        Dim ikonka As String = "Explorerpedia\Societies\EXPLORER.png+\Products\EXPLORER.png+\Icons\guide.ico"
        Directory.CreateDirectory(Path.GetDirectoryName(MyPath(ikonka)))
        Using fil As FileStream = File.Create(MyPath(ikonka))
            SystemIcons.Application.Save(fil)
        End Using
        main.obj.RaiseCreate()
        Assert.Equal(ikonka, GetProperty(main, "Icon").str)
    End Sub
End Class
