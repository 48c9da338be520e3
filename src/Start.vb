Module Start
    ''' <summary>
    ''' Loads the program beside the exe and runs its main window.
    ''' </summary>
    Sub Main()
        Application.Run(Zapusk(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Program.txt")).obj)
    End Sub

    ''' <summary>
    ''' Everything before the main window runs: the name and value tables, then the project, loaded
    ''' in run mode. Gives the main window's descriptor.
    ''' </summary>
    Public Function Zapusk(ByVal fil As String) As Forms
        CreateArrays()
        CreateTables()
        CreateHelpWords()
        RunProj = New Project
        proj = RunProj
        RunProj.Load(fil, True)
        Return RunProj.Objects.First(Function(o) TypeOf o Is Forms AndAlso daornet(GetProperty(o, trans("Главная форма")).str))
    End Function
End Module
