''' <summary>
''' Describes a open file dialog for the designer: the translated names of its properties, methods and events,
''' plus the OD control it builds.
''' </summary>
Public Class OpenDialog : Inherits Objetus
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False)}
    Public Methods() As String = New String() {}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "opendialog"

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        CreateObject(New OD, holostoi, isRun, fromEng)
    End Sub

End Class
