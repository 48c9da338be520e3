' Builds a set of module-level lookup tables: function names, arithmetic and comparison operators
' with translated labels, grouped operators, separator symbols, a regex character class excluding
' those symbols, and VB keywords. CreateArrays assigns every one of them from scratch. Inside it,
' each derived array (DopFunsSimple, opers, uslovs, allSimb, noSimb, AllFuncs) is computed from
' the display arrays built just before it, so the order of steps matters. CreatePustishki
' separately fills a SortedList with one blank instance per control kind, keyed by a short code.
Imports System.Runtime.InteropServices
Partial Module Props
#Region "Массивы"
    Public Sub CreateArrays()


        '---------------------------------------------------------------------------------------------------
        'Создаем массивы
        Dim i, x, y As Integer
        ' Element 0 is the "none" entry, and the real function names start at index 1. The loop
        ' below relies on that offset.
        DopFuns = { _
                    trans("Нет", False, False, False, False), _
                    trans("Корень", False, False, False, False), _
                    trans("Корень3", False, False, False, False), _
                    trans("Квадрат", False, False, False, False), _
                    trans("Модуль", False, False, False, False), _
                    trans("Синус", False, False, False, False), _
                    trans("Косинус", False, False, False, False), _
                    trans("Тангенс", False, False, False, False), _
                    trans("АркСинус", False, False, False, False), _
                    trans("АркКосинус", False, False, False, False), _
                    trans("АркТангенс", False, False, False, False), _
                    trans("Экспонента", False, False, False, False), _
                    trans("Логарифм", False, False, False, False), _
                    trans("Логарифм10", False, False, False, False), _
                    trans("Округлить", False, False, False, False), _
                    trans("Округлить денежное", False, False, False, False), _
                    trans("Сменить знак (+/-)", False, False, False, False), _
                    trans("Инвертировать (Да/Нет)", False, False, False, False), _
                    trans("Случайное число (от 1 до введенного)", False, False, False, False)}
        ' DopFunsSimple has one slot fewer than DopFuns because it skips the "none" entry, so
        ' DopFunsSimple(i) comes from DopFuns(i + 1).
        ReDim DopFunsSimple(DopFuns.Length - 2)
        For i = 0 To DopFuns.Length - 2
            ' Any hint starting at " (" is cut off and the rest is uppercased, so "Name (hint)"
            ' becomes "NAME". Entries without a hint are only uppercased.
            If DopFuns(i + 1).IndexOf(" (") <> -1 Then
                DopFunsSimple(i) = UCase(DopFuns(i + 1).Substring(0, DopFuns(i + 1).IndexOf(" (")))
            Else
                DopFunsSimple(i) = UCase(DopFuns(i + 1))
            End If
        Next


        ' Each entry pairs an operator symbol with a translated label in parentheses, and the loop
        ' below keeps only the symbol in opers.
        Operations = { _
            "&    (" & transInfc("Склеить строки") & ")", _
            "+    (" & transInfc("Сложить") & ")", _
            "-     (" & transInfc("Вычесть") & ")", _
            "*    (" & transInfc("Умножить") & ")", _
            "/    (" & transInfc("Разделить") & ")", _
            "\    (" & transInfc("Разделить нацело") & ")", _
            "%    (" & transInfc("Остаток деления") & ")", _
            "^    (" & transInfc("Возведение в степень") & ")"}
        ReDim opers(Operations.Length - 1)
        For i = 0 To Operations.Length - 1
            opers(i) = Operations(i)
            ' The symbol is everything before " (", and Trim then removes the padding spaces, so
            ' "-     (label)" gives "-".
            If Operations(i).IndexOf(" (") <> -1 Then
                opers(i) = opers(i).Substring(0, opers(i).IndexOf(" ("))
            End If
            opers(i) = Trim(opers(i))
        Next


        ' Holds the comparisons and the two logical words. The loop below then appends every
        ' arithmetic operation, so Usloviya ends with the Operations entries in their original
        ' order.
        Dim usl() As String = { _
            "=    (" & transInfc("Если равно") & ")", _
            "<=>    (" & transInfc("Равно c учетом регистра") & ")", _
            "<>   (" & transInfc("Если неравно") & ")", _
            ">    (" & transInfc("Если больше") & ")", _
            "<   (" & transInfc("Если меньше") & ")", _
            ">=    (" & transInfc("Больше либо равно") & ")", _
            "<=   (" & transInfc("Меньше либо равно") & ")", _
            trans("_И", False, False, False, False), trans("_ИЛИ", False, False, False, False)}
        x = usl.Length
        For i = 0 To Operations.Length - 1
            ' The array grows by one per operation, and x starts at the original length so each
            ' operation lands after the last condition.
            ReDim Preserve usl(x)
            usl(x) = Operations(i)
            x += 1
        Next
        Usloviya = usl

        ReDim uslovs(Usloviya.Length - 1)

        ' Uses the same symbol extraction as opers. Entries without " (", such as the two logical
        ' words, are only trimmed.
        For i = 0 To Usloviya.Length - 1
            uslovs(i) = Usloviya(i)
            If Usloviya(i).IndexOf(" (") <> -1 Then
                uslovs(i) = uslovs(i).Substring(0, uslovs(i).IndexOf(" ("))
            End If
            uslovs(i) = Trim(uslovs(i))
        Next


        ' After each ReDims call the last index is overwritten, first with "And" and then with
        ' "Or".
        ReDims(uslovs, 0, 0)
        uslovs(uslovs.Length - 1) = "And"
        ReDims(uslovs, 0, 0)
        uslovs(uslovs.Length - 1) = "Or"

        ' Each array is one group of operators, and Prioritets keeps the groups in this order:
        ' concatenation, power, multiplicative, additive, comparisons, logical words. The
        ' comparison group also accepts "=<" and "=>", which uslovs does not contain.
        Dim s3(0), s4(0), s5(3), s6(1), s8(8), s9(1) As String
        s3(0) = "&"
        s4(0) = "^"
        s5(0) = "*" : s5(1) = "/" : s5(2) = "\" : s5(3) = "%"
        s6(0) = "+" : s6(1) = "-"
        s8(0) = "=" : s8(1) = "<=>" : s8(2) = "<" : s8(3) = ">" : s8(4) = "<>" : s8(5) = "<=" : s8(6) = ">=" : s8(7) = "=<" : s8(8) = "=>"
        s9(0) = trans("_И", False, False, False, False) : s9(1) = trans("_ИЛИ", False, False, False, False)
        Prioritets = {s3, s4, s5, s6, s8, s9}
        othersSimb = {",", "(", ")", "[", "]", """"}
        ' The array is declared As Object, so the inner indexing and Length calls are late-bound.
        ' allSimb becomes uslovs followed by othersSimb, grown one element at a time.
        Dim symbArrays() As Object = {uslovs, othersSimb}
        x = 0
        For i = 0 To symbArrays.Length - 1
            For y = 0 To symbArrays(i).Length - 1
                ReDim Preserve allSimb(x)
                allSimb(x) = symbArrays(i)(y)
                x += 1
            Next
        Next
        VBKeyWords = {"and", "or", "not", "nothing", "is", "isnot", "dim", "as", "string", "object", "integer", "char", "new", "public", "private", "class", "module", "array", "function", "event", "handles", "redim", "preserve", "if", "then", "else", "elseif", "end", "for", "to", "next", "step", "while", "do", "loop", "until"}
        ' Builds a negated regex character class from a dot plus every symbol, each prefixed with
        ' a backslash. For a multi-character symbol only the first character gets the backslash,
        ' and every one of its characters joins the excluded set; "(" contributes "\(", for
        ' example.
        noSimb = "[^\."
        For i = 0 To allSimb.Length - 1
            noSimb &= "\" & allSimb(i)
        Next
        noSimb &= "]"

        x = 0
        ' Only DopFunsSimple feeds AllFuncs, so AllFuncs ends up with the same elements in the
        ' same order.
        Dim funcArrays() As Object = {DopFunsSimple}
        For i = 0 To funcArrays.Length - 1
            For y = 0 To funcArrays(i).Length - 1
                ReDim Preserve AllFuncs(x)
                AllFuncs(x) = funcArrays(i)(y)
                x += 1
            Next
        Next
        '---------------------------------------------------------------------------------------------------
    End Sub
#End Region
    ''' <summary>
    ''' The list is cleared first because SortedList.Add throws on a key that is already present, so
    ''' a repeated call would otherwise fail. Each key then maps to a single freshly constructed
    ''' instance, created with True as the first argument and False for the rest.
    ''' </summary>
    Public Sub CreatePustishki(ByRef Pustishki As SortedList)
        Pustishki.Clear()
        Pustishki.Add("F", New Forms(True, False, False, False))
        Pustishki.Add("B", New Button(True, False, False))
        Pustishki.Add("P", New Panel(True, False, False))
        Pustishki.Add("M", New Memory(True, False, False))
        Pustishki.Add("DP", New DPanel(True, False, False))
        Pustishki.Add("TP", New TPage(True, False, False))
        Pustishki.Add("TPs", New TPages(True, False, False))
        Pustishki.Add("MM", New MMenu(True, False, False))
        Pustishki.Add("CM", New CMenu(True, False, False))
        Pustishki.Add("MMs", New MMenus(True, False, False, False))
        Pustishki.Add("Md", New Media(True, False, False))
        Pustishki.Add("A", New Audio(True, False, False))
        Pustishki.Add("T", New TextBoks(True, False, False))
        Pustishki.Add("CB", New CheckBoks(True, False, False))
        Pustishki.Add("RB", New RadioBut(True, False, False))
        Pustishki.Add("TPl", New TPanel(True, False, False))
        Pustishki.Add("W", New WBrowser(True, False, False))
        Pustishki.Add("Tl", New Table(True, False, False))
        Pustishki.Add("C", New ComboBoks(True, False, False))
        Pustishki.Add("L", New ListBoks(True, False, False))
        Pustishki.Add("CL", New CheckedList(True, False, False))
        Pustishki.Add("Lb", New Label(True, False, False))
        Pustishki.Add("LLb", New LinkLabel(True, False, False))
        Pustishki.Add("RT", New RichText(True, False, False))
        Pustishki.Add("CD", New ColorDialog(True, False, False))
        Pustishki.Add("FD", New FontDialog(True, False, False))
        Pustishki.Add("PD", New PathDialog(True, False, False))
        Pustishki.Add("SD", New SaveDialog(True, False, False))
        Pustishki.Add("OD", New OpenDialog(True, False, False))
        Pustishki.Add("PrD", New PrintDialog(True, False, False))
        Pustishki.Add("Tm", New Timer(True, False, False))
        Pustishki.Add("Pb", New PictureBoks(True, False, False))
        Pustishki.Add("Сr", New Calendar(True, False, False))
        Pustishki.Add("Tb", New TrackBar(True, False, False))
        Pustishki.Add("Tr", New Trial(True, False, False))
        Pustishki.Add("CS", New ClientServer(True, False, False))
        Pustishki.Add("I", New Internet(True, False, False))
        Pustishki.Add("PrB", New ProgressBar(True, False, False))
    End Sub
End Module
