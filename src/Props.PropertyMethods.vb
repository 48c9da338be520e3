Partial Module Props

    ''' <summary>
    ''' 1 to n.
    ''' </summary>
    Public Function RandomNumber(ByVal n As Integer) As Integer
        ' Random.Next excludes its upper bound, so adding 1 makes n reachable: for n = 6 the
        ' result is 1 to 6. For n = 0, Next(1, 1) returns 1, and a negative n throws.
        Return rnd.Next(1, n + 1)
    End Function

    ''' <summary>
    ''' An error; while errors are ignored it says that no message box is wanted.
    ''' </summary>
    Private Function Oshibka(ByVal tekst As String) As peremens.ErrString
        ' Ignoriruet is filled by the ignore-errors command in GetPropertyMethod. While it holds
        ' anything, each error built here carries the marker in its first field, and the text
        ' always goes in the second.
        If PropertysSobyt.Ignoriruet IsNot Nothing Then Return New peremens.ErrString("MsgBox ne nado", tekst)
        Return New peremens.ErrString("", tekst)
    End Function

    ''' <summary>
    ''' Reads a property, calls a function or runs a method of MyObj by its upper-cased name.
    ''' </summary>
    Public Function GetPropertyMethod(ByVal MyObj As Object, ByVal prop As String, ByVal word As String, ByVal args() As Object) As peremens.ErrString
        ' o is the wrapped control, and its members are late-bound. A member the control lacks
        ' therefore throws at run time, and the Catch below turns that into an error result.
        Dim o As Object = MyObj.obj
        ' The Case labels are upper-cased translations, so upper-casing here makes names match
        ' regardless of case. SetPropertyMethod also stores Svoistva keys upper-cased, so the
        ' lookup below finds them.
        prop = UCase(prop)
        ' In the designer a property is the value it was given; the control shows its live state.
        If Not isRUN() AndAlso MyObj.Svoistva.ContainsKey(prop) Then Return New peremens.ErrString(MyObj.Svoistva(prop))
        Try
            Select Case prop
                Case UCase(trans("Имя")) : Return New peremens.ErrString(o.Name)
                Case UCase(trans("Текст")) : Return New peremens.ErrString(o.Text)
                Case UCase(trans("X")) : Return New peremens.ErrString(o.Left)
                Case UCase(trans("Y")) : Return New peremens.ErrString(o.Top)
                Case UCase(trans("Ширина")) : Return New peremens.ErrString(o.Width)
                Case UCase(trans("Вышина")) : Return New peremens.ErrString(o.Height)
                Case UCase(trans("Цвет")) : Return New peremens.ErrString(o.BackColor.Name)
                Case UCase(trans("Значение")) : Return New peremens.ErrString(o.Value)
                Case UCase(trans("Расстояние разделителя")) : Return New peremens.ErrString(o.SplitterDistance)
                ' A tab page index and a list's selected index share one branch, because both read
                ' SelectedIndex.
                Case UCase(trans("Позиция выделенной закладки")), UCase(trans("Номер выделенной записи"))
                    Return New peremens.ErrString(o.SelectedIndex)
                Case UCase(trans("Выделенная запись")) : Return New peremens.ErrString(CStr(o.SelectedItem))
                Case UCase(trans("Номера выделенных записей"))
                    ' Selected rows 0 and 2 give "0,2". A control that is not a ListBox fails the
                    ' cast and ends in the Catch.
                    Return New peremens.ErrString(String.Join(",", CType(o.SelectedIndices, ListBox.SelectedIndexCollection).Cast(Of Integer)))
                Case UCase(trans("Выделенные записи"))
                    Return New peremens.ErrString(String.Join(",", CType(o.SelectedItems, ListBox.SelectedObjectCollection).Cast(Of Object)))
                Case UCase(trans("Текст поля")) : Return New peremens.ErrString(o.TextB.Text)
                Case UCase(trans("Всплывающее меню")), UCase(trans("Иконка")), UCase(trans("Рисунок")), UCase(trans("Главная форма")), _
                     UCase(trans("Запретить закрытие")), UCase(trans("Тип ввода")), UCase(trans("Объект на печать"))
                    ' These names have no matching control member to read. The value comes from
                    ' Svoistva or a fixed default.
                    Return New peremens.ErrString(Hranimoe(MyObj, prop))
                ' Names starting with MyZnak act as functions on args. A missing args element
                ' throws and is reported through the Catch.
                Case UCase(MyZnak & trans("Существует файл"))
                    Return New peremens.ErrString(If(File.Exists(MyPath(args(0))), trans("Да"), trans("Нет")))
                Case UCase(MyZnak & trans("Открыть файл"))
                    Dim kodirovka As System.Text.Encoding = System.Text.Encoding.UTF8
                    ' Without a second argument the file is read as UTF-8. An unknown encoding
                    ' name throws and is caught.
                    If args.Length > 1 Then kodirovka = System.Text.Encoding.GetEncoding(CStr(args(1)))
                    Return New peremens.ErrString(File.ReadAllText(MyPath(args(0)), kodirovka))
                Case UCase(MyZnak & trans("Поиск файлов"))
                    ' args(1) is the search pattern. The matching paths are sorted and joined with
                    ' "; ".
                    Return New peremens.ErrString(String.Join("; ", Directory.GetFiles(MyPath(args(0)), args(1)).OrderBy(Function(f) f)))
                Case UCase(MyZnak & trans("Определить имя файла")) : Return New peremens.ErrString(Path.GetFileName(MyPath(args(0))))
                Case UCase(MyZnak & trans("Определить расширение")) : Return New peremens.ErrString(Path.GetExtension(MyPath(args(0))))
                ' Empty pieces count too: "a;;b" split on ";" gives 3.
                Case UCase(MyZnak & trans("Количество частей текста")) : Return New peremens.ErrString(Split(args(0), args(1)).Length)
                ' The part number is 1-based, so "a;b;c" with ";" and 2 gives "b". A number out of
                ' range throws and is caught.
                Case UCase(MyZnak & trans("Разбить на части")) : Return New peremens.ErrString(Split(args(0), args(1))(CInt(args(2)) - 1))
                Case UCase(trans("Закрыть"))
                    o.Close()
                    Return New peremens.ErrString("")
                Case UCase(trans("Игнорировать ошибки"))
                    PropertysSobyt.Ignoriruet = PropertysSobyt.Tekushiy
                    Return New peremens.ErrString("")
            End Select
        Catch ex As Exception
            Return Oshibka(prop & ": " & ex.Message)
        End Try
        ' Reached only when no Case matched the name.
        Return Oshibka(trans("Нет такого свойства") & ": " & prop)
    End Function

    ''' <summary>
    ''' Writes a property of MyObj by its upper-cased name after checking the value by its type.
    ''' </summary>
    Public Function SetPropertyMethod(ByVal MyObj As Object, ByVal prop As String, ByVal value As String, Optional ByVal word As String = "", Optional ByVal fromEng As Boolean = False) As peremens.ErrString
        prop = UCase(prop)
        ' IndexOf compares exactly against the upper-cased prop, so names in ReadOnlyProps must be
        ' upper-case to block anything.
        If Array.IndexOf(ReadOnlyProps, prop) <> -1 Then Return Oshibka(trans("Свойство только для чтения") & ": " & prop)
        Dim o As Object = MyObj.obj
        Dim risunok As Image = Nothing
        ' Values are checked by the property's type before anything is written. A type not listed
        ' here passes unchecked.
        Select Case GetTypeProperty(prop)
            Case trans("ДаНет")
                ' The check ignores case, so a lower-case yes or no is accepted.
                If UCase(value) <> UCase(trans("Да")) And UCase(value) <> UCase(trans("Нет")) Then Return Oshibka(prop & ": " & trans("Нужно Да или Нет") & ", " & value)
            Case trans("Число")
                ' IsNumeric accepts fractions. CInt later rounds them, so "13.5" becomes 14.
                If Not IsNumeric(value) Then Return Oshibka(prop & ": " & trans("Нужно число") & ", " & value)
            Case trans("Цвет")
                ' The trimmed text is also what gets stored in Svoistva at the end.
                value = value.Trim()
                If Not Colors.ContainsKey(value) Then Return Oshibka(prop & ": " & trans("Нет такого цвета") & ", " & value)
            Case trans("Рисунок")
                ' The literal "Nothing" clears the picture. The file is read into memory first, so
                ' it is not held open, and a bad path gets its own message before any write.
                If value <> "Nothing" Then
                    Try
                        risunok = Image.FromStream(New MemoryStream(File.ReadAllBytes(MyPath(value))))
                    Catch ex As Exception
                        Return Oshibka(prop & ": " & trans("Не удалось прочитать рисунок") & ", " & value)
                    End Try
                End If
        End Select
        Try
            Select Case prop
                Case UCase(trans("Имя")) : o.Name = value
                Case UCase(trans("Текст")) : o.Text = value
                Case UCase(trans("X")) : o.Left = CInt(value)
                Case UCase(trans("Y")) : o.Top = CInt(value)
                Case UCase(trans("Ширина")) : o.Width = CInt(value)
                Case UCase(trans("Вышина")) : o.Height = CInt(value)
                Case UCase(trans("Цвет")) : o.BackColor = Colors(value)
                Case UCase(trans("Значение")) : o.Value = value
                Case UCase(trans("Расстояние разделителя")) : o.SplitterDistance = CInt(value)
                Case UCase(trans("Позиция выделенной закладки")), UCase(trans("Номер выделенной записи")) : o.SelectedIndex = CInt(value)
                Case UCase(trans("Выделенная запись")) : o.SelectedItem = value
                Case UCase(trans("Номера выделенных записей")), UCase(trans("Выделенные записи"))
                    ' Both list properties start from an empty selection. "1,3" then selects
                    ' indices 1 and 3, and "" leaves nothing selected.
                    o.ClearSelected()
                    For Each zapis As String In Split(value, ",")
                        ' Skipping empty parts lets a trailing comma, as in "1,3,", pass.
                        If zapis = "" Then Continue For
                        ' For item text, IndexOf gives -1 when the text is absent, and SetSelected
                        ' then throws into the Catch.
                        o.SetSelected(If(prop = UCase(trans("Выделенные записи")), o.Items.IndexOf(zapis), CInt(zapis)), True)
                    Next
                Case UCase(trans("Текст поля")) : o.TextB.Text = value
                Case UCase(trans("Иконка"))
                    If value = "Nothing" Then o.Icon = Nothing Else o.Icon = New Icon(New MemoryStream(File.ReadAllBytes(MyPath(value))))
                ' risunok was filled in the type check above, and it stays Nothing when that check
                ' did not load a file.
                Case UCase(trans("Рисунок")) : o.Image = risunok
                Case UCase(trans("Объект на печать"))
                    ' An empty value prints nothing. Otherwise the object is found by its unique
                    ' name and printed at once, with the printer chosen in this control's dialog.
                    Dim objekt As Object = If(value = "", Nothing, proj.GetObjFromUniqName(value))
                    If value <> "" And objekt Is Nothing Then Return Oshibka(trans("Нет такого объекта") & ": " & value)
                    If value <> "" Then Pechat(objekt, o.Dialog)
                ' No control member is written for these. Only the Svoistva entry below keeps the
                ' value, which Hranimoe then returns.
                Case UCase(trans("Всплывающее меню")), UCase(trans("Главная форма")), UCase(trans("Запретить закрытие")), UCase(trans("Тип ввода"))
                Case Else
                    Return Oshibka(trans("Нет такого свойства") & ": " & prop)
            End Select
        Catch ex As Exception
            Return Oshibka(prop & ": " & ex.Message)
        End Try
        ' This is reached only after validation and the write both succeed, so Svoistva holds the
        ' last accepted value. It is read back in the designer.
        MyObj.Svoistva(prop) = value
        Return New peremens.ErrString(value)
    End Function

    ''' <summary>
    ''' A kept value, or its value before any is set.
    ''' </summary>
    Private Function Hranimoe(ByVal MyObj As Object, ByVal prop As String) As String
        ' A stored value wins. Otherwise these names fall back to fixed defaults, and any other
        ' name gives "".
        If MyObj.Svoistva.ContainsKey(prop) Then Return MyObj.Svoistva(prop)
        Select Case prop
            Case UCase(trans("Главная форма")), UCase(trans("Запретить закрытие")) : Return trans("Нет")
            Case UCase(trans("Тип ввода")) : Return trans("Текст")
            Case UCase(trans("Иконка")), UCase(trans("Рисунок")) : Return "Nothing"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Draws the object and prints it on the dialog's printer.
    ''' </summary>
    Private Sub Pechat(ByVal objekt As Control, ByVal dialog As Windows.Forms.PrintDialog)
        Dim kartinka As New Bitmap(objekt.Width, objekt.Height)
        ' The bitmap matches the control's size, so it is drawn at full scale before any page
        ' scaling.
        objekt.DrawToBitmap(kartinka, New Rectangle(0, 0, objekt.Width, objekt.Height))
        ' Mono draws the control alone, without the controls on it.
        For Each rebenok As Control In objekt.Controls
            ' Child Bounds are relative to the parent, which matches the bitmap's coordinates.
            ' Only direct children are drawn here.
            If rebenok.Visible Then rebenok.DrawToBitmap(kartinka, rebenok.Bounds)
        Next
        Dim dokument As New Drawing.Printing.PrintDocument
        dokument.PrinterSettings = dialog.PrinterSettings
        ' Scaled down to the page's margins when it is wider or higher.
        Dim masshtab As Single = Math.Min(1, Math.Min(dokument.DefaultPageSettings.Bounds.Width * 0.8 / kartinka.Width, dokument.DefaultPageSettings.Bounds.Height * 0.8 / kartinka.Height))
        ' HasMorePages is never set, so the output is one page with the image at the margin's
        ' top-left corner.
        AddHandler dokument.PrintPage, Sub(sender As Object, e As Drawing.Printing.PrintPageEventArgs) e.Graphics.DrawImage(kartinka, e.MarginBounds.X, e.MarginBounds.Y, kartinka.Width * masshtab, kartinka.Height * masshtab)
        dokument.Print()
    End Sub
End Module
