''' <summary>
''' Describes a timer for the designer: the translated names of its properties, methods and events,
''' plus the runTm control it builds in both modes.
''' </summary>
Public Class Timer : Inherits Objetus
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False)}
    Public Methods() As String = New String() {}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "timer"

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        ' Both modes build a runTm.
        CreateObject(New runTm, holostoi, isRun, fromEng)
    End Sub

End Class
