''' <summary>
''' The program's shared variables: the running project, the language, the name tables of the
''' Props files and the value tables behind the hints.
''' </summary>
Public Module peremens
    ''' <summary>
    ''' Prefix of function and event-parameter names.
    ''' </summary>
    Public MyZnak As String = "#"
    ''' <summary>
    ''' The project being worked on. Zapusk points it at RunProj, and the designer tests give it a
    ''' fresh Project while RunProj stays Nothing.
    ''' </summary>
    Public proj As Project
    ''' <summary>
    ''' Set only in run mode. isRUN tests nothing but whether this is non-Nothing.
    ''' </summary>
    Public RunProj As Project

    Public isDevelop, isHelp, isCompilBest, IsHttpCompil, fromIzmenenieBylo As Boolean

    Public ReadOnlyProps(), MayChangeProps(), ArgTypes(), SobytsNotReadOnly(), NoSaveProps() As String
    Public DopFuns(), DopFunsSimple(), Operations(), opers(), Usloviya(), uslovs(), othersSimb(), allSimb(), VBKeyWords(), AllFuncs() As String
    Public Prioritets()() As String
    Public noSimb As String

    Public HWAnchors(), HWbkImStyles(), HWCursori(), HWDocks(), HWFlatStyles(), HWKeys(), HWFonts(), HWAligns(), HWTextImages(), _
        HWBorderStyles(), HWFixedPanels(), HWOrientations(), HWPapki(), HWDeskStyle(), HWScrollBarz(), HWCols(), HWTypeRegistry(), _
        HWTextPositions(), HWDisplayStyles(), HWTextDirections(), HWReadyStates(), HWDocumentEncodings(), HWRefreshs(), _
        HWFormBorderStyles(), HWStartPositions(), HWWindowStates(), HWAlignments(), HWCellBorderStyles(), HWSelectionModes(), _
        HWEditModes(), HWFilters(), HWLinkBehaviors(), HWMsgStyleButtons(), HWMsgStyleTypes(), HWBdTypes(), HWDateFormats(), _
        HWTickStyles(), HWFileEncodings(), HWSizeModes(), HWInputTypes(), HWClientServStates(), HWClientServerTypes(), _
        HWContentTypes(), HWHttpMethods(), HWStylesProgress(), HWDaNet(), HWKnopkiMishi(), HWDeskResolution(), HWOthers() As String
    Public AllHW(), AllHWUp(), HWCategrs() As String
    Public HWCategrs2()() As String
    ''' <summary>
    ''' The designer's hint menu gets one top item per entry here. The first entry's string array
    ''' length equals the first item's sub-item count, as the tests check.
    ''' </summary>
    Public HWCategrsSort As New SortedList

    ''' <summary>
    ''' Value tables, name -> value. Those with no .NET counterpart stay empty.
    ''' </summary>
    Public Anchors, bkImStyles, Cursori, Docks, FlatStyles, Keyz, Fonts, Aligns, TextImages, BorderStyles, FixedPanels, _
        Orientations, Papks, ScrollBarz, Colors, TypeRegistry, TextPositions, DisplayStyles, TextDirections, ReadyStates, _
        DocumentEncodings, FileEncodings, Refreshs, FormBorderStyles, StartPositions, WindowStates, Alignments, CellBorderStyles, _
        SelectionModes, EditModes, LinkBehaviors, MsgStyleButtons, MsgStyleTypes, DateFormats, TickStyles, SizeModes, _
        StylesProgress, InputTypes As New SortedList
    ''' <summary>
    ''' As New on several variables in one declaration makes a separate SortedList for each.
    ''' CreateTables reassigns none of these seven.
    ''' </summary>
    Public DeskStyle, Filters, BdTypes, ClientServStates, ClientServerTypes, ContentTypes, HttpMethods As New SortedList

    ''' <summary>
    ''' Stays Nothing until the first trans call. It is then built once and kept for the run, so
    ''' later edits to English.txt are not seen.
    ''' </summary>
    Dim Slovar As Dictionary(Of String, String)

    Public Structure ErrString
        Public str As String
        ''' <summary>
        ''' The error text; "" when fine.
        ''' </summary>
        Public err As String
        Sub New(ByVal str As String, Optional ByVal err As String = "")
            Me.str = str
            Me.err = err
        End Sub
    End Structure

    ''' <summary>
    ''' The word's translation from English.txt beside the exe (lines Русское=English), or the word
    ''' itself. The flags change nothing.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function trans(ByVal word As String, Optional ByVal f1 As Boolean = False, Optional ByVal f2 As Boolean = False, _
                          Optional ByVal f3 As Boolean = False, Optional ByVal f4 As Boolean = False) As String
        ' When English.txt is missing, Slovar stays an empty dictionary and the file is not tried
        ' again, so every word comes back unchanged.
        If Slovar Is Nothing Then
            Slovar = New Dictionary(Of String, String)
            Dim fil As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "English.txt")
            If File.Exists(fil) Then
                For Each line As String In File.ReadAllLines(fil, System.Text.Encoding.UTF8)
                    ' Splits at the first "=", so "a=b=c" gives key "a" and value "b=c". Lines
                    ' with no "=" or starting with "=" are skipped, and a repeated key keeps its
                    ' last value.
                    If line.IndexOf("=") > 0 Then Slovar(line.Substring(0, line.IndexOf("="))) = line.Substring(line.IndexOf("=") + 1)
                Next
            End If
        End If
        ' A Nothing word skips the lookup, because ContainsKey would throw on a Nothing key, and
        ' Nothing is returned. Lookup is case-sensitive.
        If word IsNot Nothing AndAlso Slovar.ContainsKey(word) Then Return Slovar(word)
        Return word
    End Function

    Public Function transInfc(ByVal word As String) As String
        Return trans(word)
    End Function

    ''' <summary>
    ''' A Boolean passes straight through. Anything else is true only if, upper-cased, it equals
    ''' "TRUE" or the translated yes. For example, "true" gives True, and "Yes" does so only when
    ''' English.txt maps Да to Yes.
    ''' </summary>
    Public Function returnBoolean(ByVal x As Object) As Boolean
        If TypeOf x Is Boolean Then Return x
        Return UCase(x) = "TRUE" Or UCase(x) = UCase(trans("Да"))
    End Function

    ''' <summary>
    ''' Unlike returnBoolean, "TRUE" does not count here; only the translated yes does. Zapusk uses
    ''' this to find the main form.
    ''' </summary>
    Public Function daornet(ByVal x As Object) As Boolean
        Return UCase(x) = UCase(trans("Да"))
    End Function

    ''' <summary>
    ''' Designer mode is exactly the state where RunProj is Nothing.
    ''' </summary>
    Public Function isRUN() As Boolean
        Return RunProj IsNot Nothing
    End Function

    ''' <summary>
    ''' True drops the key: by the text box's input type, Число takes digits, one leading minus and
    ''' one decimal separator, Цифры digits only; control keys always pass.
    ''' </summary>
    Public Function TextBoxAllow(ByVal sender As Object, ByVal e As KeyPressEventArgs) As Boolean
        ' Control keys such as backspace, and digits, pass before the input type is even read.
        If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then Return False
        Dim typ As String = UCase(GetProperty(sender.MyObj, trans("Тип ввода")).str)
        If typ = UCase(trans("Цифры")) Then Return True
        ' Any type other than the two restricted ones, such as Text, lets every key through.
        If typ <> UCase(trans("Число")) Then Return False
        ' Taken from the current culture, so it is "," under ru-RU and "." under en-US.
        Dim razd As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' A minus is kept only with the caret at position 0 and no minus in the text yet. With
        ' text "12", caret 0 lets it through, and caret 2 drops it.
        If e.KeyChar = "-" Then Return sender.SelectionStart <> 0 Or sender.Text.Contains("-")
        ' A second decimal separator is dropped.
        If e.KeyChar = razd Then Return sender.Text.Contains(razd)
        ' Every other character is dropped for the number type.
        Return True
    End Function

    ''' <summary>
    ''' Grows a String array by one slot at its end.
    ''' </summary>
    Public Sub ReDims(ByRef arr() As String, ByVal a As Integer, ByVal b As Integer)
        ' The new upper bound equals the old length, so a 3-element array becomes 4 elements,
        ' keeping its values, with a Nothing last slot. A Nothing arr throws on Length.
        ReDim Preserve arr(arr.Length)
    End Sub

    ''' <summary>
    ''' Late-bound: obj must have public Propertys, Methods and Sobyts arrays and writable
    ''' PropertysUp, MethodsUp and SobytsUp members, as each descriptor class declares.
    ''' </summary>
    Public Sub CreatePropertySobytsUp(ByVal obj As Object)
        obj.PropertysUp = UpArray(obj.Propertys)
        obj.MethodsUp = UpArray(obj.Methods)
        obj.SobytsUp = UpArray(obj.Sobyts)
    End Sub

    ''' <summary>
    ''' Same length and order as arr, so index i matches in both. An empty arr gives up(-1), an
    ''' empty array, and the loop does not run.
    ''' </summary>
    Private Function UpArray(ByVal arr() As String) As String()
        Dim up(arr.Length - 1) As String
        For i As Integer = 0 To arr.Length - 1
            up(i) = UCase(arr(i))
        Next
        Return up
    End Function

    ''' <summary>
    ''' Paths in the program are written with \; Mono on Linux does not map them.
    ''' </summary>
    Public Function MyPath(ByVal put As String) As String
        ' Replaces every backslash: "img\a.png" becomes "img/a.png" on Linux and stays as it is on
        ' Windows.
        Return put.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' Fills the value tables once at start.
    ''' </summary>
    Public Sub CreateTables()
        ' Each call builds fresh SortedLists and replaces the old ones, so running it again
        ' rebuilds every table.
        Anchors = Tablica(GetType(AnchorStyles))
        bkImStyles = Tablica(GetType(ImageLayout))
        ' Name of each static property of Cursors, mapped to its Cursor. GetValue takes Nothing
        ' because the properties are static.
        Cursori = Tablica(GetType(Cursors).GetProperties().Select(Function(p) p.Name), GetType(Cursors).GetProperties().Select(Function(p) p.GetValue(Nothing, Nothing)))
        Docks = Tablica(GetType(DockStyle))
        FlatStyles = Tablica(GetType(FlatStyle))
        Keyz = Tablica(GetType(Keys))
        Fonts = Tablica(FontFamily.Families.Select(Function(f) f.Name), FontFamily.Families)
        Aligns = Tablica(GetType(ContentAlignment))
        TextImages = Tablica(GetType(TextImageRelation))
        BorderStyles = Tablica(GetType(BorderStyle))
        FixedPanels = Tablica(GetType(FixedPanel))
        Orientations = Tablica(GetType(Orientation))
        ' Lower-cased SpecialFolder names, mapped to the folder paths on this machine.
        Papks = Tablica([Enum].GetNames(GetType(Environment.SpecialFolder)).Select(Function(n) LCase(n)), [Enum].GetValues(GetType(Environment.SpecialFolder)).Cast(Of Environment.SpecialFolder).Select(Function(f) Environment.GetFolderPath(f)))
        ScrollBarz = Tablica(GetType(ScrollBars))
        Colors = Tablica([Enum].GetNames(GetType(KnownColor)), [Enum].GetValues(GetType(KnownColor)).Cast(Of KnownColor).Select(Function(c) Color.FromKnownColor(c)))
        TypeRegistry = Tablica(GetType(Microsoft.Win32.RegistryValueKind))
        TextPositions = Tablica(GetType(HorizontalAlignment))
        DisplayStyles = Tablica(GetType(ToolStripItemDisplayStyle))
        TextDirections = Tablica(GetType(ToolStripTextDirection))
        ReadyStates = Tablica(GetType(WebBrowserReadyState))
        ' Both encoding tables come from the same source, and their values are EncodingInfo
        ' entries, not Encoding objects.
        DocumentEncodings = Tablica(System.Text.Encoding.GetEncodings().Select(Function(en) en.Name), System.Text.Encoding.GetEncodings())
        FileEncodings = Tablica(System.Text.Encoding.GetEncodings().Select(Function(en) en.Name), System.Text.Encoding.GetEncodings())
        Refreshs = Tablica(GetType(WebBrowserRefreshOption))
        FormBorderStyles = Tablica(GetType(FormBorderStyle))
        StartPositions = Tablica(GetType(FormStartPosition))
        WindowStates = Tablica(GetType(FormWindowState))
        Alignments = Tablica(GetType(TabAlignment))
        CellBorderStyles = Tablica(GetType(DataGridViewCellBorderStyle))
        SelectionModes = Tablica(GetType(DataGridViewSelectionMode))
        EditModes = Tablica(GetType(DataGridViewEditMode))
        LinkBehaviors = Tablica(GetType(LinkBehavior))
        MsgStyleButtons = Tablica(GetType(MessageBoxButtons))
        MsgStyleTypes = Tablica(GetType(MessageBoxIcon))
        DateFormats = Tablica(GetType(DateTimePickerFormat))
        TickStyles = Tablica(GetType(TickStyle))
        SizeModes = Tablica(GetType(PictureBoxSizeMode))
        StylesProgress = Tablica(GetType(ProgressBarStyle))
        ' Each translated name maps to itself. These are the strings TextBoxAllow compares the
        ' input type against.
        InputTypes = Tablica({trans("Текст"), trans("Число"), trans("Цифры")}, {trans("Текст"), trans("Число"), trans("Цифры")})
    End Sub

    ''' <summary>
    ''' Enum names mapped to their boxed values, such as "Vertical" to Orientation.Vertical.
    ''' GetNames throws for a type that is not an enum.
    ''' </summary>
    Private Function Tablica(ByVal typ As Type) As SortedList
        Return Tablica([Enum].GetNames(typ), [Enum].GetValues(typ))
    End Function

    ''' <summary>
    ''' Pairs names and values by position, so values must line up with names. Extra values are
    ''' ignored. A repeated name overwrites the earlier entry instead of throwing.
    ''' </summary>
    Private Function Tablica(ByVal names As IEnumerable, ByVal values As IEnumerable) As SortedList
        Dim tabl As New SortedList
        Dim znach As IEnumerator = values.GetEnumerator()
        For Each name As String In names
            znach.MoveNext()
            tabl(name) = znach.Current
        Next
        Return tabl
    End Function
End Module
