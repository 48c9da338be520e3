''' <summary>
''' A program made with the tool: its objects, loaded from its program file, and the designer's
''' undo steps.
''' </summary>
Public Class Project
    Public Objects As New List(Of Objetus)
    Public isINITIALIZATED, isCLOSING As Boolean
    ''' <summary>
    ''' The form open in the designer.
    ''' </summary>
    Public ActiveForm As Forms
    ''' <summary>
    ''' Each undo step holds one or more changes {action, a, b, c}.
    ''' </summary>
    Public Undos As New List(Of List(Of Object()))
    Private soedinit, daetImya As Boolean

    ''' <summary>
    ''' The obj of "Form.Object" or "Form.Object[n]", the n-th object of that name (default 0).
    ''' </summary>
    Public Function GetObjFromUniqName(ByVal uniqName As String) As Object
        Dim nomer As Integer = 0
        If uniqName.EndsWith("]") And uniqName.Contains("[") Then
            nomer = CInt(uniqName.Substring(uniqName.LastIndexOf("[") + 1).TrimEnd("]"c))
            uniqName = uniqName.Substring(0, uniqName.LastIndexOf("["))
        End If
        For Each o As Objetus In Objects
            If o.MyForm IsNot Nothing AndAlso o.MyForm.obj.Name & "." & o.obj.Name = uniqName Then
                If nomer = 0 Then Return o.obj
                nomer -= 1
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' defaultName and the lowest number that no object's name has.
    ''' </summary>
    Public Function GiveName(ByVal defaultName As String) As String
        ' A timer reads its name through here: while the names are read, its own read gets "".
        If daetImya Then Return ""
        daetImya = True
        Dim imena As New List(Of String)
        For Each o As Objetus In Objects
            imena.Add(o.obj.Name)
        Next
        daetImya = False
        Dim nomer As Integer = 1
        Do While imena.Contains(defaultName & nomer)
            nomer += 1
        Loop
        Return defaultName & nomer
    End Function

    ''' <summary>
    ''' Keeps an undo step; "#Union Undos(Redos)" joins the next step to the last.
    ''' </summary>
    Public Sub UndoRedo(ByVal action As String, ByVal a As Object, ByVal b As Object, ByVal c As Object)
        If action = "#Union Undos(Redos)" Then
            soedinit = True
            Exit Sub
        End If
        If Not soedinit Or Undos.Count = 0 Then Undos.Add(New List(Of Object()))
        soedinit = False
        Undos(Undos.Count - 1).Add(New Object() {action, a, b, c})
    End Sub

    ''' <summary>
    ''' Loads the program file: a line "[Form.Object] Class" per object, then "Property=value"
    ''' lines in English. At run time the run classes are built, joined to CodeAlg's fields,
    ''' loaded and created.
    ''' </summary>
    Public Sub Load(ByVal fil As String, ByVal isRun As Boolean)
        isINITIALIZATED = True
        Dim tekushiy As Objetus = Nothing
        For Each line As String In File.ReadAllLines(fil, System.Text.Encoding.UTF8)
            If line.StartsWith("[") Then
                Dim uniqName As String = line.Substring(1, line.IndexOf("]") - 1)
                Dim forma As String = uniqName.Substring(0, uniqName.IndexOf("."))
                Dim konstruktor As Reflection.ConstructorInfo = Type.GetType(line.Substring(line.IndexOf("]") + 1).Trim()).GetConstructors()(0)
                Dim args() As Object = konstruktor.GetParameters().Select(Function(p) p.DefaultValue).ToArray()
                args(1) = isRun
                tekushiy = konstruktor.Invoke(args)
                SetProperty(tekushiy, trans("Имя"), uniqName.Substring(uniqName.IndexOf(".") + 1))
                If Not TypeOf tekushiy Is Forms Then
                    tekushiy.MyForm = Objects.First(Function(o) TypeOf o Is Forms AndAlso o.obj.Name = forma)
                    If TypeOf tekushiy.obj Is Control Then tekushiy.MyForm.obj.Controls.Add(tekushiy.obj)
                End If
                Dim pole As Reflection.PropertyInfo = GetType(CodeAlg).GetProperty(uniqName.Replace(".", "0").Replace(" ", "_") & "0", Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
                If isRun And pole IsNot Nothing Then pole.SetValue(Nothing, tekushiy.obj, Nothing)
            ElseIf line.Contains("=") And tekushiy IsNot Nothing Then
                SetProperty(tekushiy, line.Substring(0, line.IndexOf("=")), line.Substring(line.IndexOf("=") + 1))
            End If
        Next
        If isRun Then
            For Each o As Objetus In Objects
                If TypeOf o.obj Is MyEvents Then o.obj.Load()
            Next
        End If
        isINITIALIZATED = False
        If isRun Then
            For Each o As Objetus In Objects
                If TypeOf o.obj Is MyEvents Then o.obj.RaiseCreate()
            Next
        End If
    End Sub
End Class
