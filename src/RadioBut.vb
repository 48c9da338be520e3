''' <summary>
''' Defines two wrapper classes, RadioBut and TPanel, and five run* control subclasses. Each wrapper
''' inherits Objetus and publishes arrays of names built through trans for its properties, methods
''' and events. Its constructor passes either a bare base control or the matching run* subclass to
''' CreateObject, depending on isRun. Each run* class implements MyEvents and owns a PropertysRun
''' built around itself. Its Load sets up a context menu through that helper, and its RaiseCreate
''' fires Created. In the wrapper constructors, CreatePropertySobytsUp must run before SobytsUp is
''' copied into Sobytia.
''' </summary>
Friend Class runCB
    Inherits CB
    Implements MyEvents

    ''' <summary>
    ''' Props is a field initializer taking the control itself, so every runCB gets its own
    ''' PropertysRun during construction, before any caller can reach Load.
    ''' </summary>
    Public Props As New PropertysRun(Me)
    Public Event Created(ByVal sender As Object, ByVal e As System.EventArgs) Implements MyEvents.Created

    ''' <summary>
    ''' Context menu first through Props with an empty string and False, then AutoCheck; runRB.Load
    ''' performs the same two steps.
    ''' </summary>
    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
        AutoCheck = True
    End Sub

    ''' <summary>
    ''' Created is raised only from here, with this control as sender and a fresh EventArgs, so
    ''' Created handlers run only when a caller invokes RaiseCreate.
    ''' </summary>
    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub
End Class

Friend Class runRB
    Inherits RB
    Implements MyEvents

    ''' <summary>
    ''' Same pattern as runCB: a per-instance PropertysRun bound to this control when the object is
    ''' constructed.
    ''' </summary>
    Public Props As New PropertysRun(Me)
    Public Event Created(ByVal sender As Object, ByVal e As System.EventArgs) Implements MyEvents.Created

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
        AutoCheck = True
    End Sub

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub
End Class

Public Class RadioBut
    Inherits Objetus

    ''' <summary>
    ''' As a field initializer, this array is filled before the constructor body runs, so
    ''' CreatePropertySobytsUp(Me) can already see it; every entry passes four False flags to trans.
    ''' </summary>
    Public Propertys() As String = {trans("Текст", False, False, False, False), trans("Имя", False, False, False, False), trans("Номер", False, False, False, False), _
                trans("Привязка", False, False, False, False), trans("Цвет", False, False, False, False), _
                trans("Фоновой рисунок", False, False, False, False), trans("АвтоТроеточие", False, False, False, False), trans("Всплывающее меню", False, False, False, False), trans("Стиль фона", False, False, False, False), _
                trans("Курсор", False, False, False, False), trans("Растяжка", False, False, False, False), trans("Работает", False, False, False, False), trans("Стиль кнопки", False, False, False, False), _
                trans("Шрифт", False, False, False, False), trans("Шрифт жирный", False, False, False, False), trans("Шрифт курсив", False, False, False, False), trans("Шрифт подчеркнутый", False, False, False, False), _
                trans("Шрифт зачеркнутый", False, False, False, False), trans("Цвет шрифта", False, False, False, False), trans("Рисунок", False, False, False, False), trans("Положение рисунка", False, False, False, False), _
                trans("X", False, False, False, False), trans("Y", False, False, False, False), trans("Максимальная ширина", False, False, False, False), trans("Максимальная вышина", False, False, False, False), trans("Минимальная ширина", False, False, False, False), _
                trans("Минимальная вышина", False, False, False, False), _
                trans("Поле слева", False, False, False, False), trans("Поле сверху", False, False, False, False), trans("Поле справа", False, False, False, False), trans("Поле снизу", False, False, False, False), trans("Ширина", False, False, False, False), trans("Вышина", False, False, False, False), trans("ТабНомер", False, False, False, False), trans("ТабСтоп", False, False, False, False), _
                trans("Вспомогательное поле", False, False, False, False), trans("Положение текста", False, False, False, False), trans("Текст и рисунок", False, False, False, False), trans("Видимый", False, False, False, False), trans("В фокусе", False, False, False, False), trans("Тип", False, False, False, False), trans("Отмечено", False, False, False, False), _
                trans("Шрифт размер", False, False, False, False), trans("Подсказка", False, False, False, False)}


    ''' <summary>
    ''' These four method names are identical, in content and order, to TPanel.Methods.
    ''' </summary>
    Public Methods() As String = _
                    {trans("Обновить", False, False, False, False), trans("Получить фокус", False, False, False, False), trans("Перенести наперед", False, False, False, False), _
                    trans("Перенести назад", False, False, False, False)}

    ''' <summary>
    ''' The first seventeen entries match TPanel.Sobyts in the same order; RadioBut appends three
    ''' more at the end.
    ''' </summary>
    Public Sobyts() As String = _
        {trans("Клик", False, False, False, False), trans("Нажатие кнопки мыши", False, False, False, False), trans("Отжатие кнопки мыши", False, False, False, False), trans("Движение курсора", False, False, False, False), _
         trans("Наведение курсора", False, False, False, False), trans("Отведение курсора", False, False, False, False), trans("Курсор на объекте", False, False, False, False), trans("Двойной клик", False, False, False, False), _
         trans("Вращение колесика", False, False, False, False), trans("Нажатие клавиатуры", False, False, False, False), trans("Нажатие вниз кнопки", False, False, False, False), trans("Отжатие кнопки", False, False, False, False), trans("Создание", False, False, False, False), _
         trans("Изменение текста", False, False, False, False), trans("Прорисовка", False, False, False, False), trans("Получение фокуса", False, False, False, False), trans("Потеря фокуса", False, False, False, False), _
         trans("Изменение отметки", False, False, False, False), trans("Изменились размеры", False, False, False, False), trans("Изменилась видимость", False, False, False, False)}

    ''' <summary>
    ''' The three *Up arrays have no initializer, so they stay Nothing unless CreatePropertySobytsUp
    ''' or other code assigns them.
    ''' </summary>
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String

    Public Picture As String = "radiobut"


    ''' <summary>
    ''' holostoi, isRun and fromEng are all forwarded unchanged to CreateObject; the constructor
    ''' itself reads only isRun.
    ''' </summary>
    Public Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, _
                                                                Optional ByVal fromEng As Boolean = False)
        CreatePropertySobytsUp(Me)
        ' Sobytia receives the SobytsUp reference as it stands after the call above; swapping
        ' these two lines would copy it before CreatePropertySobytsUp has run.
        Sobytia = SobytsUp
        ' For example, New RadioBut(isRun:=True) hands CreateObject a runRB with holostoi and
        ' fromEng both False; the default False gives a plain RB without the MyEvents hooks.
        If isRun Then
            CreateObject(New runRB(), holostoi, isRun, fromEng)
        Else
            CreateObject(New RB, holostoi, isRun, fromEng)
        End If
    End Sub
