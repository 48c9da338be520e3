''' <summary>
''' Describes a label object to the rest of the program through three translated name lists: 42
''' properties, 4 methods and 19 events. The constructor passes the instance to
''' CreatePropertySobytsUp, sets Sobytia from SobytsUp, and then builds the control itself with
''' CreateObject. Field initializers run before the constructor body, so the lists are already
''' filled when CreatePropertySobytsUp receives the instance. The control is a runLb when isRun is
''' set and an Lb otherwise.
''' </summary>
Public Class Label : Inherits Objetus
    ''' <summary>
    ''' Each name goes through trans with all four flags False, once per instance at creation, so
    ''' the array holds whatever trans returns. PictureBoks keeps a shorter 28-entry list with no
    ''' text or font entries, so code reading these arrays cannot assume the same length or the same
    ''' positions across object kinds.
    ''' </summary>
    Public Propertys() As String = New String() {trans("Текст", False, False, False, False), _
                                                 trans("Имя", False, False, False, False), _
                                                 trans("Номер", False, False, False, False), _
                                                 trans("Привязка", False, False, False, False), _
                                                 trans("Цвет", False, False, False, False), _
                                                 trans("Фоновой рисунок", False, False, False, False), _
                                                 trans("АвтоТроеточие", False, False, False, False), _
                                                 trans("Всплывающее меню", False, False, False, False), _
                                                 trans("Стиль фона", False, False, False, False), _
                                                 trans("Курсор", False, False, False, False), _
                                                 trans("Растяжка", False, False, False, False), _
                                                 trans("Работает", False, False, False, False), _
                                                 trans("Стиль рамки", False, False, False, False), _
                                                 trans("Шрифт", False, False, False, False), _
                                                 trans("Шрифт жирный", False, False, False, False), _
                                                 trans("Шрифт курсив", False, False, False, False), _
                                                 trans("Шрифт подчеркнутый", False, False, False, False), _
                                                 trans("Шрифт зачеркнутый", False, False, False, False), _
                                                 trans("Цвет шрифта", False, False, False, False), _
                                                 trans("Рисунок", False, False, False, False), _
                                                 trans("Положение рисунка", False, False, False, False), _
                                                 trans("X", False, False, False, False), _
                                                 trans("Y", False, False, False, False), _
                                                 trans("Максимальная ширина", False, False, False, False), _
                                                 trans("Максимальная вышина", False, False, False, False), _
                                                 trans("Минимальная ширина", False, False, False, False), _
                                                 trans("Минимальная вышина", False, False, False, False), _
                                                 trans("Поле слева", False, False, False, False), _
                                                 trans("Поле сверху", False, False, False, False), _
                                                 trans("Поле справа", False, False, False, False), _
                                                 trans("Поле снизу", False, False, False, False), _
                                                 trans("Ширина", False, False, False, False), _
                                                 trans("Вышина", False, False, False, False), _
                                                 trans("ТабНомер", False, False, False, False), _
                                                 trans("ТабСтоп", False, False, False, False), _
                                                 trans("Вспомогательное поле", False, False, False, False), _
                                                 trans("Шрифт размер", False, False, False, False), _
                                                 trans("Положение текста", False, False, False, False), _
                                                 trans("Видимый", False, False, False, False), _
                                                 trans("В фокусе", False, False, False, False), _
                                                 trans("Тип", False, False, False, False), _
                                                 trans("Подсказка", False, False, False, False)}
    ''' <summary>
    ''' Holds the same four method names, in the same order, as the PictureBoks list.
    ''' </summary>
    Public Methods() As String = New String() {trans("Обновить", False, False, False, False), _
                                              trans("Получить фокус", False, False, False, False), _
                                              trans("Перенести наперед", False, False, False, False), _
                                              trans("Перенести назад", False, False, False, False)}
    ''' <summary>
    ''' PictureBoks has the same list without "Изменение текста". From "Прорисовка" onward, every
    ''' entry there sits one index earlier than it does here, so positions match only up to
    ''' "Создание".
    ''' </summary>
    Public Sobyts() As String = New String() {trans("Клик", False, False, False, False), _
                                              trans("Нажатие кнопки мыши", False, False, False, False), _
                                              trans("Отжатие кнопки мыши", False, False, False, False), _
                                              trans("Движение курсора", False, False, False, False), _
                                              trans("Наведение курсора", False, False, False, False), _
                                              trans("Отведение курсора", False, False, False, False), _
                                              trans("Курсор на объекте", False, False, False, False), _
                                              trans("Двойной клик", False, False, False, False), _
                                              trans("Вращение колесика", False, False, False, False), _
                                              trans("Нажатие клавиатуры", False, False, False, False), _
                                              trans("Нажатие вниз кнопки", False, False, False, False), _
                                              trans("Отжатие кнопки", False, False, False, False), _
                                              trans("Создание", False, False, False, False), _
                                              trans("Изменение текста", False, False, False, False), _
                                              trans("Прорисовка", False, False, False, False), _
                                              trans("Получение фокуса", False, False, False, False), _
                                              trans("Потеря фокуса", False, False, False, False), _
                                              trans("Изменились размеры", False, False, False, False), _
                                              trans("Изменилась видимость", False, False, False, False)}
    ''' <summary>
    ''' These have no initializer and stay Nothing until something assigns them. This class never
    ''' assigns them itself.
    ''' </summary>
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "label"

    ''' <summary>
    ''' Only isRun is read here, and all three flags go to CreateObject unchanged. For example, New
    ''' Label() passes False, False, False and creates an Lb, while New Label(False, True) creates a
    ''' runLb.
    ''' </summary>
    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        ' This call must come before the Sobytia line, because Sobytia takes whatever SobytsUp
        ' holds at that moment. Moved later, it would leave Sobytia Nothing unless something else
        ' had already filled SobytsUp.
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        ' The choice between the two control types depends only on isRun; holostoi and fromEng
        ' never change which type is constructed.
        If isRun Then
            CreateObject(New runLb, holostoi, isRun, fromEng)
        Else
            CreateObject(New Lb, holostoi, isRun, fromEng)
        End If
    End Sub

End Class
