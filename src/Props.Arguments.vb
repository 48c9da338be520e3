' Given a script method name, returns the ordered list of prompt labels for that method's
' arguments. Element N of the returned array labels argument N. Every label is built by calling
' peremens.trans on a Russian key. Names are matched by a long chain of If blocks that each return
' as soon as one matches, so the first matching block decides the result. Some name groups carry
' the peremens.MyZnak prefix and others do not. Only the grid-row cases read the passed object,
' using its columns to build one label per column.
Partial Module Props
    ''' <summary>
    ''' Walks the If chain in order and returns the first match's array, built fresh on each call.
    ''' The result is Nothing for an unrecognised name, or for the two row-building cases when MyObj
    ''' is Nothing. MyObj is used late-bound as MyObj(0).obj.columns, so this file needs Option
    ''' Strict Off.
    ''' </summary>
    Public Function GetArguments(ByVal meth As String, ByVal MyObj As Object) As String()
        ' The incoming name is uppercased once here and each candidate is uppercased as well, so
        ' the match ignores letter case; "сохранить" and "СОХРАНИТЬ" hit the same branch.
        meth = UCase(meth)
        ' Saving and appending share one three-label layout: path, content, then text encoding, in
        ' that argument order.
        If meth = UCase(peremens.MyZnak & peremens.trans("Сохранить в файле")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Добавить текст")) Then
            ' Dim Script(2) allocates indices 0 to 2, three elements; the bound is the last index,
            ' not the count.
            Dim Script(2) As String
            Script(0) = peremens.trans("Путь к файлу")
            Script(1) = peremens.trans("Что сохранять")
            Script(2) = peremens.trans("Кодировка текста")
            Return Script
        End If
        ' Opening a file asks for path and encoding only; the third entry is a fixed literal.
        If meth = UCase(peremens.MyZnak & peremens.trans("Открыть файл")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Путь к файлу")
            Script(1) = peremens.trans("Кодировка текста")
            ' The literal "неважно" is not passed through trans, so it stays the same in every
            ' language. It still counts toward the array length, making it three here although
            ' only two prompts are translated.
            Script(2) = "неважно"
            Return Script
        End If
        If meth = UCase(peremens.MyZnak & peremens.trans("Сохранить рисунок")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь к файлу")
            Script(1) = peremens.trans("Рисунок для сохранения")
            Return Script
        End If
        ' The plain run asks for command and arguments. The "with result" variant below adds an
        ' encoding label and a trailing literal, giving four entries.
        If meth = UCase(peremens.MyZnak & peremens.trans("Выполнить")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Команда Windows или имя файла")
            Script(1) = peremens.trans("Аргументы")
            Return Script
        End If
        If meth = UCase(peremens.MyZnak & peremens.trans("Выполнить с результатом")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Команда Windows или имя файла")
            Script(1) = peremens.trans("Аргументы")
            Script(2) = peremens.trans("Кодировка текста")
            Script(3) = "неважно"
            Return Script
        End If
        If meth = UCase(peremens.MyZnak & peremens.trans("Набрать текст")) Then
            ' Dim Script(0) is a one-element array; its single label is the only argument prompt.
            Dim Script(0) As String
            Script(0) = peremens.trans("Симулировать набор следующего текста")
            Return Script
        End If
        ' Wheel rotation takes one amount argument.
        If meth = UCase(peremens.MyZnak & peremens.trans("Вращать колесико")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Размер вращения")
            Return Script
        End If
        ' File search asks for folder and pattern, then the trailing literal, making three
        ' entries.
        If meth = UCase(peremens.MyZnak & peremens.trans("Поиск файлов")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Путь к папке")
            Script(1) = peremens.trans("Что искать")
            Script(2) = "неважно"
            Return Script
        End If
        ' The two screenshot names share the same first label. The shorter name below returns one
        ' more element because of its trailing literal.
        If meth = UCase(peremens.MyZnak & peremens.trans("Сделать скриншот")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Только активное окно")
            Return Script
        End If
        If meth = UCase(peremens.MyZnak & peremens.trans("Скриншот")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Только активное окно")
            Script(1) = "неважно"
            Return Script
        End If
        ' Object screenshots follow the same pairing: one label for the long name, and label plus
        ' literal for the short name.
        If meth = UCase(peremens.MyZnak & peremens.trans("Сделать скриншот объекта")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Объект съемки")
            Return Script
        End If
        If meth = UCase(peremens.MyZnak & peremens.trans("Скриншот объекта")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Объект съемки")
            Script(1) = "неважно"
            Return Script
        End If
        ' A mixed group: the first four names need the MyZnak prefix, and the remaining names
        ' match only their bare uppercased form. All of them share a single path label.
        If meth = UCase(peremens.MyZnak & peremens.trans("Зашифровать")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Расшифровать")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Удалить")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Создать папку")) _
      Or meth = UCase(peremens.trans("Открыть медиафайл")) _
      Or meth = UCase(peremens.trans("Сохранить таблицу")) _
      Or meth = UCase(peremens.trans("Открыть таблицу")) _
      Or meth = UCase(peremens.trans("Сохранить документ")) _
      Or meth = UCase(peremens.trans("Открыть документ")) _
      Or meth = UCase(peremens.trans("Отправить файл клиентам")) _
      Or meth = UCase(peremens.trans("Отправить файл серверу")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Путь к файлу")
            Return Script
        End If
        ' Copy and move take source path first, then destination path.
        If meth = UCase(peremens.MyZnak & peremens.trans("Копировать")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Переместить")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь к файлу")
            Script(1) = peremens.trans("Новый путь к файлу")
            Return Script
        End If
        ' Each file attribute name takes a path and a value for that attribute. Unlike the query
        ' group below, the second entry is a real translated prompt.
        If meth = UCase(peremens.MyZnak & peremens.trans("Скрытый")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Только для чтения")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Архивный")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Папка")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Зашифрованный")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Не индексируется")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Системный")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Временный")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь к файлу или папке")
            Script(1) = peremens.trans("Значение атрибута")
            Return Script
        End If
        ' These lookups need only a path. The second slot is the untranslated literal, so the
        ' array has length 2 but one prompt.
        If meth = UCase(peremens.MyZnak & peremens.trans("Существует файл")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Существует папка")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Получить файлы")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Получить папки")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Определить корневую")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Определить родительскую")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Определить имя папки")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Определить имя файла")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Определить расширение")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Определить без расширения")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Определить размер файла")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь к файлу или папке")
            Script(1) = "неважно"
            Return Script
        End If
        ' Timestamp names take a path plus a time value as the second argument.
        If meth = UCase(peremens.MyZnak & peremens.trans("Время создания")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Время доступа")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Время изменения")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь к файлу или папке")
            Script(1) = peremens.trans("Время")
            Return Script
        End If
        If meth = UCase(peremens.MyZnak & peremens.trans("Сделать скриншот")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Куда сохранить")
            Return Script
        End If
        ' These registry operations act on a registry path alone, so they get one label.
        If meth = UCase(peremens.MyZnak & peremens.trans("Удалить значение")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Удалить папку")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Создать подпапку")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Путь реестра")
            Return Script
        End If
        ' Registry queries pair the path with the trailing literal. The name "Тип ключа" is also
        ' reused as the third label of key creation below.
        If meth = UCase(peremens.MyZnak & peremens.trans("Значение реестра")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Ключ существует")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Папка существует")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Тип ключа")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь реестра")
            Script(1) = "неважно"
            Return Script
        End If
        ' Creating a key takes path, value and type, in that argument order.
        If meth = UCase(peremens.MyZnak & peremens.trans("Создать ключ")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Путь реестра")
            Script(1) = peremens.trans("Значение ключа")
            Script(2) = peremens.trans("Тип ключа")
            Return Script
        End If
        ' Position-based lookups have no MyZnak prefix. They take X, then Y, then the trailing
        ' literal.
        If meth = UCase(peremens.trans("Номер символа по координатам")) _
      Or meth = UCase(peremens.trans("Значение по координатам")) _
      Or meth = UCase(peremens.trans("Номер строки по координатам")) _
      Or meth = UCase(peremens.trans("Номер столбца по координатам")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("X")
            Script(1) = peremens.trans("Y")
            Script(2) = "неважно"
            Return Script
        End If
        ' Line-indexed lookups take one ordinal line number.
        If meth = UCase(peremens.trans("Номер первого символа строки")) _
      Or meth = UCase(peremens.trans("Строка")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Порядковый номер строки")
            Script(1) = "неважно"
            Return Script
        End If
        ' Character-indexed lookups take one ordinal character number plus the literal.
        If meth = UCase(peremens.trans("Номер строки по номеру символа")) _
      Or meth = UCase(peremens.trans("Символ")) _
      Or meth = UCase(peremens.trans("X по номеру символа")) _
      Or meth = UCase(peremens.trans("Y по номеру символа")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Порядковый номер символа")
            Script(1) = "неважно"
            Return Script
        End If
        ' For page refresh the single label is the same translated text as the method name itself.
        If meth = UCase(peremens.trans("Обновить страницу")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Обновить страницу")
            Return Script
        End If
        ' Database type likewise labels its one argument with its own name.
        If meth = UCase(peremens.trans("Тип базы данных")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Тип базы данных")
            Return Script
        End If
        ' Cell operations take row numbers and column numbers, each as a comma-separated list per
        ' its label, plus the literal.
        If meth = UCase(peremens.trans("Значение ячейки")) _
      Or meth = UCase(peremens.trans("Ячейка выделена")) _
      Or meth = UCase(peremens.trans("Ячейка только для чтения")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Номера строк через запятую")
            Script(1) = peremens.trans("Номера столбцов через запятую")
            Script(2) = "неважно"
            Return Script
        End If
        ' Read-only row state needs only row numbers; the column counterpart and column width need
        ' only column numbers.
        If meth = UCase(peremens.trans("Строка только для чтения")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Номера строк через запятую")
            Script(1) = "неважно"
            Return Script
        End If
        If meth = UCase(peremens.trans("Столбец только для чтения")) Or meth = UCase(peremens.trans("Ширина столбца")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Номера столбцов через запятую")
            Script(1) = "неважно"
            Return Script
        End If
        ' Row height takes comma-separated row numbers, the same shape as read-only row state.
        If meth = UCase(peremens.trans("Вышина строки")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Номера строк через запятую")
            Script(1) = "неважно"
            Return Script
        End If
        ' This array's length depends on the object's current columns, not on a fixed layout.
        If meth = UCase(peremens.trans("Добавить строку")) Then
            ' Without an object there are no columns to count. The method returns Nothing, the
            ' same value an unknown name gets, so a caller cannot tell the two apart from the
            ' result.
            If MyObj Is Nothing Then Return Nothing
            ' Sized as count - 1, so there is exactly one label per column. With 3 columns this is
            ' Dim Script(2), three entries. With 0 columns it is Dim Script(-1), an empty array,
            ' and the loop below does not run.
            Dim Script(MyObj(0).obj.columns.count - 1) As String
            For G As Integer = 0 To MyObj(0).obj.columns.count - 1
                ' Each label is the translated prefix, a space, the header in double quotes, then
                ' the index in parentheses. A column headed Name at index 0 gives prefix & "
                ' ""Name"" (0)".
                Script(G) = peremens.trans("Содержимое для столбца") & " """ & MyObj(0).obj.columns(G).HeaderText & """ (" & G & ")"
            Next
            Return Script
        End If
        ' Copying rows takes a start row and a row count.
        If meth = UCase(peremens.trans("Добавить копию строк")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Начальная строка копирования")
            Script(1) = peremens.trans("Количество строк для копирования")
            Return Script
        End If
        ' First and last row lookups take a selection area plus the literal.
        If meth = UCase(peremens.trans("Номер первой строки")) _
      Or meth = UCase(peremens.trans("Номер последней строки")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Область выборки")
            Script(1) = "неважно"
            Return Script
        End If
        ' Next and previous row lookups take the starting row first, then the area.
        If meth = UCase(peremens.trans("Номер следующей строки")) _
      Or meth = UCase(peremens.trans("Номер предыдущей строки")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Номер начальной строки")
            Script(1) = peremens.trans("Область выборки")
            Script(2) = "неважно"
            Return Script
        End If
        ' Inserting a row needs the insertion position ahead of the per-column contents, so the
        ' layout is shifted by one.
        If meth = UCase(peremens.trans("Вставить строку")) Then
            ' Same guard as row adding: with no object, the result is Nothing.
            If MyObj Is Nothing Then Return Nothing
            ' Sized with count rather than count - 1, which leaves slot 0 for the insertion row
            ' number. With 2 columns this is Dim Script(2), three entries.
            Dim Script(MyObj(0).obj.columns.count) As String
            Script(0) = peremens.trans("Номер строки куда вставлять")
            For G As Integer = 0 To MyObj(0).obj.columns.count - 1
                ' Column G is written to slot G + 1. The index follows the prefix with no space
                ' and comes before the quoted header, so column 0 headed A gives prefix & "0
                ' ""A""". That ordering differs from the row-adding format above.
                Script(G + 1) = peremens.trans("Содержимое для столбца") & G & " """ & MyObj(0).obj.columns(G).HeaderText & """"
            Next
            Return Script
        End If
        ' Inserting copied rows takes target row, then source start, then count.
        If meth = UCase(peremens.trans("Вставить копию строк")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Номер строки куда вставлять")
            Script(1) = peremens.trans("Начальная строка копирования")
            Script(2) = peremens.trans("Количество строк для копирования")
            Return Script
        End If
        ' Row and column deletion each take a single comma-separated list.
        If meth = UCase(peremens.trans("Удалить строку")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Номера строк через запятую")
            Return Script
        End If
        If meth = UCase(peremens.trans("Удалить столбец")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Номера столбцов через запятую")
            Return Script
        End If
        ' Column insertion takes the position first and the header text second; appending a column
        ' needs only the header.
        If meth = UCase(peremens.trans("Вставить столбец")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Номер столбца куда вставлять")
            Script(1) = peremens.trans("Текст заголовка столбца")
            Return Script
        End If
        If meth = UCase(peremens.trans("Добавить столбец")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Текст заголовка столбца")
            Return Script
        End If
        ' Both spreadsheet and database opens take a file path and a table name.
        If meth = UCase(peremens.trans("Открыть Access")) Or meth = UCase(peremens.trans("Открыть Excel")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь к файлу")
            Script(1) = peremens.trans("Название таблицы")
            Return Script
        End If
        ' Both SQL cases share the order database type, file path, query text; only the third
        ' label differs.
        If meth = UCase(peremens.trans("SQL запрос выборки")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Тип базы данных")
            Script(1) = peremens.trans("Путь к файлу")
            Script(2) = peremens.trans("SQL запрос выборки из базы данных")
            Return Script
        End If
        If meth = UCase(peremens.trans("SQL запрос изменения")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Тип базы данных")
            Script(1) = peremens.trans("Путь к файлу")
            Script(2) = peremens.trans("SQL запрос изменения базы данных")
            Return Script
        End If
        ' Sorting takes a column number and an ascending flag.
        If meth = UCase(peremens.trans("Сортировать")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Номер столбца")
            Script(1) = peremens.trans("Сортировать по возрастанию")
            Return Script
        End If
        ' List lookups: by number returns the record, and find returns its number; each has the
        ' trailing literal.
        If meth = UCase(peremens.trans("Запись по номеру")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Номер записи в списке")
            Script(1) = "неважно"
            Return Script
        End If
        If meth = UCase(peremens.trans("Найти номер записи")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Запись из списка")
            Script(1) = "неважно"
            Return Script
        End If
        ' Adding and removing a record both identify it by its text.
        If meth = UCase(peremens.trans("Добавить запись")) Or meth = UCase(peremens.trans("Удалить запись")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Текст записи")
            Return Script
        End If
        ' Inserting a record takes the position before the text.
        If meth = UCase(peremens.trans("Вставить запись")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Место для записи в списке")
            Script(1) = peremens.trans("Текст записи")
            Return Script
        End If
        ' Removing by number takes only the list index.
        If meth = UCase(peremens.trans("Удалить запись по номеру")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Номер записи в списке")
            Return Script
        End If
        ' Table search has five prompts: text, case flag, whole-word flag, start row, start
        ' column. A sixth entry holding an empty string sits in place of the literal used
        ' elsewhere.
        If meth = UCase(peremens.trans("Поиск в таблице")) Then
            Dim Script(5) As String
            Script(0) = peremens.trans("Что искать в таблице")
            Script(1) = peremens.trans("C учетом регистра")
            Script(2) = peremens.trans("Слово целиком")
            Script(3) = peremens.trans("Строка откуда начинать поиск")
            Script(4) = peremens.trans("Столбец откуда начинать поиск")
            Script(5) = ""
            Return Script
        End If
        ' The selecting search has the same five prompts with no sixth entry.
        If meth = UCase(peremens.trans("Поиск с выделением")) Then
            Dim Script(4) As String
            Script(0) = peremens.trans("Что искать в таблице")
            Script(1) = peremens.trans("C учетом регистра")
            Script(2) = peremens.trans("Слово целиком")
            Script(3) = peremens.trans("Строка откуда начинать поиск")
            Script(4) = peremens.trans("Столбец откуда начинать поиск")
            Return Script
        End If
        ' Searching within selected cells drops the start row and column, keeping text and the two
        ' flags plus an empty sixth-position entry at index 3.
        If meth = UCase(peremens.trans("Поиск в выделеных ячейках")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Что искать в таблице")
            Script(1) = peremens.trans("C учетом регистра")
            Script(2) = peremens.trans("Слово целиком")
            Script(3) = ""
            Return Script
        End If
        ' From here on the form is MyZnak & UCase(...) rather than UCase(MyZnak & ...). Because
        ' meth was uppercased at the top, these branches match only when MyZnak reads the same
        ' after uppercasing.
        If meth = peremens.MyZnak & UCase(peremens.trans("Символ по номеру")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Порядковый номер символа в тексте")
            Script(2) = "неважно"
            Return Script
        End If
        ' Comparison takes the source text and the text to compare against.
        If meth = peremens.MyZnak & UCase(peremens.trans("Сравнить тексты")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Текст с которым сравнивать")
            Script(2) = "неважно"
            Return Script
        End If
        ' All five search variants share one layout: source text, search text, start character
        ' number, literal.
        If meth = peremens.MyZnak & UCase(peremens.trans("Поиск в тексте")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Поиск номера строки")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Поиск с учетом регистра")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Поиск в тексте с конца")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Поиск без кавычек")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Что искать в тексте")
            Script(2) = peremens.trans("Номер символа откуда начинать поиск")
            Script(3) = "неважно"
            Return Script
        End If
        ' Regex search takes source text and the pattern.
        If meth = peremens.MyZnak & UCase(peremens.trans("Поиск с регулярными выражениями")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Шаблон регулярного выражения")
            Script(2) = "неважно"
            Return Script
        End If
        ' These single-input text operations share one layout: source text plus the literal.
        If meth = peremens.MyZnak & UCase(peremens.trans("Количество символов")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Кавычки убрать")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Кавычками обособить")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Количество строк")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Сделать буквы прописными")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Сделать буквы заглавными")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Убрать пробелы")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Убрать пробелы в начале")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Убрать пробелы в конце")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Текст есть число")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Текст есть цифры")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = "неважно"
            Return Script
        End If
        ' Splitting takes source text, separator and the wanted part number.
        If meth = peremens.MyZnak & UCase(peremens.trans("Разбить на части")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разбить на части без кавычек")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Символ разделения частей")
            Script(2) = peremens.trans("Номер нужной части")
            Script(3) = "неважно"
            Return Script
        End If
        ' Taking and deleting a substring both use start character and length after the source
        ' text.
        If meth = peremens.MyZnak & UCase(peremens.trans("Взять кусок текста")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Удалить кусок текста")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Номер символа начала куска")
            Script(2) = peremens.trans("Длинна куска")
            Script(3) = "неважно"
            Return Script
        End If
        ' Part counting takes source text and separator.
        If meth = peremens.MyZnak & UCase(peremens.trans("Количество частей текста")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Количество частей без кавычек")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Символ разделения частей")
            Script(2) = "неважно"
            Return Script
        End If
        ' The three "contains" checks differ only in the wording of the second label.
        If meth = peremens.MyZnak & UCase(peremens.trans("Текст содержит")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Подряд символы которые должен содержать текст")
            Script(2) = "неважно"
            Return Script
        End If
        If meth = peremens.MyZnak & UCase(peremens.trans("Текст не содержит")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Подряд символы которые не должен содержать текст")
            Script(2) = "неважно"
            Return Script
        End If
        If meth = peremens.MyZnak & UCase(peremens.trans("Текст состоит из")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Подряд символы из которых должен состоять текст")
            Script(2) = "неважно"
            Return Script
        End If
        ' Line by number takes source text and ordinal line number.
        If meth = peremens.MyZnak & UCase(peremens.trans("Строка по номеру")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Порядковый номер строки в тексте")
            Script(2) = "неважно"
            Return Script
        End If
        ' Inserting characters takes the position before the text to insert.
        If meth = peremens.MyZnak & UCase(peremens.trans("Вставить символы в текст")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Номер символа куда вставлять")
            Script(2) = peremens.trans("Текст который надо вставить")
            Script(3) = "неважно"
            Return Script
        End If
        ' Both replace forms take source, search text and replacement, in that order.
        If meth = peremens.MyZnak & UCase(peremens.trans("Заменить")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Заменить все")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Исходный текст")
            Script(1) = peremens.trans("Что заменять")
            Script(2) = peremens.trans("На что заменять")
            Script(3) = "неважно"
            Return Script
        End If
        ' Message display has four prompts with no trailing literal: text, buttons, type, title.
        If meth = peremens.MyZnak & UCase(peremens.trans("Запустить сообщение")) Then
            Dim Script(3) As String
            Script(0) = peremens.trans("Текст сообщения")
            Script(1) = peremens.trans("Кнопки сообщения")
            Script(2) = peremens.trans("Тип сообщения")
            Script(3) = peremens.trans("Заголовок")
            Return Script
        End If
        ' Every date-part extractor takes one date argument plus the literal.
        If meth = peremens.MyZnak & UCase(peremens.trans("День месяца")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("День года")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("День в неделе")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Час")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Минута")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Секунда")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Квартал")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Неделя в году")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Год")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Месяц")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Секунд всего в дате")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("День недели")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Название месяца")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Время")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Дата из которой брать")
            Script(1) = "неважно"
            Return Script
        End If
        ' The "add" operations take the base date first and the amount second.
        If meth = peremens.MyZnak & UCase(peremens.trans("Прибавить дни")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Прибавить часы")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Прибавить минуты")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Прибавить секунды")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Прибавить кварталы")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Прибавить недели")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Прибавить годы")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Прибавить месяцы")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Дата к которой прибавлять")
            Script(1) = peremens.trans("Сколько прибавить")
            Script(2) = "неважно"
            Return Script
        End If
        ' Difference operations put the date being subtracted first and the date it is subtracted
        ' from second.
        If meth = peremens.MyZnak & UCase(peremens.trans("Разница в днях")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разница в часах")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разница в минутах")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разница в секундах")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разница в кварталах")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разница в неделях")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разница в годах")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Разница в месяцах")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Дата1 которую вычитать")
            Script(1) = peremens.trans("Дата2 из которой вычитать")
            Script(2) = "неважно"
            Return Script
        End If
        ' Days in month takes year, then month.
        If meth = peremens.MyZnak & UCase(peremens.trans("Дней в месяце")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Год")
            Script(1) = peremens.trans("Месяц")
            Script(2) = "неважно"
            Return Script
        End If
        ' The range 1 to 52 appears only inside the prompt text; nothing here checks the number.
        If meth = peremens.MyZnak & UCase(peremens.trans("Дата в определенном формате")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Дата")
            Script(1) = peremens.trans("Номер формата вывода (от 1 до 52)")
            Script(2) = "неважно"
            Return Script
        End If
        ' Changing the system clock takes one combined date-and-time value.
        If meth = peremens.MyZnak & UCase(peremens.trans("Изменить время компьютера")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Новая дата и время")
            Return Script
        End If
        ' Each of the four code-execution names takes a single code-text argument, labelled by
        ' language.
        If meth = peremens.MyZnak & UCase(peremens.trans("Выполнить код VBScript")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Код VBScript")
            Return Script
        End If
        If meth = peremens.MyZnak & UCase(peremens.trans("Выполнить код Алгоритма2")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Код Алгоритма 2")
            Return Script
        End If
        If meth = peremens.MyZnak & UCase(peremens.trans("Выполнить код VBNet")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Код VBNet")
            Return Script
        End If
        If meth = peremens.MyZnak & UCase(peremens.trans("Выполнить код CSharp")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Код CSharp")
            Return Script
        End If
        ' Activation-key names have no prefix. They take an ID or key, a show-in-window flag and
        ' an empty third entry.
        If meth = UCase(peremens.trans("Ключ активации выдать")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("ID пользователя")
            Script(1) = peremens.trans("Показать в окне")
            Script(2) = ""
            Return Script
        End If
        If meth = UCase(peremens.trans("Ключ активации проверить")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Ключ активации")
            Script(1) = peremens.trans("Показать в окне")
            Script(2) = ""
            Return Script
        End If
        ' Rename takes the path, the new name and an empty third entry.
        If meth = peremens.MyZnak & UCase(peremens.trans("Переименовать")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Путь к файлу или папке")
            Script(1) = peremens.trans("Новое имя")
            Script(2) = ""
            Return Script
        End If
        ' Client IP lookup takes a client name and an empty second entry.
        If meth = UCase(peremens.trans("Ip клиента")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Имя клиента")
            Script(1) = ""
            Return Script
        End If
        ' Broadcast to clients and send to server both take only the message content.
        If meth = UCase(peremens.trans("Отправить серверу")) _
      Or meth = UCase(peremens.trans("Отправить клиентам")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Содержимое сообщения")
            Return Script
        End If
        ' Folder opening is prefixed inside UCase, so it matches the normalised form. Its one
        ' label is path to file or folder.
        If meth = UCase(peremens.trans("Отправить файл серверу")) _
      Or meth = UCase(peremens.trans("Отправить файл клиентам")) _
      Or meth = UCase(peremens.MyZnak & peremens.trans("Открыть папку")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Путь к файлу или папке")
            Return Script
        End If
        ' The targeted sends list client names first and content second. The "except" variants
        ' label the names as recipients to skip.
        If meth = UCase(peremens.trans("Отправить клиентам кроме")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Имена клиентов, которым не отправлять")
            Script(1) = peremens.trans("Содержимое сообщения")
            Return Script
        End If
        If meth = UCase(peremens.trans("Отправить клиенту")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Имена клиентов")
            Script(1) = peremens.trans("Содержимое сообщения")
            Return Script
        End If
        ' File versions of the targeted sends keep names first and put the path second.
        If meth = UCase(peremens.trans("Отправить файл клиентам кроме")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Имена клиентов, которым не отправлять")
            Script(1) = peremens.trans("Путь к файлу или папке")
            Return Script
        End If
        If meth = UCase(peremens.trans("Отправить файл клиенту")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Имена клиентов")
            Script(1) = peremens.trans("Путь к файлу или папке")
            Return Script
        End If
        ' Logging takes the text to append.
        If meth = UCase(peremens.trans("Добавить в лог")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Добавляемый текст")
            Return Script
        End If
        ' Command execution takes one command string.
        If meth = UCase(peremens.trans("Выполнить команду")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Команда")
            Return Script
        End If
        ' Page fetch takes one link; download adds a wait-until-finished flag.
        If meth = UCase(peremens.trans("Получить код страницы")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Ссылка")
            Return Script
        End If
        If meth = UCase(peremens.trans("Скачать файл")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Ссылка")
            Script(1) = peremens.trans("Ждать пока скачается")
            Return Script
        End If
        ' File and folder counts take a folder path plus the literal.
        If meth = peremens.MyZnak & UCase(peremens.trans("Количество файлов")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Количество папок")) Then
            Dim Script(1) As String
            Script(0) = peremens.trans("Путь к папке")
            Script(1) = "неважно"
            Return Script
        End If
        ' Text encryption and decryption take the text and a key, then the literal.
        If meth = peremens.MyZnak & UCase(peremens.trans("Зашифровать текст")) _
      Or meth = peremens.MyZnak & UCase(peremens.trans("Расшифровать текст")) Then
            Dim Script(2) As String
            Script(0) = peremens.trans("Текст")
            Script(1) = peremens.trans("Ключ шифрования текста")
            Script(2) = "неважно"
            Return Script
        End If
        ' Process kill and window focus each take one name: the process name or the window title.
        If meth = peremens.MyZnak & UCase(peremens.trans("Процесс убить")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Имя процесса")
            Return Script
        End If
        If meth = peremens.MyZnak & UCase(peremens.trans("Окно в фокусе")) Then
            Dim Script(0) As String
            Script(0) = peremens.trans("Заголовок окна")
            Return Script
        End If
        ' Reached only when no branch matched, so callers must handle Nothing as well as arrays.
        Return Nothing
    End Function
End Module
