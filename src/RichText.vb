''' <summary>
''' Describes a rich text box for the designer: the translated names of its properties, methods and events,
''' plus the RT or runRT control it builds.
''' </summary>
Public Class RichText : Inherits Objetus
    ''' <summary>
    ''' Display names of the editable properties, passed through trans each time an instance is
    ''' built. CreatePropertySobytsUp copies them upper-cased into PropertysUp at the same indexes.
    ''' </summary>
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False), _
                                                 trans("Текст", False, False, False, False), _
                                                 trans("X", False, False, False, False), _
                                                 trans("Y", False, False, False, False), _
                                                 trans("Ширина", False, False, False, False), _
                                                 trans("Вышина", False, False, False, False), _
                                                 trans("Всплывающее меню", False, False, False, False)}
    Public Methods() As String = New String() {}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "richtext"

    ''' <summary>
    ''' Field initializers have run before this body, so CreatePropertySobytsUp sees filled arrays.
    ''' It must come before Sobytia is set, which otherwise would get Nothing. isRun picks runRT
    ''' over RT, and the other flags go on to CreateObject unchanged.
    ''' </summary>
    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        If isRun Then
            CreateObject(New runRT, holostoi, isRun, fromEng)
        Else
            CreateObject(New RT, holostoi, isRun, fromEng)
        End If
    End Sub

End Class
