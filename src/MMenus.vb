''' <summary>
''' Describes a menu item for the designer: the translated names of its properties, methods and events,
''' plus the MMs or runMMs control it builds.
''' </summary>
Public Class MMenus : Inherits Objetus
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False), _
                                                 trans("Текст", False, False, False, False), _
                                                 trans("Всплывающее меню", False, False, False, False)}
    Public Methods() As String = New String() {}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "mmenus"

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False, Optional ByVal fromMenu As Boolean = False)
        ' fromMenu is accepted but not used.
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        If isRun Then
            CreateObject(New runMMs, holostoi, isRun, fromEng)
        Else
            CreateObject(New MMs, holostoi, isRun, fromEng)
        End If
    End Sub

End Class
