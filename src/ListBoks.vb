''' <summary>
''' Describes a list box for the designer: the translated names of its properties, methods and events,
''' plus the L or runL control it builds.
''' </summary>
Public Class ListBoks : Inherits Objetus
    ''' <summary>
    ''' Besides position and size, the last four entries name the selection: one index, one item,
    ''' several indexes and several items.
    ''' </summary>
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False), _
                                                 trans("X", False, False, False, False), _
                                                 trans("Y", False, False, False, False), _
                                                 trans("Ширина", False, False, False, False), _
                                                 trans("Вышина", False, False, False, False), _
                                                 trans("Всплывающее меню", False, False, False, False), _
                                                 trans("Номер выделенной записи", False, False, False, False), _
                                                 trans("Выделенная запись", False, False, False, False), _
                                                 trans("Номера выделенных записей", False, False, False, False), _
                                                 trans("Выделенные записи", False, False, False, False)}
    Public Methods() As String = New String() {}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "listboks"

    Sub New(Optional ByVal holostoi As Boolean = False, Optional ByVal isRun As Boolean = False, Optional ByVal fromEng As Boolean = False)
        ' SobytsUp is declared without a value, so this call must run before Sobytia copies it, or
        ' Sobytia is Nothing.
        CreatePropertySobytsUp(Me)
        Sobytia = SobytsUp
        ' isRun chooses runL for the running program and L for the designer. CreatePustishki
        ' passes holostoi True, so its template never joins proj.Objects.
        If isRun Then
            CreateObject(New runL, holostoi, isRun, fromEng)
        Else
            CreateObject(New L, holostoi, isRun, fromEng)
        End If
    End Sub

End Class
