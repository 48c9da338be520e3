''' <summary>
''' Describes a memory cell for the designer: the translated names of its properties, methods and events,
''' plus the M or runM control it builds.
''' </summary>
Public Class Memory : Inherits Objetus
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False), _
                                                 trans("Значение", False, False, False, False)}
    Public Methods() As String = New String() {}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False), _
                                              trans("Значение изменилось", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "memory"

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        If isRun Then
            CreateObject(New runM, holostoi, isRun, fromEng)
        Else
            CreateObject(New M, holostoi, isRun, fromEng)
        End If
    End Sub

End Class
