' Classifies a property name, spelled the way the program's translated vocabulary spells it, into
' one of ten value categories, such as text, yes/no, picture, file, colour, number or popup menu.
' GetTypeProperty uppercases the incoming name and compares it with fixed lists of Russian keys,
' each passed through trans and uppercased. It tests the lists in a fixed order until one contains
' the name. The result is that list's translated category label, or the uppercased input when no
' list holds it. Keys written with the MyZnak prefix match only an input that begins with MyZnak.
Partial Module Props
    ''' <summary>
    ''' Takes one property name and returns a category string. It keeps no state of its own and
    ''' reads only trans, UCase and MyZnak, so the same input gives the same answer as long as those
    ''' give the same values. The parameter is ByVal, so reassigning prop below changes only the
    ''' local copy and leaves the caller's string untouched. An unknown name is not reported as an
    ''' error: it comes back changed only in letter case, so callers tell categories apart by
    ''' comparing the result with the translated labels.
    ''' </summary>
    Public Function GetTypeProperty(ByVal prop As String) As String
        ' Both the input and every key below go through UCase, so the match ignores letter case.
        ' Whatever string trans gives for "Ширина", that string typed in lower case or in upper
        ' case becomes the same uppercased text and meets the key in the number list. Because of
        ' this line, an unmatched name is returned in its uppercased form rather than as passed
        ' in. MyZnak is joined to some keys without UCase, so those keys match only when the
        ' uppercased input begins with the prefix exactly as MyZnak holds it.
        prop = UCase(prop)
        ' This first list holds names whose values are treated as text: captions, strings, links,
        ' file and folder names, network addresses and ports, request data, and the results of
        ' text operations such as splitting, replacing or trimming. Every operand of a VB Or is
        ' evaluated, so all 116 trans and UCase pairs in this condition run on each call, even
        ' after one comparison is already true. The same holds for each later condition that is
        ' reached. Prefixed entries need MyZnak on the input, followed by the uppercased key.
        If prop = UCase(trans("Текст", False, False, False, False)) Or
            prop = UCase(trans("Имя", False, False, False, False)) Or
            prop = UCase(trans("Вспомогательное поле", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Время создания", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Время доступа", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Время изменения", False, False, False, False)) Or
            prop = UCase(trans("Длительность время", False, False, False, False)) Or
            prop = UCase(trans("Проигралось времени", False, False, False, False)) Or
            prop = UCase(trans("Строка", False, False, False, False)) Or
            prop = UCase(trans("Символ", False, False, False, False)) Or
            prop = UCase(trans("Выделенный текст", False, False, False, False)) Or
            prop = UCase(trans("Символ пароля", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Значение реестра", False, False, False, False)) Or
            prop = UCase(trans("Всплывающая подсказка", False, False, False, False)) Or
            prop = UCase(trans("Текст страницы", False, False, False, False)) Or
            prop = UCase(trans("Заголовок страницы", False, False, False, False)) Or
            prop = UCase(trans("Тип страницы", False, False, False, False)) Or
            prop = UCase(trans("Куки", False, False, False, False)) Or
            prop = UCase(trans("Статусная строка", False, False, False, False)) Or
            prop = UCase(trans("Ссылка", False, False, False, False)) Or
            prop = UCase(trans("Значение", False, False, False, False)) Or
            prop = UCase(trans("Столбцы", False, False, False, False)) Or
            prop = UCase(trans("Строки", False, False, False, False)) Or
            prop = UCase(trans("Номера выделенных строк", False, False, False, False)) Or
            prop = UCase(trans("Номера выделенных столбцов", False, False, False, False)) Or
            prop = UCase(trans("Значение ячейки", False, False, False, False)) Or
            prop = UCase(trans("Значение по координатам", False, False, False, False)) Or
            prop = UCase(trans("Записи списка", False, False, False, False)) Or
            prop = UCase(trans("Выделенная запись", False, False, False, False)) Or
            prop = UCase(trans("Запись по номеру", False, False, False, False)) Or
            prop = UCase(trans("Ссылка надписи", False, False, False, False)) Or
            prop = UCase(trans("Номера отмеченых записей", False, False, False, False)) Or
            prop = UCase(trans("Отмеченные записи", False, False, False, False)) Or
            prop = UCase(trans("Номера выделенных записей", False, False, False, False)) Or
            prop = UCase(trans("Выделенные записи", False, False, False, False)) Or
            prop = UCase(trans("RTF код документа", False, False, False, False)) Or
            prop = UCase(trans("Выделенный RTF", False, False, False, False)) Or
            prop = UCase(trans("Надпись в окне", False, False, False, False)) Or
            prop = UCase(trans("Выбранная папка", False, False, False, False)) Or
            prop = UCase(trans("Добавлять расширение файлу", False, False, False, False)) Or
            prop = UCase(trans("Имя файла", False, False, False, False)) Or
            prop = UCase(trans("Фильтр файлов", False, False, False, False)) Or
            prop = UCase(trans("Выделенный RTF", False, False, False, False)) Or
            prop = UCase(trans("Начальная папка", False, False, False, False)) Or
            prop = UCase(trans("Заголовок", False, False, False, False)) Or
            prop = UCase(trans("Текст на печать", False, False, False, False)) Or
            prop = UCase(trans("Родительское меню", False, False, False, False)) Or
            prop = UCase(trans("Родительский пункт", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Символ по номеру", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Разбить на части", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Взять кусок текста", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Кавычки убрать", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Кавычками обособить", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Разбить на части без кавычек", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Строка по номеру", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Вставить символы в текст", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Удалить кусок текста", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Заменить", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Заменить все", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Сделать буквы прописными", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Сделать буквы заглавными", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Убрать пробелы", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Убрать пробелы в начале", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Убрать пробелы в конце", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Процессы системы", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Окна системы", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Окно в фокусе", False, False, False, False)) Or
            prop = UCase(trans("Тип", False, False, False, False)) Or
            prop = UCase(trans("Подсказка", False, False, False, False)) Or
            prop = UCase(trans("Выбранная дата", False, False, False, False)) Or
            prop = UCase(trans("Формат даты по выбору", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Время", False, False, False, False)) Or
            prop = UCase(trans("Текст кнопки", False, False, False, False)) Or
            prop = UCase(trans("Сообщение успешной активации", False, False, False, False)) Or
            prop = UCase(trans("Сообщение неудачной активации", False, False, False, False)) Or
            prop = UCase(trans("ID пользователя", False, False, False, False)) Or
            prop = UCase(trans("ID программы", False, False, False, False)) Or
            prop = UCase(trans("ID в реестре", False, False, False, False)) Or
            prop = UCase(trans("Ключ шифрования", False, False, False, False)) Or
            prop = UCase(trans("KeyEncryption", False, False, False, False)) Or
            prop = UCase(trans("Примечание", False, False, False, False)) Or
            prop = UCase(trans("Текст поля", False, False, False, False)) Or
            prop = UCase(trans("Обозначение команд", False, False, False, False)) Or
            prop = UCase(trans("Принятая команда", False, False, False, False)) Or
            prop = UCase(trans("Принятый текст", False, False, False, False)) Or
            prop = UCase(trans("IP для соединения", False, False, False, False)) Or
            prop = UCase(trans("Имя в сети", False, False, False, False)) Or
            prop = UCase(trans("Принятый файл", False, False, False, False)) Or
            prop = UCase(trans("Порт для соединения", False, False, False, False)) Or
            prop = UCase(trans("Папка для загрузок", False, False, False, False)) Or
            prop = UCase(trans("Имена клиентов", False, False, False, False)) Or
            prop = UCase(trans("Текст поля ввода", False, False, False, False)) Or
            prop = UCase(trans("Текст поля лога", False, False, False, False)) Or
            prop = UCase(trans("Ip клиентов", False, False, False, False)) Or
            prop = UCase(trans("Ip клиента", False, False, False, False)) Or
            prop = UCase(trans("Отправленная команда", False, False, False, False)) Or
            prop = UCase(trans("Отправленый файл", False, False, False, False)) Or
            prop = UCase(trans("Отправленый текст", False, False, False, False)) Or
            prop = UCase(trans("Ссылка запроса", False, False, False, False)) Or
            prop = UCase(trans("Ссылка откуда пришли", False, False, False, False)) Or
            prop = UCase(trans("Ссылка перенаправления", False, False, False, False)) Or
            prop = UCase(trans("Тип браузера", False, False, False, False)) Or
            prop = UCase(trans("Принимать", False, False, False, False)) Or
            prop = UCase(trans("Прокси IP", False, False, False, False)) Or
            prop = UCase(trans("Прокси порт", False, False, False, False)) Or
            prop = UCase(trans("Кодировка страницы", False, False, False, False)) Or
            prop = UCase(trans("Язык страницы", False, False, False, False)) Or
            prop = UCase(trans("Содержимое запроса", False, False, False, False)) Or
            prop = UCase(trans("Куки запросов", False, False, False, False)) Or
            prop = UCase(trans("Результат запроса", False, False, False, False)) Or
            prop = UCase(trans("Ассоциированый принятый файл", False, False, False, False)) Or
            prop = UCase(trans("Значение выделеных ячеек", False, False, False, False)) Or
            prop = UCase(trans("Поиск в таблице", False, False, False, False)) Or
            prop = UCase(trans("Поиск в выделеных", False, False, False, False)) Or
            prop = UCase(trans("Ширина столбцов", False, False, False, False)) Or
            prop = UCase(trans("Вышина строк", False, False, False, False)) Then
            ' The label is trans("Текст") without UCase, so the caller receives it in whatever
            ' letter case trans gives, even though inputs were matched in upper case. Assigning
            ' here ends the chain, because an ElseIf condition is evaluated only while every
            ' earlier condition was false. A name found in this list is therefore reported as text
            ' even if a later list held the same translated key. "Текст" is both an entry of the
            ' list and the label, so the property named by that key maps to its own translated
            ' name.
            prop = trans("Текст", False, False, False, False)
        ElseIf prop = UCase(trans("Главная форма", False, False, False, False)) Or
            prop = UCase(trans("Запретить закрытие", False, False, False, False)) Or
            prop = UCase(trans("АвтоТроеточие", False, False, False, False)) Or
            prop = UCase(trans("Работает", False, False, False, False)) Or
            prop = UCase(trans("Видимый", False, False, False, False)) Or
            prop = UCase(trans("Шрифт жирный", False, False, False, False)) Or
            prop = UCase(trans("Шрифт курсив", False, False, False, False)) Or
            prop = UCase(trans("Шрифт зачеркнутый", False, False, False, False)) Or
            prop = UCase(trans("Шрифт подчеркнутый", False, False, False, False)) Or
            prop = UCase(trans("Прокрутка1", False, False, False, False)) Or
            prop = UCase(trans("Прокрутка", False, False, False, False)) Or
            prop = UCase(trans("Прокрутка2", False, False, False, False)) Or
            prop = UCase(trans("Фиксированный разделитель", False, False, False, False)) Or
            prop = UCase(trans("Панель1 скрыта", False, False, False, False)) Or
            prop = UCase(trans("Панель2 скрыта", False, False, False, False)) Or
            prop = UCase(trans("В фокусе", False, False, False, False)) Or
            prop = UCase(trans("ТабСтоп", False, False, False, False)) Or
            prop = UCase(trans("Скрывать выделение", False, False, False, False)) Or
            prop = UCase(trans("Многострочность", False, False, False, False)) Or
            prop = UCase(trans("Только для чтения", False, False, False, False)) Or
            prop = UCase(trans("Перенос по словам", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Отменить перемещение", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Отменить в новом окне", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Отменить событие", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Отменить ввод", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Только для чтения", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Скрытый", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Архивный", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Папка", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Зашифрованный", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Не индексируется", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Системный", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Временный", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Существует файл", False, False, False, False)) Or
            prop = UCase(trans("Проигрывается", False, False, False, False)) Or
            prop = UCase(trans("Звук отключен", False, False, False, False)) Or
            prop = UCase(trans("Отмечено", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Нажат альт", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Нажат шифт", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Нажат контрол", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Нажата мыши левая", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Нажата мыши правая", False, False, False, False)) Or
            prop = UCase(trans("Вращается колесико", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Ключ существует", False, False, False, False)) Or
            prop = UCase(trans("Папка существует", False, False, False, False)) Or
            prop = UCase(trans("Расположен слева", False, False, False, False)) Or
            prop = UCase(trans("Показывать подсказку", False, False, False, False)) Or
            prop = UCase(trans("Отметка по клику", False, False, False, False)) Or
            prop = UCase(trans("Рисунок растянут", False, False, False, False)) Or
            prop = UCase(trans("Отображать горячие клавиши", False, False, False, False)) Or
            prop = UCase(trans("Переходить по сссылкам", False, False, False, False)) Or
            prop = UCase(trans("Разрешить перетаскивания", False, False, False, False)) Or
            prop = UCase(trans("Назад возможно", False, False, False, False)) Or
            prop = UCase(trans("Вперед возможно", False, False, False, False)) Or
            prop = UCase(trans("Браузер занят", False, False, False, False)) Or
            prop = UCase(trans("Браузер offline", False, False, False, False)) Or
            prop = UCase(trans("Всплывающее меню браузера", False, False, False, False)) Or
            prop = UCase(trans("Отображать ошибки сценариев", False, False, False, False)) Or
            prop = UCase(trans("Полосы прокрутки активны", False, False, False, False)) Or
            prop = UCase(trans("Горячие клавиши работают", False, False, False, False)) Or
            prop = UCase(trans("Оконные кнопки и меню", False, False, False, False)) Or
            prop = UCase(trans("Показывать иконку", False, False, False, False)) Or
            prop = UCase(trans("Отображать в панели задач", False, False, False, False)) Or
            prop = UCase(trans("Поверх всех окон", False, False, False, False)) Or
            prop = UCase(trans("Позволить добавлять строки", False, False, False, False)) Or
            prop = UCase(trans("Позволить удалять строки", False, False, False, False)) Or
            prop = UCase(trans("Позволить переставлять столбцы", False, False, False, False)) Or
            prop = UCase(trans("Позволить растягивать столбцы", False, False, False, False)) Or
            prop = UCase(trans("Позволить растягивать строки", False, False, False, False)) Or
            prop = UCase(trans("Отображать заголовки столбцов", False, False, False, False)) Or
            prop = UCase(trans("Выбор нескольких ячеек", False, False, False, False)) Or
            prop = UCase(trans("Только для чтения таблица", False, False, False, False)) Or
            prop = UCase(trans("Ячейка выделена", False, False, False, False)) Or
            prop = UCase(trans("Строка только для чтения", False, False, False, False)) Or
            prop = UCase(trans("Столбец только для чтения", False, False, False, False)) Or
            prop = UCase(trans("Ячейка только для чтения", False, False, False, False)) Or
            prop = UCase(trans("Сортировать по возрастанию", False, False, False, False)) Or
            prop = UCase(trans("Выбор нескольких записей", False, False, False, False)) Or
            prop = UCase(trans("Список упрощенный", False, False, False, False)) Or
            prop = UCase(trans("Сортирован список", False, False, False, False)) Or
            prop = UCase(trans("Список раскрыт", False, False, False, False)) Or
            prop = UCase(trans("Позволить выбирать записи", False, False, False, False)) Or
            prop = UCase(trans("Горизонтальная прокрутка", False, False, False, False)) Or
            prop = UCase(trans("Многоколонность", False, False, False, False)) Or
            prop = UCase(trans("Ссылка посещена", False, False, False, False)) Or
            prop = UCase(trans("Ссылка рабочая", False, False, False, False)) Or
            prop = UCase(trans("Переходить в интернет по ссылке", False, False, False, False)) Or
            prop = UCase(trans("Подсвечивать ссылки", False, False, False, False)) Or
            prop = UCase(trans("Позволить перенос выделенного", False, False, False, False)) Or
            prop = UCase(trans("Выделенный имеет маркер", False, False, False, False)) Or
            prop = UCase(trans("Выделенный шрифт жирный", False, False, False, False)) Or
            prop = UCase(trans("Выделенный шрифт курсив", False, False, False, False)) Or
            prop = UCase(trans("Выделенный шрифт подчеркнутый", False, False, False, False)) Or
            prop = UCase(trans("Выделенный шрифт зачеркнутый", False, False, False, False)) Or
            prop = UCase(trans("Выделенный текст заблокирован", False, False, False, False)) Or
            prop = UCase(trans("Была нажата отмена", False, False, False, False)) Or
            prop = UCase(trans("Позволить выбирать цвет", False, False, False, False)) Or
            prop = UCase(trans("Позволить выбирать подчеркивания", False, False, False, False)) Or
            prop = UCase(trans("Проверять наличие файла", False, False, False, False)) Or
            prop = UCase(trans("Проверять наличие папки", False, False, False, False)) Or
            prop = UCase(trans("Выбор нескольких файлов", False, False, False, False)) Or
            prop = UCase(trans("Таблица в центре", False, False, False, False)) Or
            prop = UCase(trans("Отображать специальный столбец", False, False, False, False)) Or
            prop = UCase(trans("Кнопки вверх вниз", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Сравнить тексты", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Текст содержит", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Текст не содержит", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Отмена", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Ок", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Повторить", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Да", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Нет", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Прервать", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Пропустить", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Была нажата Справка", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Текст состоит из", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Текст есть число", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Текст есть цифры", False, False, False, False)) Or
            prop = UCase(trans("Активирована", False, False, False, False)) Or
            prop = UCase(trans("Показать в окне", False, False, False, False)) Or
            prop = UCase(trans("Триальный период запущен", False, False, False, False)) Or
            prop = UCase(trans("Отображать в трее", False, False, False, False)) Or
            prop = UCase(trans("Добавить в автозагрузку", False, False, False, False)) Or
            prop = UCase(trans("Разрешить запуск копий", False, False, False, False)) Or
            prop = UCase(trans("Файл отправляется", False, False, False, False)) Or
            prop = UCase(trans("Скрыть отправку файлов", False, False, False, False)) Or
            prop = UCase(trans("Скрыть отправку текста", False, False, False, False)) Or
            prop = UCase(trans("Скрыть список", False, False, False, False)) Or
            prop = UCase(trans("Скрыть отправку текста", False, False, False, False)) Or
            prop = UCase(trans("Удерживать соединение", False, False, False, False)) Or
            prop = UCase(trans("Автоматически перенаправляться", False, False, False, False)) Or
            prop = UCase(trans("Скачивается файл", False, False, False, False)) Or
            prop = UCase(trans("Скачка пауза", False, False, False, False)) Or
            prop = UCase(trans("Ждать пока скачается", False, False, False, False)) Or
            prop = UCase(trans("Справа налево", False, False, False, False)) Or
            prop = UCase(trans("Запретить минимизировать", False, False, False, False)) Or
            prop = UCase(trans("Запретить разворачивать", False, False, False, False)) Or
            prop = UCase(trans("C учетом регистра", False, False, False, False)) Or
            prop = UCase(trans("Слово целиком", False, False, False, False)) Or
            prop = UCase(trans("Только активное окно", False, False, False, False)) Or
            prop = UCase(trans("На весь экран", False, False, False, False)) Then
            ' This second list holds yes/no flags: visibility, enabled state, font styles,
            ' read-only modes, file attributes, pressed keys and mouse buttons, which dialog
            ' button was pressed, and text tests such as "contains" or "is a number". It is tested
            ' only after the whole text list failed, so a flag costs 116 comparisons before its
            ' own 141 are evaluated. The key "ДаНет" is not itself an entry here, so a property
            ' with that bare name does not land in this branch. Some keys appear both bare and
            ' with MyZnak, and both spellings give the same label.
            prop = trans("ДаНет", False, False, False, False)
        ElseIf prop = UCase(trans("Фоновой рисунок", False, False, False, False)) Or
            prop = UCase(trans("Фоновой рисунок1", False, False, False, False)) Or
            prop = UCase(trans("Фоновой рисунок2", False, False, False, False)) Or
            prop = UCase(trans("Рисунок", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Рисунок рабочего стола", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Рисунок буфера обмена", False, False, False, False)) Or
            prop = UCase(trans("Иконка", False, False, False, False)) Or
            prop = UCase(trans("Рисунок на печать", False, False, False, False)) Then
            ' This third list covers pictures: the background images, the control's own picture,
            ' the icon, the picture to print and, with the MyZnak prefix, the desktop and
            ' clipboard pictures. The key "Рисунок" is both an entry and the label, so that
            ' property maps to its own translated name. Its eight comparisons run only after the
            ' text and yes/no conditions both failed. A picture property therefore passes through
            ' 257 comparisons (116 plus 141) before these are checked.
            prop = trans("Рисунок", False, False, False, False)
        ElseIf prop = UCase(trans("Файл проигрывания", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Заставка", False, False, False, False)) Then
            ' This fourth list has only two keys: the file to play and, with the MyZnak prefix,
            ' "Заставка". Both map to the label "Файл". That label is not a key here, so an input
            ' equal to the bare name "Файл" is not matched by this branch. An input reaching this
            ' test has already failed 265 comparisons in the three earlier lists, all of which ran
            ' in full because Or does not stop early.
            prop = trans("Файл", False, False, False, False)
        ElseIf prop = UCase(trans("Цвет", False, False, False, False)) Or
            prop = UCase(trans("Цвет1", False, False, False, False)) Or
            prop = UCase(trans("Цвет2", False, False, False, False)) Or
            prop = UCase(trans("Цвет шрифта", False, False, False, False)) Or
            prop = UCase(trans("Прозрачный цвет рисунка", False, False, False, False)) Or
            prop = UCase(trans("Прозрачный цвет", False, False, False, False)) Or
            prop = UCase(trans("Цвет сетки", False, False, False, False)) Or
            prop = UCase(trans("Цвет фона ячеек", False, False, False, False)) Or
            prop = UCase(trans("Цвет фона выделенных ячеек", False, False, False, False)) Or
            prop = UCase(trans("Цвет шрифта ячеек", False, False, False, False)) Or
            prop = UCase(trans("Цвет шрифта выделенных ячеек", False, False, False, False)) Or
            prop = UCase(trans("Цвет активной ссылки", False, False, False, False)) Or
            prop = UCase(trans("Цвет нерабочей ссылки", False, False, False, False)) Or
            prop = UCase(trans("Цвет ссылки", False, False, False, False)) Or
            prop = UCase(trans("Цвет посещенной ссылки", False, False, False, False)) Or
            prop = UCase(trans("Выделенный задний фон", False, False, False, False)) Or
            prop = UCase(trans("Выделенный цвет текста", False, False, False, False)) Or
            prop = UCase(trans("Выбранный цвет", False, False, False, False)) Then
            ' This fifth list covers colours: of the control and its font, of the grid, cells and
            ' selected cells, of links in their different states, of the selection background and
            ' text, the transparent colours, and the chosen colour. "Цвет" is also the label, so
            ' that property is returned under its own translated name. Numbered variants such as
            ' "Цвет1" and "Цвет2" are separate keys that all collapse into one colour category.
            ' The result alone does not say which of them was asked about, so a caller that needs
            ' this must keep the original name.
            prop = trans("Цвет", False, False, False, False)
        ElseIf prop = UCase(trans("X", False, False, False, False)) Or
            prop = UCase(trans("Y", False, False, False, False)) Or
            prop = UCase(trans("Номер", False, False, False, False)) Or
            prop = UCase(trans("Максимальная ширина", False, False, False, False)) Or
            prop = UCase(trans("Максимальная вышина", False, False, False, False)) Or
            prop = UCase(trans("Минимальная ширина", False, False, False, False)) Or
            prop = UCase(trans("Минимальная вышина", False, False, False, False)) Or
            prop = UCase(trans("Поле слева", False, False, False, False)) Or
            prop = UCase(trans("Поле сверху", False, False, False, False)) Or
            prop = UCase(trans("Поле справа", False, False, False, False)) Or
            prop = UCase(trans("Поле снизу", False, False, False, False)) Or
            prop = UCase(trans("Ширина разделителя", False, False, False, False)) Or
            prop = UCase(trans("Расстояние разделителя", False, False, False, False)) Or
            prop = UCase(trans("Инкремент разделителя", False, False, False, False)) Or
            prop = UCase(trans("Панель1 минимум", False, False, False, False)) Or
            prop = UCase(trans("Панель2 минимум", False, False, False, False)) Or
            prop = UCase(trans("Ширина", False, False, False, False)) Or
            prop = UCase(trans("Вышина", False, False, False, False)) Or
            prop = UCase(trans("ТабНомер", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Частота экрана", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Качество цветопередачи", False, False, False, False)) Or
            prop = UCase(trans("Громкость", False, False, False, False)) Or
            prop = UCase(trans("Баланс", False, False, False, False)) Or
            prop = UCase(trans("Скорость", False, False, False, False)) Or
            prop = UCase(trans("Длительность общая", False, False, False, False)) Or
            prop = UCase(trans("Позиция проигрывания", False, False, False, False)) Or
            prop = UCase(trans("Оригинальная вышина", False, False, False, False)) Or
            prop = UCase(trans("Оригинальная ширина", False, False, False, False)) Or
            prop = UCase(trans("Максимальная длинна", False, False, False, False)) Or
            prop = UCase(trans("Начало выделения", False, False, False, False)) Or
            prop = UCase(trans("Номер символа по координатам", False, False, False, False)) Or
            prop = UCase(trans("Номер первого символа строки", False, False, False, False)) Or
            prop = UCase(trans("Номер первого символа текущей строки", False, False, False, False)) Or
            prop = UCase(trans("Номер строки по номеру символа", False, False, False, False)) Or
            prop = UCase(trans("Длинна выделения", False, False, False, False)) Or
            prop = UCase(trans("X по номеру символа", False, False, False, False)) Or
            prop = UCase(trans("Y по номеру символа", False, False, False, False)) Or
            prop = UCase(trans("Количество строк", False, False, False, False)) Or
            prop = UCase(trans("Количество символов", False, False, False, False)) Or
            prop = UCase(trans("Оригинальная вышина", False, False, False, False)) Or
            prop = UCase(trans("Оригинальная ширина", False, False, False, False)) Or
            prop = UCase(trans("Оригинальная вышина", False, False, False, False)) Or
            prop = UCase(trans("Оригинальная ширина", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Мышь X", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Мышь Y", False, False, False, False)) Or
            prop = UCase(trans("Прокрутка минимальная ширина", False, False, False, False)) Or
            prop = UCase(trans("Прокрутка минимальная вышина", False, False, False, False)) Or
            prop = UCase(trans("Прокручено по X", False, False, False, False)) Or
            prop = UCase(trans("Прокручено по Y", False, False, False, False)) Or
            prop = UCase(trans("Высота заголовка", False, False, False, False)) Or
            prop = UCase(trans("Прозрачность", False, False, False, False)) Or
            prop = UCase(trans("Номер выделенной закладки", False, False, False, False)) Or
            prop = UCase(trans("Позиция выделенной закладки", False, False, False, False)) Or
            prop = UCase(trans("Поле по горизонтали", False, False, False, False)) Or
            prop = UCase(trans("Поле по вертикали", False, False, False, False)) Or
            prop = UCase(trans("Вышина заголовков столбцов", False, False, False, False)) Or
            prop = UCase(trans("Ширина столбца", False, False, False, False)) Or
            prop = UCase(trans("Номер первой строки", False, False, False, False)) Or
            prop = UCase(trans("Номер последней строки", False, False, False, False)) Or
            prop = UCase(trans("Номер следующей строки", False, False, False, False)) Or
            prop = UCase(trans("Номер предыдущей строки", False, False, False, False)) Or
            prop = UCase(trans("Номер строки по координатам", False, False, False, False)) Or
            prop = UCase(trans("Номер столбца по координатам", False, False, False, False)) Or
            prop = UCase(trans("Количество строк таблицы", False, False, False, False)) Or
            prop = UCase(trans("Количество столбцов", False, False, False, False)) Or
            prop = UCase(trans("Высота раскрывающегося списка", False, False, False, False)) Or
            prop = UCase(trans("Ширина раскрывающегося списка", False, False, False, False)) Or
            prop = UCase(trans("Высота записей списка", False, False, False, False)) Or
            prop = UCase(trans("Количество раскрывающихся записей", False, False, False, False)) Or
            prop = UCase(trans("Номер выделенной записи", False, False, False, False)) Or
            prop = UCase(trans("Найти номер записи", False, False, False, False)) Or
            prop = UCase(trans("Количество записей", False, False, False, False)) Or
            prop = UCase(trans("Ширина колонок списка", False, False, False, False)) Or
            prop = UCase(trans("Начало ссылки", False, False, False, False)) Or
            prop = UCase(trans("Длинна ссылки", False, False, False, False)) Or
            prop = UCase(trans("Масштаб", False, False, False, False)) Or
            prop = UCase(trans("Выделенный размер красной строки", False, False, False, False)) Or
            prop = UCase(trans("Выделенный отступ слева", False, False, False, False)) Or
            prop = UCase(trans("Выделенный отступ справа", False, False, False, False)) Or
            prop = UCase(trans("Выделенное вертикальное смещение", False, False, False, False)) Or
            prop = UCase(trans("Номер фильтра", False, False, False, False)) Or
            prop = UCase(trans("Шрифт размер", False, False, False, False)) Or
            prop = UCase(trans("Выделенный Шрифт размер", False, False, False, False)) Or
            prop = UCase(trans("Интервал отсчета", False, False, False, False)) Or
            prop = UCase(trans("Прошло интервалов", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Поиск в тексте", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Поиск с учетом регистра", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Поиск в тексте с конца", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Поиск с регулярными выражениями", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Количество символов", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Количество частей текста", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Поиск без кавычек", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Количество строк", False, False, False, False)) Or
            prop = MyZnak & UCase(trans("Количество частей без кавычек", False, False, False, False)) Or
            prop = UCase(trans("Сдвиг большой", False, False, False, False)) Or
            prop = UCase(trans("Сдвиг малый", False, False, False, False)) Or
            prop = UCase(trans("Максимум", False, False, False, False)) Or
            prop = UCase(trans("Минимум", False, False, False, False)) Or
            prop = UCase(trans("Частота отметок", False, False, False, False)) Or
            prop = UCase(trans("Количество выделенных строк", False, False, False, False)) Or
            prop = UCase(trans("Количество выделенных столбцов", False, False, False, False)) Or
            prop = UCase(trans("Дней триала всего", False, False, False, False)) Or
            prop = UCase(trans("Дней триала осталось", False, False, False, False)) Or
            prop = UCase(trans("Таймаут", False, False, False, False)) Or
            prop = UCase(trans("Время задержки", False, False, False, False)) Or
            prop = UCase(trans("Размер буфера", False, False, False, False)) Or
            prop = UCase(trans("Скорость анимации", False, False, False, False)) Or
            prop = UCase(trans("Шаг загрузки", False, False, False, False)) Or
            prop = UCase(trans("Страница начала печати", False, False, False, False)) Or
            prop = UCase(trans("Страница конца печати", False, False, False, False)) Or
            prop = UCase(trans("Число копий", False, False, False, False)) Or
            prop = UCase(trans("Вышина строки", False, False, False, False)) Then
            ' This sixth list, the third longest, holds numeric values: coordinates, sizes and
            ' limits, margins, splitter settings, tab order, volume, balance and speed, selection
            ' start and length, counts of lines, characters, rows, columns and list entries, zoom,
            ' timer intervals, trial days, timeouts, buffer sizes and print page ranges. Its
            ' prefixed keys are searches and counts on text. "Количество символов" appears both
            ' bare and with MyZnak, so either spelling of the input counts as a number. Reaching
            ' this branch takes 285 failed comparisons before its own 112 are evaluated.
            prop = trans("Число", False, False, False, False)
        ElseIf prop = UCase(trans("Положение текста", False, False, False, False)) Or
            prop = UCase(trans("Положение рисунка", False, False, False, False)) Then
            ' This seventh list holds the text position and the picture position, both reported as
            ' "Положение", which is not itself a key here. These names are kept apart from
            ' "Расположение текста" at the end of the chain, which has its own label. The branch a
            ' key sits in is all that decides which of the two labels it receives. This test runs
            ' only after 397 comparisons have failed.
            prop = trans("Положение", False, False, False, False)
        ElseIf prop = UCase(trans("Всплывающее меню", False, False, False, False)) Or
            prop = UCase(trans("Всплывающее меню1", False, False, False, False)) Or
            prop = UCase(trans("Всплывающее меню2", False, False, False, False)) Or
            prop = UCase(trans("Вложенное всплывающее меню", False, False, False, False)) Then
            ' This eighth list holds popup menus, including the numbered variants and the nested
            ' popup menu. All are reported under the translated "Всплывающее меню", which is also
            ' the first key and so maps to itself. "Всплывающее меню браузера" is a separate key
            ' in the yes/no list and is caught there. That list is tested earlier, and = compares
            ' whole strings, not prefixes. Inputs reaching here have failed 399 comparisons.
            prop = trans("Всплывающее меню", False, False, False, False)
        ElseIf prop = MyZnak & UCase(trans("Тип ключа", False, False, False, False)) Then
            ' This is the only single-key branch. The input must be MyZnak followed by the
            ' uppercased "Тип ключа", and the label returned is the same key through trans, with
            ' neither the prefix nor UCase. This makes it the one branch where a prefixed name
            ' comes back as its own unprefixed translated form. The bare name without MyZnak is
            ' not tested here, and unless another list holds it, the final Return sends it back
            ' uppercased. 403 comparisons precede this one.
            prop = trans("Тип ключа", False, False, False, False)
        ElseIf prop = UCase(trans("Расположение текста", False, False, False, False)) Or
            prop = UCase(trans("Выделенное положение текста", False, False, False, False)) Then
            ' This last list holds the text layout and the layout of selected text, reported as
            ' "Расположение текста", which is also the first key and so maps to itself. As the
            ' final condition it is reached only after 404 comparisons have failed. A miss here
            ' ends the If chain without changing prop. A new category needs its own ElseIf, placed
            ' so that no earlier list already holds its keys. Otherwise, its keys are appended to
            ' an existing list and take that list's label.
            prop = trans("Расположение текста", False, False, False, False)
        End If
        ' prop now holds either one of the ten translated category labels or, when nothing
        ' matched, the caller's name uppercased by the first step. No flag or Nothing marks a
        ' miss, so a caller detects it only by the result matching none of the labels. An
        ' unmatched name costs all 406 comparisons, and each one calls trans and UCase, so calling
        ' this function in a loop repeats that whole cost for every name.
        Return prop
    End Function
End Module
