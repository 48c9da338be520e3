' Builds five module-level tables of uppercased, translated names that other code can check names
' against. Each Russian label is passed through trans with all four flags False, and some labels
' get a MyZnak prefix first. The uppercased result is what gets stored, so each table holds the
' current translated form of a name and not the source literal. Each table is replaced by a new
' array on every call. MyZnak, and whatever trans depends on, must therefore be set before the
' call, and calling it again after either changes rebuilds the tables to match.
Partial Module Props
    ''' <summary>
    ''' Takes no arguments and has no return value. Its only effect is to assign ReadOnlyProps,
    ''' MayChangeProps, ArgTypes, SobytsNotReadOnly and NoSaveProps, in that order. Nothing here
    ''' reads the earlier contents of those arrays, so a second call replaces them completely. Code
    ''' that kept a reference to an old array still sees the old strings. An exact comparison
    ''' against any table only matches a name in the same translated, uppercased form. For example,
    ''' if trans returned "Строка" unchanged, the stored entry would be "СТРОКА", and a lookup with
    ''' "Строка" would not equal it.
    ''' </summary>
    Public Sub SetReadOnlys()

        ' The MyZnak prefix is joined to the label before trans is called, so trans receives the
        ' combined string. The same label with and without the prefix therefore becomes two
        ' different entries, as with "Количество символов" and "Количество строк". The same holds
        ' for "Была нажата отмена" and "Была нажата Отмена", which differ only by the prefix once
        ' uppercased. Prefixed labels cover file and folder queries, text operations,
        ' dialog-button results and date arithmetic. Unprefixed labels cover values of text boxes,
        ' lists, grids, a browser and network clients. "Выполнить с результатом" is listed twice,
        ' which adds to Length but not to the set of distinct names.
        ReadOnlyProps = New String() { _
        UCase(trans("В фокусе", False, False, False, False)), _
UCase(trans("Тип", False, False, False, False)), _
UCase(MyZnak & trans("Существует файл", False, False, False, False)), _
UCase(MyZnak & trans("Существует папка", False, False, False, False)), _
UCase(MyZnak & trans("Получить файлы", False, False, False, False)), _
UCase(MyZnak & trans("Получить папки", False, False, False, False)), _
UCase(MyZnak & trans("Определить корневую", False, False, False, False)), _
UCase(MyZnak & trans("Поиск файлов", False, False, False, False)), _
UCase(MyZnak & trans("Определить родительскую", False, False, False, False)), _
UCase(MyZnak & trans("Получить диски", False, False, False, False)), _
UCase(MyZnak & trans("Определить имя папки", False, False, False, False)), _
UCase(MyZnak & trans("Определить имя файла", False, False, False, False)), _
UCase(MyZnak & trans("Определить расширение", False, False, False, False)), _
UCase(MyZnak & trans("Определить без расширения", False, False, False, False)), _
UCase(trans("Длительность общая", False, False, False, False)), _
UCase(trans("Длительность время", False, False, False, False)), _
UCase(trans("Оригинальная вышина", False, False, False, False)), _
UCase(trans("Оригинальная ширина", False, False, False, False)), _
UCase(MyZnak & trans("Вращается колесико", False, False, False, False)), _
UCase(MyZnak & trans("Ключ существует", False, False, False, False)), _
UCase(MyZnak & trans("Папка существует", False, False, False, False)), _
UCase(MyZnak & trans("Тип ключа", False, False, False, False)), _
UCase(trans("Номер символа по координатам", False, False, False, False)), _
UCase(trans("Номер первого символа строки", False, False, False, False)), _
UCase(trans("Номер первого символа текущей строки", False, False, False, False)), _
UCase(trans("Номер строки по номеру символа", False, False, False, False)), _
UCase(trans("X по номеру символа", False, False, False, False)), _
UCase(trans("Y по номеру символа", False, False, False, False)), _
UCase(trans("Строка", False, False, False, False)), _
UCase(trans("Количество строк", False, False, False, False)), _
UCase(trans("Браузер offline", False, False, False, False)), _
UCase(trans("Символ", False, False, False, False)), _
UCase(trans("Количество символов", False, False, False, False)), _
UCase(trans("Родительское меню", False, False, False, False)), _
UCase(trans("Назад возможно", False, False, False, False)), _
UCase(trans("Вперед возможно", False, False, False, False)), _
UCase(trans("Родительский пункт", False, False, False, False)), _
UCase(trans("Заголовок страницы", False, False, False, False)), _
UCase(trans("Тип страницы", False, False, False, False)), _
UCase(trans("Браузер занят", False, False, False, False)), _
UCase(trans("Статус готовности", False, False, False, False)), _
UCase(trans("Статусная строка", False, False, False, False)), _
UCase(trans("Кодировка по умолчанию", False, False, False, False)), _
UCase(trans("Высота заголовка", False, False, False, False)), _
UCase(trans("Номер выделенной закладки", False, False, False, False)), _
UCase(trans("Номер первой строки", False, False, False, False)), _
UCase(trans("Номер последней строки", False, False, False, False)), _
UCase(trans("Номер следующей строки", False, False, False, False)), _
UCase(trans("Номер предыдущей строки", False, False, False, False)), _
UCase(trans("Значение по координатам", False, False, False, False)), _
UCase(trans("Номер строки по координатам", False, False, False, False)), _
UCase(trans("Номер столбца по координатам", False, False, False, False)), _
UCase(trans("Высота записей списка", False, False, False, False)), _
UCase(trans("Количество записей", False, False, False, False)), _
UCase(trans("Номера отмеченых записей", False, False, False, False)), _
UCase(trans("Отмеченные записи", False, False, False, False)), _
UCase(trans("Была нажата отмена", False, False, False, False)), _
UCase(trans("Количество выделенных строк", False, False, False, False)), _
UCase(trans("Количество выделенных столбцов", False, False, False, False)), _
UCase(trans("Дней триала осталось", False, False, False, False)), _
UCase(trans("ID пользователя", False, False, False, False)), _
UCase(trans("Примечание", False, False, False, False)), _
UCase(MyZnak & trans("Символ по номеру", False, False, False, False)), _
UCase(MyZnak & trans("Сравнить тексты", False, False, False, False)), _
UCase(MyZnak & trans("Поиск в тексте", False, False, False, False)), _
UCase(MyZnak & trans("Поиск номера строки", False, False, False, False)), _
UCase(MyZnak & trans("Поиск с учетом регистра", False, False, False, False)), _
UCase(MyZnak & trans("Поиск в тексте с конца", False, False, False, False)), _
UCase(MyZnak & trans("Поиск с регулярными выражениями", False, False, False, False)), _
UCase(MyZnak & trans("Количество символов", False, False, False, False)), _
UCase(MyZnak & trans("Разбить на части", False, False, False, False)), _
UCase(MyZnak & trans("Взять кусок текста", False, False, False, False)), _
UCase(MyZnak & trans("Количество частей текста", False, False, False, False)), _
UCase(MyZnak & trans("Кавычки убрать", False, False, False, False)), _
UCase(MyZnak & trans("Кавычками обособить", False, False, False, False)), _
UCase(MyZnak & trans("Поиск без кавычек", False, False, False, False)), _
UCase(MyZnak & trans("Разбить на части без кавычек", False, False, False, False)), _
UCase(MyZnak & trans("Текст содержит", False, False, False, False)), _
UCase(MyZnak & trans("Текст не содержит", False, False, False, False)), _
UCase(MyZnak & trans("Строка по номеру", False, False, False, False)), _
UCase(MyZnak & trans("Количество строк", False, False, False, False)), _
UCase(MyZnak & trans("Вставить символы в текст", False, False, False, False)), _
UCase(MyZnak & trans("Удалить кусок текста", False, False, False, False)), _
UCase(MyZnak & trans("Заменить", False, False, False, False)), _
UCase(MyZnak & trans("Заменить все", False, False, False, False)), _
UCase(MyZnak & trans("Сделать буквы прописными", False, False, False, False)), _
UCase(MyZnak & trans("Сделать буквы заглавными", False, False, False, False)), _
UCase(MyZnak & trans("Убрать пробелы", False, False, False, False)), _
UCase(MyZnak & trans("Убрать пробелы в начале", False, False, False, False)), _
UCase(MyZnak & trans("Убрать пробелы в конце", False, False, False, False)), _
UCase(MyZnak & trans("Количество частей без кавычек", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Отмена", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Ок", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Повторить", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Да", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Нет", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Прервать", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Пропустить", False, False, False, False)), _
UCase(MyZnak & trans("Была нажата Справка", False, False, False, False)), _
UCase(MyZnak & trans("День месяца", False, False, False, False)), _
UCase(MyZnak & trans("День года", False, False, False, False)), _
UCase(MyZnak & trans("День в неделе", False, False, False, False)), _
UCase(MyZnak & trans("Час", False, False, False, False)), _
UCase(MyZnak & trans("Минута", False, False, False, False)), _
UCase(MyZnak & trans("Секунда", False, False, False, False)), _
UCase(MyZnak & trans("Квартал", False, False, False, False)), _
UCase(MyZnak & trans("Неделя в году", False, False, False, False)), _
UCase(MyZnak & trans("Год", False, False, False, False)), _
UCase(MyZnak & trans("Месяц", False, False, False, False)), _
UCase(MyZnak & trans("Секунд всего в дате", False, False, False, False)), _
UCase(MyZnak & trans("Дней в месяце", False, False, False, False)), _
UCase(MyZnak & trans("Сейчас", False, False, False, False)), _
UCase(MyZnak & trans("Сегодня", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить дни", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить часы", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить минуты", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить секунды", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить кварталы", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить недели", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить годы", False, False, False, False)), _
UCase(MyZnak & trans("Прибавить месяцы", False, False, False, False)), _
UCase(MyZnak & trans("Разница в днях", False, False, False, False)), _
UCase(MyZnak & trans("Разница в часах", False, False, False, False)), _
UCase(MyZnak & trans("Разница в минутах", False, False, False, False)), _
UCase(MyZnak & trans("Разница в секундах", False, False, False, False)), _
UCase(MyZnak & trans("Разница в кварталах", False, False, False, False)), _
UCase(MyZnak & trans("Разница в неделях", False, False, False, False)), _
UCase(MyZnak & trans("Разница в годах", False, False, False, False)), _
UCase(MyZnak & trans("Разница в месяцах", False, False, False, False)), _
UCase(MyZnak & trans("День недели", False, False, False, False)), _
UCase(MyZnak & trans("Название месяца", False, False, False, False)), _
UCase(MyZnak & trans("Дата в определенном формате", False, False, False, False)), _
UCase(trans("Найти номер записи", False, False, False, False)), _
UCase(MyZnak & trans("Текст состоит из", False, False, False, False)), _
UCase(MyZnak & trans("Текст есть число", False, False, False, False)), _
UCase(MyZnak & trans("Текст есть цифры", False, False, False, False)), _
UCase(MyZnak & trans("Определить размер файла", False, False, False, False)), _
UCase(MyZnak & trans("Открыть файл", False, False, False, False)), _
UCase(MyZnak & trans("Выполнить с результатом", False, False, False, False)), _
UCase(MyZnak & trans("Зашифровать текст", False, False, False, False)), _
UCase(MyZnak & trans("Расшифровать текст", False, False, False, False)), _
UCase(MyZnak & trans("Количество файлов", False, False, False, False)), _
UCase(MyZnak & trans("Количество папок", False, False, False, False)), _
UCase(MyZnak & trans("Выполнить с результатом", False, False, False, False)), _
UCase(MyZnak & trans("Процессы системы", False, False, False, False)), _
UCase(MyZnak & trans("Окна системы", False, False, False, False)), _
UCase(MyZnak & trans("Скриншот", False, False, False, False)), _
UCase(MyZnak & trans("Скриншот объекта", False, False, False, False)), _
UCase(trans("Наличие соединения", False, False, False, False)), _
UCase(trans("Имена клиентов", False, False, False, False)), _
UCase(trans("Ip клиентов", False, False, False, False)), _
UCase(trans("Ip клиента", False, False, False, False)), _
UCase(trans("Длинна содержимого", False, False, False, False)), _
UCase(trans("Код результата", False, False, False, False)), _
UCase(trans("Заголовки запроса", False, False, False, False)), _
UCase(trans("Ассоциированый принятый файл", False, False, False, False)), _
UCase(trans("Поиск в таблице", False, False, False, False)), _
UCase(trans("Поиск в выделеных ячейках", False, False, False, False))}

        ' Uppercases with the String.ToUpper instance method instead of UCase. For a non-null
        ' result this gives the same current-culture uppercasing. It would throw
        ' NullReferenceException if trans ever returned Nothing, while UCase accepts Nothing. Most
        ' of these entries also appear unprefixed in ReadOnlyProps, for example "Строка",
        ' "Символ", "Найти номер записи", "Ip клиента" and "Поиск в таблице". "Запись по номеру"
        ' and the two activation-key entries appear only here. A name can therefore sit in one of
        ' the two tables, in both, or in neither. None of these entries carries the MyZnak prefix.
        MayChangeProps = New String() { _
          trans("Номер символа по координатам", False, False, False, False).ToUpper, _
trans("Номер первого символа строки", False, False, False, False).ToUpper, _
trans("Номер первого символа текущей строки", False, False, False, False).ToUpper, _
trans("Номер строки по номеру символа", False, False, False, False).ToUpper, _
trans("X по номеру символа", False, False, False, False).ToUpper, _
trans("Y по номеру символа", False, False, False, False).ToUpper, _
trans("Строка", False, False, False, False).ToUpper, _
trans("Символ", False, False, False, False).ToUpper, _
trans("Запись по номеру", False, False, False, False).ToUpper, _
trans("Найти номер записи", False, False, False, False).ToUpper, _
trans("Ключ активации выдать", False, False, False, False).ToUpper, _
trans("Ключ активации проверить", False, False, False, False).ToUpper, _
trans("Ip клиента", False, False, False, False).ToUpper, _
trans("Поиск в таблице", False, False, False, False).ToUpper, _
trans("Поиск в выделеных ячейках", False, False, False, False).ToUpper _
      }

        ' Lists names of argument kinds rather than values. They include sort direction, selection
        ' area, message-box buttons and type, database type, list position, text encoding,
        ' comma-separated row and column numbers, file type, waiting for a download, case
        ' sensitivity, whole-word matching, the screenshot target and active-window-only. All are
        ' unprefixed and stored uppercased like the other tables, so the earlier rule for exact
        ' comparison applies here too.
        ArgTypes = New String() { _
UCase(trans("Сортировать по возрастанию", False, False, False, False)), _
UCase(trans("Область выборки", False, False, False, False)), _
UCase(trans("Кнопки сообщения", False, False, False, False)), _
UCase(trans("Тип сообщения", False, False, False, False)), _
UCase(trans("Тип базы данных", False, False, False, False)), _
UCase(trans("Место для записи в списке", False, False, False, False)), _
UCase(trans("Кодировка текста", False, False, False, False)), _
UCase(trans("Показать в окне", False, False, False, False)), _
UCase(trans("Номера строк через запятую", False, False, False, False)), _
UCase(trans("Номера столбцов через запятую", False, False, False, False)), _
UCase(trans("Тип файла", False, False, False, False)), _
UCase(trans("Ждать пока скачается", False, False, False, False)), _
UCase(trans("C учетом регистра", False, False, False, False)), _
UCase(trans("Слово целиком", False, False, False, False)), _
UCase(trans("Объект съемки", False, False, False, False)), _
UCase(trans("Только активное окно", False, False, False, False))}

        ' Holds exactly four MyZnak-prefixed entries, all starting with "Отменить": cancelling a
        ' move, input, opening in a new window, or an event in general. None of the four strings
        ' appears in ReadOnlyProps, so these prefixed names are kept separate from the prefixed
        ' read-only ones.
        SobytsNotReadOnly = New String() { _
        UCase(MyZnak & trans("Отменить перемещение", False, False, False, False)), _
        UCase(MyZnak & trans("Отменить ввод", False, False, False, False)), _
        UCase(MyZnak & trans("Отменить в новом окне", False, False, False, False)), _
        UCase(MyZnak & trans("Отменить событие", False, False, False, False))}

        ' Holds names describing the current selection in rich text. These cover the selected RTF,
        ' alignment, background and text colour, first-line, left and right indents, bullet,
        ' vertical offset, and font face, size, bold, italic, underline, strikeout and protection.
        ' Two trial and activation flags are added at the end. None of these entries appears in
        ' ReadOnlyProps. All are unprefixed and stored uppercased through UCase, like
        ' ReadOnlyProps, ArgTypes and SobytsNotReadOnly.
        NoSaveProps = New String() {UCase(trans("Выделенный RTF", False, False, False, False)), _
        UCase(trans("Выделенное положение текста", False, False, False, False)), _
        UCase(trans("Выделенный задний фон", False, False, False, False)), _
        UCase(trans("Выделенный цвет текста", False, False, False, False)), _
        UCase(trans("Выделенный размер красной строки", False, False, False, False)), _
        UCase(trans("Выделенный отступ слева", False, False, False, False)), _
        UCase(trans("Выделенный отступ справа", False, False, False, False)), _
        UCase(trans("Выделенный имеет маркер", False, False, False, False)), _
        UCase(trans("Выделенное вертикальное смещение", False, False, False, False)), _
        UCase(trans("Выделенный шрифт размер", False, False, False, False)), _
        UCase(trans("Выделенный шрифт", False, False, False, False)), _
        UCase(trans("Выделенный шрифт жирный", False, False, False, False)), _
        UCase(trans("Выделенный шрифт курсив", False, False, False, False)), _
        UCase(trans("Выделенный шрифт подчеркнутый", False, False, False, False)), _
        UCase(trans("Выделенный шрифт зачеркнутый", False, False, False, False)), _
        UCase(trans("Выделенный текст заблокирован", False, False, False, False)), _
         UCase(trans("Триальный период запущен", False, False, False, False)), _
        UCase(trans("Активирована", False, False, False, False))}

    End Sub


End Module
