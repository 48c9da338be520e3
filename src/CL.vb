' Defines CheckedList and two subclasses, runL and runCL, that implement MyEvents. CheckedList
' fills its name arrays when its fields initialize. Its constructor then calls
' CreatePropertySobytsUp, copies SobytsUp into Sobytia, and hands a new runCL or a new CL to
' CreateObject, depending on isRun. runL and runCL each bind a PropertysRun to themselves, add a
' context menu in Load, and raise Created when RaiseCreate is called.
Imports System.Windows.Forms

''' <summary>
''' Adds the MyEvents members to L: a PropertysRun helper, a Load step and a Created event raised on
''' demand.
''' </summary>
Friend Class runL
    Inherits L
    Implements MyEvents
    ''' <summary>
    ''' As a field initializer this runs before the constructor body, so the helper is bound to this
    ''' instance before Load can use it.
    ''' </summary>
    Public Props As PropertysRun = New PropertysRun(Me)

    ''' <summary>
    ''' Shadows hides any base member named Created, and Implements ties this event to
    ''' MyEvents.Created, so handlers attached through the interface receive it.
    ''' </summary>
    Public Shadows Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)

        ' Assigning the property to itself runs its setter with the current value, so the setter's
        ' work is done again when Load runs.
        Props.MultiSelectItems = Props.MultiSelectItems
    End Sub

#Region "Raise"

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        ' The sender is this instance and the arguments carry no data; if no handler is attached,
        ' RaiseEvent does nothing.
        RaiseEvent Created(Me, New EventArgs)
    End Sub

#End Region

End Class


''' <summary>
''' Has the same shape as runL but over CL, and its Load does not reassign MultiSelectItems.
''' </summary>
Friend Class runCL
    Inherits CL
    Implements MyEvents
    Public Props As PropertysRun = New PropertysRun(Me)

    Public Shadows Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub

#Region "Raise"

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub

#End Region

End Class


Public Class CheckedList
    Inherits Objetus

    ''' <summary>
    ''' Each entry is trans applied to a literal with all four flags False, and it is evaluated for
    ''' each instance during field initialization, before the constructor body.
    ''' </summary>
    Public Propertys() As String = {trans("Текст", False, False, False, False), trans("Имя", False, False, False, False), trans("Номер", False, False, False, False), trans("Привязка", False, False, False, False), trans("Цвет", False, False, False, False), trans("Всплывающее меню", False, False, False, False), trans("Растяжка", False, False, False, False), trans("Работает", False, False, False, False), trans("Шрифт", False, False, False, False), trans("Шрифт жирный", False, False, False, False), trans("Шрифт курсив", False, False, False, False), trans("Шрифт подчеркнутый", False, False, False, False), trans("Шрифт зачеркнутый", False, False, False, False), trans("Шрифт размер", False, False, False, False), trans("Цвет шрифта", False, False, False, False), trans("X", False, False, False, False), trans("Y", False, False, False, False), trans("Максимальная ширина", False, False, False, False), trans("Максимальная вышина", False, False, False, False), trans("Минимальная ширина", False, False, False, False), trans("Минимальная вышина", False, False, False, False), trans("Ширина", False, False, False, False), trans("Вышина", False, False, False, False), trans("ТабНомер", False, False, False, False), trans("ТабСтоп", False, False, False, False), trans("Вспомогательное поле", False, False, False, False), trans("Видимый", False, False, False, False), trans("В фокусе", False, False, False, False), trans("Тип", False, False, False, False), trans("Подсказка", False, False, False, False), trans("Записи списка", False, False, False, False), trans("Сортирован список", False, False, False, False), trans("Номер выделенной записи", False, False, False, False), trans("Выделенная запись", False, False, False, False), trans("Запись по номеру", False, False, False, False), trans("Найти номер записи", False, False, False, False), trans("Количество записей", False, False, False, False), trans("Отметка по клику", False, False, False, False), trans("Ширина колонок списка", False, False, False, False), trans("Горизонтальная прокрутка", False, False, False, False), trans("Многоколонность", False, False, False, False), trans("Позволить выбирать записи", False, False, False, False), trans("Номера отмеченых записей", False, False, False, False), trans("Отмеченные записи", False, False, False, False)}
    Public Methods() As String = {trans("Обновить", False, False, False, False), trans("Получить фокус", False, False, False, False), trans("Перенести наперед", False, False, False, False), trans("Перенести назад", False, False, False, False), trans("Очистить", False, False, False, False), trans("Добавить запись", False, False, False, False), trans("Вставить запись", False, False, False, False), trans("Удалить запись", False, False, False, False), trans("Удалить запись по номеру", False, False, False, False)}
    Public Sobyts() As String = {trans("Клик", False, False, False, False), trans("Нажатие кнопки мыши", False, False, False, False), trans("Отжатие кнопки мыши", False, False, False, False), trans("Движение курсора", False, False, False, False), trans("Наведение курсора", False, False, False, False), trans("Отведение курсора", False, False, False, False), trans("Курсор на объекте", False, False, False, False), trans("Двойной клик", False, False, False, False), trans("Вращение колесика", False, False, False, False), trans("Нажатие клавиатуры", False, False, False, False), trans("Нажатие вниз кнопки", False, False, False, False), trans("Отжатие кнопки", False, False, False, False), trans("Создание", False, False, False, False), trans("Изменение текста", False, False, False, False), trans("Прорисовка", False, False, False, False), trans("Получение фокуса", False, False, False, False), trans("Потеря фокуса", False, False, False, False), trans("Изменились размеры", False, False, False, False), trans("Изменилась видимость", False, False, False, False), trans("Изменение выбранной записи", False, False, False, False)}

    ''' <summary>
    ''' These three arrays have no initializer, so they are Nothing until something assigns them.
    ''' </summary>
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String

    Public Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        ' Picture is already set by the time Me is passed to CreatePropertySobytsUp and
        ' CreateObject.
        Picture = "checkedlist"

        CreatePropertySobytsUp(Me)

        ' This must follow the call above, because reading SobytsUp earlier would copy Nothing.
        Sobytia = SobytsUp

        ' True wraps a runCL, which carries PropertysRun and MyEvents, and False wraps a plain CL;
        ' all three flags pass to CreateObject unchanged.
        If isRun Then
            CreateObject(New runCL, holostoi, isRun, fromEng)
        Else
            CreateObject(New CL, holostoi, isRun, fromEng)
        End If
    End Sub
End Class
