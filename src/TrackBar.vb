' Declares runTb, a Tb subclass that carries a PropertysRun helper and the MyEvents load and
' creation hooks. Also declares TrackBar, whose constructor fills translated name lists for
' properties, methods and events, sets the picture key, derives the Up lists, then creates its
' object. When isRun is true that object is a runTb; otherwise it is a plain Tb without these
' hooks.
Imports System


Class runTb : Inherits Tb : Implements MyEvents

    Public Props As PropertysRun

    Public Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    Public Sub New()
        ' The helper gets this instance and is set before any other member runs.
        Props = New PropertysRun(Me)
    End Sub

    Public Overloads Sub Load() Implements MyEvents.Load
        ' Load only adds the context menu through the helper, passing an empty string and False.
        Props.AddContextMenu("", False)
    End Sub

    Public Overloads Sub RaiseCreate() Implements MyEvents.RaiseCreate
        ' RaiseEvent calls each attached Created handler synchronously, with this object as sender
        ' and new empty EventArgs; with no handlers nothing happens.
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub

End Class

Public Class TrackBar : Inherits Objetus

    Public Propertys() As String
    Public Methods() As String
    Public Sobyts() As String
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String

    ''' <summary>
    ''' Only isRun is checked here; holostoi and fromEng are passed straight on to CreateObject.
    ''' </summary>
    Public Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)

        ' Each display name goes through trans with four False flags, and names stay in the order
        ' written here.
        Propertys = {"Имя".trans(False, False, False, False), "Номер".trans(False, False, False, False), "Привязка".trans(False, False, False, False), "Цвет".trans(False, False, False, False), "Всплывающее меню".trans(False, False, False, False) _
                     , "Курсор".trans(False, False, False, False), "Растяжка".trans(False, False, False, False), "Работает".trans(False, False, False, False) _
                     , "X".trans(False, False, False, False), "Y".trans(False, False, False, False), "Максимальная ширина".trans(False, False, False, False), "Максимальная вышина".trans(False, False, False, False), "Минимальная ширина".trans(False, False, False, False), "Минимальная вышина".trans(False, False, False, False), "Ширина".trans(False, False, False, False), "Вышина".trans(False, False, False, False) _
                     , "ТабНомер".trans(False, False, False, False), "ТабСтоп".trans(False, False, False, False), "Вспомогательное поле".trans(False, False, False, False), "Видимый".trans(False, False, False, False), "В фокусе".trans(False, False, False, False) _
                     , "Тип".trans(False, False, False, False), "Значение".trans(False, False, False, False), "Ориентация".trans(False, False, False, False), "Сдвиг большой".trans(False, False, False, False), "Сдвиг малый".trans(False, False, False, False), "Максимум".trans(False, False, False, False), "Минимум".trans(False, False, False, False) _
                     , "Стиль бегунка".trans(False, False, False, False), "Частота отметок".trans(False, False, False, False), "Подсказка".trans(False, False, False, False)}

        Methods = {"Обновить".trans(False, False, False, False), "Получить фокус".trans(False, False, False, False), "Перенести наперед".trans(False, False, False, False), "Перенести назад".trans(False, False, False, False)}

        Sobyts = {"Нажатие кнопки мыши".trans(False, False, False, False), "Отжатие кнопки мыши".trans(False, False, False, False), "Движение курсора".trans(False, False, False, False), "Наведение курсора".trans(False, False, False, False), "Отведение курсора".trans(False, False, False, False) _
                  , "Курсор на объекте".trans(False, False, False, False), "Вращение колесика".trans(False, False, False, False), "Нажатие клавиатуры".trans(False, False, False, False) _
                  , "Нажатие вниз кнопки".trans(False, False, False, False), "Отжатие кнопки".trans(False, False, False, False) _
                  , "Создание".trans(False, False, False, False), "Получение фокуса".trans(False, False, False, False), "Потеря фокуса".trans(False, False, False, False) _
                  , "Изменились размеры".trans(False, False, False, False), "Изменилась видимость".trans(False, False, False, False), "Значение изменилось".trans(False, False, False, False) _
                  , "Движение бегунка".trans(False, False, False, False)}


        Picture = "trackbar"

        ' Called only after the three lists and Picture are assigned, and given this whole object,
        ' so anything it reads from them is already filled.
        CreatePropertySobytsUp(Me)

        ' This constructor never assigns SobytsUp itself, so Sobytia gets whatever the previous
        ' call left there.
        Sobytia = SobytsUp


        If isRun Then

            ' The run variant is built only when isRun is true, so Props, Load and RaiseCreate
            ' exist only in this case.
            CreateObject(New runTb, holostoi, isRun, fromEng)

        Else

            CreateObject(New Tb, holostoi, isRun, fromEng)

        End If

    End Sub

End Class
