''' <summary>
''' Describes the useful objects (file, text and interrupt functions) for the designer: the translated
''' names of its properties, methods and events, plus the M or runM control it builds.
''' </summary>
Public Class UsefulObject : Inherits Objetus
    ''' <summary>
    ''' All entries but the name carry the MyZnak prefix, which marks them as functions. The prefix
    ''' is added after translation, so only the word is looked up in English.txt, and UCase leaves
    ''' the prefix as it is.
    ''' </summary>
    Public Propertys() As String = New String() {trans("Имя", False, False, False, False), _
                                                 MyZnak & trans("Существует файл", False, False, False, False), _
                                                 MyZnak & trans("Открыть файл", False, False, False, False), _
                                                 MyZnak & trans("Поиск файлов", False, False, False, False), _
                                                 MyZnak & trans("Определить имя файла", False, False, False, False), _
                                                 MyZnak & trans("Определить расширение", False, False, False, False), _
                                                 MyZnak & trans("Количество частей текста", False, False, False, False), _
                                                 MyZnak & trans("Разбить на части", False, False, False, False)}
    ''' <summary>
    ''' The one method of this object. UpArray gives MethodsUp one upper-cased entry to match.
    ''' </summary>
    Public Methods() As String = New String() {trans("Игнорировать ошибки", False, False, False, False)}
    Public Sobyts() As String = New String() {trans("Создание", False, False, False, False)}
    Public PropertysUp() As String
    Public SobytsUp() As String
    Public MethodsUp() As String
    Public Picture As String = "usefulobject"

    ''' <summary>
    ''' isRun True builds runM, whose Load does nothing. Otherwise M is built. Sobytia takes
    ''' SobytsUp only after CreatePropertySobytsUp has filled it.
    ''' </summary>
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
