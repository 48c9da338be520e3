''' <summary>
''' Describes a picture box object through three translated name lists: 28 properties, 4 methods and
''' 18 events. Its constructor follows the same sequence as Label's. CreatePropertySobytsUp receives
''' the instance once the field initializers have filled the lists. Sobytia is then set from
''' SobytsUp, and CreateObject builds a runPb or a Pb depending on isRun. Unlike Label, it has no
''' text or font entries, and its event list lacks a text-change entry.
''' </summary>
Public Class PictureBoks : Inherits Objetus
    ''' <summary>
    ''' Each name goes through trans with four False flags when the instance is created. Compared
    ''' with Label's 42 entries, this list drops the text, ellipsis, font, text-position and margin
    ''' entries and adds "Стиль рисунка", so index positions differ from Label's list after "Имя".
    ''' </summary>
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False), _
                                                   trans("Номер", False, False, False, False), _
                                                   trans("Привязка", False, False, False, False), _
                                                   trans("Цвет", False, False, False, False), _
                                                   trans("Фоновой рисунок", False, False, False, False), _
                                                   trans("Всплывающее меню", False, False, False, False), _
                                                   trans("Стиль фона", False, False, False, False), _
                                                   trans("Курсор", False, False, False, False), _
                                                   trans("Растяжка", False, False, False, False), _
                                                   trans("Работает", False, False, False, False), _
                                                   trans("Стиль рамки", False, False, False, False), _
                                                   trans("Рисунок", False, False, False, False), _
                                                   trans("Стиль рисунка", False, False, False, False), _
                                                   trans("X", False, False, False, False), _
                                                   trans("Y", False, False, False, False), _
                                                   trans("Максимальная ширина", False, False, False, False), _
                                                   trans("Максимальная вышина", False, False, False, False), _
                                                   trans("Минимальная ширина", False, False, False, False), _
                                                   trans("Минимальная вышина", False, False, False, False), _
                                                   trans("Ширина", False, False, False, False), _
                                                   trans("Вышина", False, False, False, False), _
                                                   trans("ТабНомер", False, False, False, False), _
                                                   trans("ТабСтоп", False, False, False, False), _
                                                   trans("Вспомогательное поле", False, False, False, False), _
                                                   trans("Видимый", False, False, False, False), _
                                                   trans("В фокусе", False, False, False, False), _
                                                   trans("Тип", False, False, False, False), _
                                                   trans("Подсказка", False, False, False, False)}
    ''' <summary>
    ''' This list is identical in content and order to Label.Methods.
    ''' </summary>
    Public Methods() As String = New String() {trans("Обновить", False, False, False, False), _
                                              trans("Получить фокус", False, False, False, False), _
                                              trans("Перенести наперед", False, False, False, False), _
                                              trans("Перенести назад", False, False, False, False)}
    ''' <summary>
    ''' This list is Label's 19-entry event list minus "Изменение текста", leaving 18 entries. Any
    ''' code that maps events by position must treat the entries from "Прорисовка" on as shifted
    ''' down by one relative to Label.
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
                                              trans("Прорисовка", False, False, False, False), _
                                              trans("Получение фокуса", False, False, False, False), _
                                              trans("Потеря фокуса", False, False, False, False), _
                                              trans("Изменились размеры", False, False, False, False), _
                                              trans("Изменилась видимость", False, False, False, False)}
    ''' <summary>
    ''' These have no initializer and are Nothing until assigned elsewhere, since this class never
    ''' writes them.
    ''' </summary>
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "pictureboks"

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        ' This call has to precede the Sobytia assignment, which reads SobytsUp at that point.
        ' Running it afterwards would give Sobytia Nothing unless SobytsUp was set beforehand.
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        ' Only isRun decides the type: for example, New PictureBoks(False, True, False) creates a
        ' runPb, while the default arguments create a Pb. holostoi and fromEng are passed through
        ' without being read here.
        If isRun Then
            CreateObject(New runPb, holostoi, isRun, fromEng)
        Else
            CreateObject(New Pb, holostoi, isRun, fromEng)
        End If

    End Sub

End Class
