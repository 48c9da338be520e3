''' <summary>
''' Checks the global lookup tables and word lists: the key, anchor, colour, folder and input-type
''' tables, the help-word arrays with their categories, and the lists filled by SetReadOnlys. It
''' also covers the function, operator and symbol arrays from CreateArrays, the argument prompts
''' given by GetArguments, and how SrazuPerevoditHW renders a folder name. The last three tests call
''' their builders directly without starting the guide.
''' </summary>
Public Class TablesTests
    <Fact>
    Public Sub ValueTablesAndHintsHoldTheirNames()
        Guide.Begin()
        Assert.Equal(Keys.Enter, Keyz("Enter"))
        Assert.True(Anchors.ContainsKey("Top"))
        Assert.True(Colors.ContainsKey("Red"))
        Assert.True(Papks.ContainsKey("desktop"))
        Assert.Equal({"Digits", "Number", "Text"}, InputTypes.Keys.Cast(Of String))
        ' These seven tables are expected to start empty.
        Assert.Equal(0, DeskStyle.Count + Filters.Count + BdTypes.Count + ClientServStates.Count + ClientServerTypes.Count + ContentTypes.Count + HttpMethods.Count)

        ' AllHW has as many entries as all HWCategrs2 groups together, and AllHWUp holds the same
        ' words upper-cased at the same indexes.
        Assert.Equal(HWCategrs2.Sum(Function(k) k.Length), AllHW.Length)
        For i As Integer = 0 To AllHW.Length - 1
            Assert.Equal(UCase(AllHW(i)), AllHWUp(i))
        Next
        Assert.Contains("Panel1", CType(HWCategrsSort("Фиксированная панель"), String()))
        Assert.Contains("Fixed3D", CType(HWCategrsSort("Стиль рамки"), String()))
    End Sub

    <Fact>
    Public Sub SetReadOnlysFillsItsLists()
        SetReadOnlys()
        Assert.Contains("#GET FILE NAME", ReadOnlyProps)
        Assert.Contains(UCase("Строка"), MayChangeProps)
        Assert.Contains(UCase("Тип файла"), ArgTypes)
        Assert.All(SobytsNotReadOnly, Sub(imya) Assert.StartsWith(MyZnak, imya))
        Assert.Contains(UCase("Выделенный RTF"), NoSaveProps)
    End Sub

    <Fact>
    Public Sub CreateArraysBuildsFunctionsOperatorsAndSymbols()
        CreateArrays()
        ' DopFunsSimple has one entry fewer than DopFuns, and allSimb is uslovs followed by
        ' othersSimb.
        Assert.Equal(DopFuns.Length - 1, DopFunsSimple.Length)
        Assert.Equal(UCase("Случайное число"), DopFunsSimple.Last())
        Assert.Equal({"&", "+", "-", "*", "/", "\", "%", "^"}, opers)
        Assert.Equal("=", uslovs(0))
        Assert.Equal({"And", "Or"}, uslovs.Skip(uslovs.Length - 2))
        Assert.Equal(uslovs.Concat(othersSimb), allSimb)
        Assert.StartsWith("[^\.\=\<=>", noSimb)
        Assert.EndsWith("\[\]\""]", noSimb)
        Assert.Equal(DopFunsSimple, AllFuncs)
    End Sub

    <Fact>
    Public Sub GetArgumentsGivesTheCommandsPrompts()
        Assert.Equal({"Путь к файлу", "Кодировка текста", "неважно"}, GetArguments(MyZnak & "Open file", Nothing))
        Assert.Null(GetArguments("nothing like it", Nothing))
        ' Добавить строку has no prompts without a table. With one, it gives one prompt per
        ' column, built from the header text and the column index.
        Assert.Null(GetArguments("Добавить строку", Nothing))
        Dim tablica As New Table(True, False)
        tablica.obj.Columns.Add("a", "Name")
        tablica.obj.Columns.Add("b", "Age")
        Assert.Equal({"Содержимое для столбца ""Name"" (0)", "Содержимое для столбца ""Age"" (1)"}, GetArguments("Добавить строку", {tablica}))
    End Sub

    <Fact>
    Public Sub SrazuPerevoditHWQuotesFolders()
        CreateTables()
        ' isCompilBest switches the output. When off, the folder path itself is returned in
        ' quotes. When on, an expression that looks the folder up in Papks at run time is
        ' returned. An unknown folder gives Nothing.
        isCompilBest = False
        Assert.Equal("""" & Papks("desktop") & """", SrazuPerevoditHW("Desktop"))
        isCompilBest = True
        Assert.Equal("Papks(LCase(""Desktop""))", SrazuPerevoditHW("Desktop"))
        isCompilBest = False
        Assert.Null(SrazuPerevoditHW("nowhere"))
    End Sub
End Class
