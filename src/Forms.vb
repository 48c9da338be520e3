''' <summary>
''' Describes a window for the designer: the translated names of its properties, methods and events,
''' plus the F or runF control it builds, and the designer's selection on it.
''' </summary>
Public Class Forms : Inherits Objetus
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False), _
                                                 trans("Текст", False, False, False, False), _
                                                 trans("X", False, False, False, False), _
                                                 trans("Y", False, False, False, False), _
                                                 trans("Ширина", False, False, False, False), _
                                                 trans("Вышина", False, False, False, False), _
                                                 trans("Цвет", False, False, False, False), _
                                                 trans("Иконка", False, False, False, False), _
                                                 trans("Главная форма", False, False, False, False), _
                                                 trans("Запретить закрытие", False, False, False, False), _
                                                 trans("Всплывающее меню", False, False, False, False)}
    Public Methods() As String = New String() {trans("Закрыть", False, False, False, False)}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "forms"
    ''' <summary>
    ''' The descriptors selected in the designer, and the frames drawn around them.
    ''' </summary>
    Public ActiveObj() As Object
    Public Markers As New List(Of Control)

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False, Optional ByVal fromDesigner As Boolean = False)
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        MyForm = Me
        If isRun Then
            CreateObject(New runF, holostoi, isRun, fromEng)
        Else
            CreateObject(New F, holostoi, isRun, fromEng)
        End If
    End Sub

    ''' <summary>
    ''' Draws a visible frame around each selected object on the form.
    ''' </summary>
    Public Sub marker_vis()
        For Each marker As Control In Markers
            marker.Dispose()
        Next
        Markers.Clear()
        If ActiveObj Is Nothing Then Exit Sub
        For Each o As Object In ActiveObj
            If o.obj Is obj Or Not TypeOf o.obj Is Control Then Continue For
            Dim marker As New Windows.Forms.Label With {.BorderStyle = BorderStyle.FixedSingle, .Bounds = Rectangle.Inflate(o.obj.Bounds, 3, 3)}
            obj.Controls.Add(marker)
            marker.SendToBack()
            Markers.Add(marker)
        Next
    End Sub

    ''' <summary>
    ''' Records the change as an undo step, then sets the property.
    ''' </summary>
    Public Sub SetPropertys(ByVal prop As String, ByVal value As String, ByVal word As String, ByVal MyObj As Object)
        proj.UndoRedo(prop, MyObj, GetProperty(MyObj, prop, word).str, value)
        SetProperty(MyObj, prop, value)
    End Sub

End Class
