''' <summary>
''' Describes a context menu for the designer: the translated names of its properties, methods and events,
''' plus the CM or runCM control it builds.
''' </summary>
Public Class CMenu : Inherits Objetus
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False)}
    Public Methods() As String = New String() {}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "cmenu"

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        If isRun Then
            CreateObject(New runCM, holostoi, isRun, fromEng)
        Else
            CreateObject(New CM, holostoi, isRun, fromEng)
        End If
    End Sub

End Class
