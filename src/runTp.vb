''' <summary>
''' Wraps several base classes in run-time subclasses that implement MyEvents, so a caller can use
''' Load to prepare a PropertysRun context menu and RaiseCreate to fire the Created event with the
''' instance as sender. Each wrapper builds its own PropertysRun bound to itself while its fields
''' initialize. MMenu holds lists of property, method and event names, each passed through trans,
''' and fills the "Up" arrays with CreatePropertySobytsUp. It hands SobytsUp to its base as Sobytia,
''' then gives CreateObject a runMM or a plain MM depending on isRun.
''' </summary>
Friend Class runTPs
    Inherits TPs
    Implements MyEvents
    Public Event Created(ByVal sender As Object, ByVal e As EventArgs) Implements MyEvents.Created
    ''' <summary>
    ''' Created with Me as owner during field initialization, which in VB runs after the base
    ''' constructor and before the rest of Sub New, so Props already exists when the constructor
    ''' body runs.
    ''' </summary>
    Public Props As New PropertysRun(Me)
    Sub New()
        ' Only runTPs sets a Name here, using MyZnak followed by "none"; runMM and runMMs leave
        ' Name as their base sets it.
        Me.Name = MyZnak & "none"
    End Sub
    Public Sub Load() Implements MyEvents.Load
        ' Adds a context menu with an empty string and False; runCM.Load skips this step.
        Props.AddContextMenu("", False)
    End Sub

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        ' A fresh EventArgs is sent on each call; if no handler is attached, RaiseEvent does
        ' nothing.
        RaiseEvent Created(Me, New EventArgs)
    End Sub
End Class
Friend Class runMM
    Inherits MM
    Implements MyEvents
    Public Event Created(ByVal sender As Object, ByVal e As EventArgs) Implements MyEvents.Created
    Public Props As New PropertysRun(Me)

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub


    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub
End Class

Public Class MMenu
    Inherits Objetus
    ''' <summary>
    ''' Every entry goes through trans with the same four False flags, in declaration order; Methods
    ''' and Sobyts are built the same way.
    ''' </summary>
    Public Propertys() As String =
                    {trans("Имя", False, False, False, False),
                     trans("Номер", False, False, False, False),
                     trans("Привязка", False, False, False, False),
                     trans("Цвет", False, False, False, False),
                     trans("Фоновой рисунок", False, False, False, False),
                     trans("Всплывающее меню", False, False, False, False),
                     trans("Стиль фона", False, False, False, False),
                     trans("Курсор", False, False, False, False),
                     trans("Растяжка", False, False, False, False),
                     trans("Работает", False, False, False, False),
                     trans("X", False, False, False, False),
                     trans("Y", False, False, False, False),
                     trans("Максимальная ширина", False, False, False, False),
                     trans("Максимальная вышина", False, False, False, False),
                     trans("Минимальная ширина", False, False, False, False),
                     trans("Минимальная вышина", False, False, False, False),
                     trans("Ширина", False, False, False, False),
                     trans("Вышина", False, False, False, False),
                     trans("ТабНомер", False, False, False, False),
                     trans("ТабСтоп", False, False, False, False),
                     trans("Вспомогательное поле", False, False, False, False),
                     trans("Ориентация инструментов", False, False, False, False),
                     trans("Видимый", False, False, False, False),
                     trans("В фокусе", False, False, False, False),
                     trans("Тип", False, False, False, False),
                     trans("Подсказка", False, False, False, False)}
    Public Methods() As String = {trans("Обновить", False, False, False, False), trans("Получить фокус", False, False, False, False),
                                  trans("Перенести наперед", False, False, False, False), trans("Перенести назад", False, False, False, False)}

    Public Sobyts() As String = {trans("Клик", False, False, False, False),
                                 trans("Нажатие кнопки мыши", False, False, False, False),
                                 trans("Отжатие кнопки мыши", False, False, False, False),
                                 trans("Движение курсора", False, False, False, False),
                                    trans("Наведение курсора", False, False, False, False),
                                 trans("Отведение курсора", False, False, False, False),
                                 trans("Курсор на объекте", False, False, False, False),
                                 trans("Двойной клик", False, False, False, False),
                                 trans("Вращение колесика", False, False, False, False),
                                 trans("Нажатие клавиатуры", False, False, False, False),
                                 trans("Нажатие вниз кнопки", False, False, False, False),
                                 trans("Отжатие кнопки", False, False, False, False),
                                 trans("Создание", False, False, False, False),
                                 trans("Изменение текста", False, False, False, False),
                                 trans("Прорисовка", False, False, False, False),
                                 trans("Получение фокуса", False, False, False, False),
                                 trans("Потеря фокуса", False, False, False, False),
                                 trans("Изменились размеры", False, False, False, False),
                                 trans("Изменилась видимость", False, False, False, False)}
    ''' <summary>
    ''' Shadows hides the base Picture, so code reading Picture through an Objetus reference sees
    ''' the base value rather than "mmenu".
    ''' </summary>
    Public Shadows Picture As String = "mmenu"
    ''' <summary>
    ''' These three arrays start as Nothing and are only filled by CreatePropertySobytsUp in the
    ''' constructor.
    ''' </summary>
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Sub New(Optional ByVal holostoi As Boolean = False,
                   Optional ByVal isRun As Boolean = False,
                   Optional ByVal fromEng As Boolean = False)


        ' Field initializers for the name arrays have already run here, so this call can read
        ' Propertys, Methods and Sobyts.
        CreatePropertySobytsUp(Me)

        ' Must follow the previous call, since Sobytia receives whatever SobytsUp holds at this
        ' moment, which is Nothing if nothing filled it.
        MyBase.Sobytia = SobytsUp

        ' holostoi and fromEng are passed through unchanged; only the type of object given to
        ' CreateObject depends on isRun.
        If isRun = True Then
            CreateObject(New runMM, holostoi, isRun, fromEng)
        Else
            CreateObject(New MM, holostoi, isRun, fromEng)
        End If
    End Sub
End Class


Friend Class runCM
    Inherits CM
    Implements MyEvents
    Public Event Created(ByVal sender As Object, ByVal e As EventArgs) Implements MyEvents.Created


    Public Props As New PropertysRun(Me)

    ''' <summary>
    ''' Left empty, so runCM gets no context menu from Load, unlike the other wrappers.
    ''' </summary>
    Public Sub Load() Implements MyEvents.Load

    End Sub


    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub
End Class

Friend Class runMMs
    Inherits MMs
    Implements MyEvents
    Public Event Created(ByVal sender As Object, ByVal e As EventArgs) Implements MyEvents.Created
    ''' <summary>
    ''' Each runMMs gets its own PropertysRun tied to that instance, the same as in runTPs and
    ''' runMM.
    ''' </summary>
    Public Props As New PropertysRun(Me)

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub


    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub
End Class