End Class

Friend Class runTPl
    Inherits TPl
    Implements MyEvents

    Public Event Created(ByVal sender As Object, ByVal e As System.EventArgs) Implements MyEvents.Created
    ''' <summary>
    ''' Each runTPl owns its own PropertysRun, created with the control itself at construction.
    ''' </summary>
    Public Props As New PropertysRun(Me)

    ''' <summary>
    ''' Unlike runCB and runRB, this Load only sets up the context menu and leaves AutoCheck alone.
    ''' </summary>
    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub
End Class

Public Class TPanel
    Inherits Objetus
    ''' <summary>
    ''' This list is RadioBut's property list minus the text, font, image, margin and check-state
    ''' entries, plus one entry that RadioBut does not have.
    ''' </summary>
    Public Propertys() As String = _
                {trans("Имя", False, False, False, False), trans("Номер", False, False, False, False), trans("Привязка", False, False, False, False), _
                trans("Цвет", False, False, False, False), trans("Фоновой рисунок", False, False, False, False), trans("Всплывающее меню", False, False, False, False), trans("Стиль фона", False, False, False, False), _
                trans("Курсор", False, False, False, False), trans("Растяжка", False, False, False, False), _
                trans("Работает", False, False, False, False), trans("Ориентация инструментов", False, False, False, False), trans("X", False, False, False, False), trans("Y", False, False, False, False), _
                trans("Максимальная ширина", False, False, False, False), trans("Максимальная вышина", False, False, False, False), _
                trans("Минимальная ширина", False, False, False, False), trans("Минимальная вышина", False, False, False, False), trans("Ширина", False, False, False, False), trans("Вышина", False, False, False, False), trans("ТабНомер", False, False, False, False), _
                trans("ТабСтоп", False, False, False, False), trans("Вспомогательное поле", False, False, False, False), trans("Видимый", False, False, False, False), trans("В фокусе", False, False, False, False), _
                trans("Тип", False, False, False, False), trans("Подсказка", False, False, False, False)}

    Public Methods() As String = _
                    {trans("Обновить", False, False, False, False), trans("Получить фокус", False, False, False, False), trans("Перенести наперед", False, False, False, False), _
                    trans("Перенести назад", False, False, False, False)}

    ''' <summary>
    ''' These are the same seventeen event names that open RadioBut.Sobyts, in the same order.
    ''' </summary>
    Public Sobyts() As String = _
        {trans("Клик", False, False, False, False), trans("Нажатие кнопки мыши", False, False, False, False), trans("Отжатие кнопки мыши", False, False, False, False), trans("Движение курсора", False, False, False, False), _
         trans("Наведение курсора", False, False, False, False), trans("Отведение курсора", False, False, False, False), trans("Курсор на объекте", False, False, False, False), trans("Двойной клик", False, False, False, False), _
         trans("Вращение колесика", False, False, False, False), trans("Нажатие клавиатуры", False, False, False, False), trans("Нажатие вниз кнопки", False, False, False, False), trans("Отжатие кнопки", False, False, False, False), trans("Создание", False, False, False, False), _
         trans("Изменение текста", False, False, False, False), trans("Прорисовка", False, False, False, False), trans("Получение фокуса", False, False, False, False), trans("Потеря фокуса", False, False, False, False)}


    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String

    Public Picture As String = "tpanel"

    ''' <summary>
    ''' Same order as in RadioBut: fill the *Up arrays, copy SobytsUp into Sobytia, then create the
    ''' control.
    ''' </summary>
    Public Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, _
                                                                Optional ByVal fromEng As Boolean = False)
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        ' isRun selects a runTPl, which has Load and RaiseCreate through MyEvents; otherwise a
        ' bare TPl is created.
        If isRun Then
            CreateObject(New runTPl(), holostoi, isRun, fromEng)
        Else
            CreateObject(New TPl, holostoi, isRun, fromEng)
        End If
    End Sub

End Class
Friend Class runW
    Inherits W
    Implements MyEvents

    Public Event Created(ByVal sender As Object, ByVal e As System.EventArgs) Implements MyEvents.Created
    ''' <summary>
    ''' Each runW owns its own PropertysRun, bound to the control at construction.
    ''' </summary>
    Public Props As New PropertysRun(Me)

    ''' <summary>
    ''' runW.Load matches runTPl.Load and only sets up the context menu.
    ''' </summary>
    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        ' Created fires only through this call, with this control as sender.
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub
End Class
Friend Class runTl
    Inherits Tl
    Implements MyEvents

    Public Event Created(ByVal sender As Object, ByVal e As System.EventArgs) Implements MyEvents.Created
    ''' <summary>
    ''' Each runTl owns its own PropertysRun, created at construction.
    ''' </summary>
    Public Props As New PropertysRun(Me)

    ''' <summary>
    ''' runTl is the only run* class here whose Load touches column state. After the context menu is
    ''' added, Props.selCol is copied into Props.SelectedColumns on the same helper object.
    ''' </summary>
    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
        Props.SelectedColumns = Props.selCol
    End Sub

    ''' <summary>
    ''' As in the other run* classes, Created is raised only through this method, with a new
    ''' EventArgs.
    ''' </summary>
    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub

End Class
