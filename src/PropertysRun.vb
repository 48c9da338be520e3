''' <summary>
''' A run control's Props. The generated code reaches the descriptor's properties, functions and
''' methods late-bound, by the translated name with MyZnak and spaces dropped; the real members
''' below serve the compiled callers.
''' </summary>
Public Class PropertysRun
    Inherits System.Dynamic.DynamicObject

    Public selRows, selCol, colsWids, RowsH As String
    ''' <summary>
    ''' Typed Object, so MyObj, SelectionMode, SelectedRows and the other members are late-bound,
    ''' and a member the owner lacks fails only when it is used.
    ''' </summary>
    Private hozyain As Object

    Sub New(ByVal owner As Object)
        hozyain = owner
    End Sub

    ''' <summary>
    ''' Reads without arguments go to GetProperty; reads with arguments and methods to
    ''' GetPropertyMethod.
    ''' </summary>
    Public Overrides Function TryInvokeMember(ByVal binder As System.Dynamic.InvokeMemberBinder, ByVal args() As Object, ByRef result As Object) As Boolean
        ' The property list is searched first; NaitiImya compares the call name after upper-casing
        ' it.
        Dim prop As String = NaitiImya(binder.Name, hozyain.MyObj.PropertysUp)
        Dim otvet As peremens.ErrString
        ' A property name called with arguments falls through to GetPropertyMethod along with the
        ' method names.
        If prop IsNot Nothing And args.Length = 0 Then
            otvet = GetProperty(hozyain.MyObj, prop)
        Else
            If prop Is Nothing Then prop = NaitiImya(binder.Name, hozyain.MyObj.MethodsUp)
            ' Returning False lets the dynamic binder throw its usual missing-member exception.
            If prop Is Nothing Then Return False
            otvet = GetPropertyMethod(hozyain.MyObj, prop, "", args)
        End If
        ' On error the caller gets "" and True, so no exception reaches it; the message box is
        ' skipped when str is "MsgBox ne nado" or when IsHttpCompil is set.
        If otvet.err <> "" Then
            If otvet.str <> "MsgBox ne nado" And Not peremens.IsHttpCompil Then MsgBox(otvet.err, MsgBoxStyle.Exclamation)
            result = ""
        Else
            result = otvet.str
        End If
        Return True
    End Function

    Public Overrides Function TrySetMember(ByVal binder As System.Dynamic.SetMemberBinder, ByVal value As Object) As Boolean
        Dim prop As String = NaitiImya(binder.Name, hozyain.MyObj.PropertysUp)
        ' Only properties can be assigned; a method name or an unknown name returns False.
        If prop Is Nothing Then Return False
        SetProperty(hozyain.MyObj, prop, value)
        Return True
    End Function

    Private Function NaitiImya(ByVal name As String, ByVal spisok() As String) As String
        If spisok Is Nothing Then Return Nothing
        For Each prop As String In spisok
            ' Entries must already be upper case, because only the call name is upper-cased. For
            ' example, entry "SELECTED ITEM" matches a call to SelectedItem: "SELECTEDITEM" on
            ' both sides.
            If prop.Replace(MyZnak, "").Replace(" ", "") = UCase(name) Then Return prop
        Next
        Return Nothing
    End Function

    ReadOnly Property MainForm As String
        Get
            Return GetProperty(hozyain.MyObj, trans("Главная форма")).str
        End Get
    End Property

    ReadOnly Property ForbidClose As String
        Get
            Return GetProperty(hozyain.MyObj, trans("Запретить закрытие")).str
        End Get
    End Property

    ''' <summary>
    ''' Gives the control the ContextMenuStrip of the CMenu object named by name, or by its own
    ''' popup menu property when name is "".
    ''' </summary>
    Public Sub AddContextMenu(ByVal name As String, Optional ByVal flag As Boolean = False)
        If Not TypeOf hozyain Is Control Or proj Is Nothing Then Exit Sub
        If name = "" Then name = GetProperty(hozyain.MyObj, trans("Всплывающее меню")).str
        If name = "" Then Exit Sub
        ' The loop does not stop at a match, so among several CMenu objects with that name the
        ' last one wins. With no match the menu stays as it was.
        For Each o As Objetus In proj.Objects
            If TypeOf o Is CMenu AndAlso o.obj.Name = name Then hozyain.ContextMenuStrip = o.obj
        Next
    End Sub

    Property MultiSelectItems As String
        Get
            ' Any mode other than One, None included, reads as yes. The setter only ever writes
            ' MultiExtended or One.
            If hozyain.SelectionMode = SelectionMode.One Then Return trans("Нет")
            Return trans("Да")
        End Get
        Set(ByVal value As String)
            hozyain.SelectionMode = If(daornet(value), SelectionMode.MultiExtended, SelectionMode.One)
        End Set
    End Property

    Property SelectedRows As String
        Get
            ' Indexes are joined by bare commas in the collection's order, so selected rows 0 and
            ' 2 give "0,2" or "2,0".
            Return String.Join(",", CType(hozyain.SelectedRows, DataGridViewSelectedRowCollection).Cast(Of DataGridViewRow).Select(Function(r) r.Index))
        End Get
        Set(ByVal value As String)
            ' Clearing first makes the value replace the selection rather than add to it; an index
            ' past the last row throws.
            hozyain.ClearSelection()
            For Each nomer As Integer In Nomera(value)
                hozyain.Rows(nomer).Selected = True
            Next
        End Set
    End Property

    Property SelectedColumns As String
        Get
            Return String.Join(",", CType(hozyain.SelectedColumns, DataGridViewSelectedColumnCollection).Cast(Of DataGridViewColumn).Select(Function(c) c.Index))
        End Get
        Set(ByVal value As String)
            hozyain.ClearSelection()
            For Each nomer As Integer In Nomera(value)
                hozyain.Columns(nomer).Selected = True
            Next
        End Set
    End Property

    Property WidthOfColumns As String
        Get
            Return String.Join(",", CType(hozyain.Columns, DataGridViewColumnCollection).Cast(Of DataGridViewColumn).Select(Function(c) c.Width))
        End Get
        Set(ByVal value As String)
            Dim shiriny() As Integer = Nomera(value)
            ' Math.Min bounds the loop, so extra widths are ignored and columns past the list keep
            ' their width: "50,80" on three columns sets only the first two.
            For i As Integer = 0 To Math.Min(shiriny.Length, hozyain.Columns.Count) - 1
                hozyain.Columns(i).Width = shiriny(i)
            Next
        End Set
    End Property

    Property HeightOfRows As String
        Get
            Return String.Join(",", CType(hozyain.Rows, DataGridViewRowCollection).Cast(Of DataGridViewRow).Select(Function(r) r.Height))
        End Get
        Set(ByVal value As String)
            Dim vyshiny() As Integer = Nomera(value)
            For i As Integer = 0 To Math.Min(vyshiny.Length, hozyain.Rows.Count) - 1
                hozyain.Rows(i).Height = vyshiny(i)
            Next
        End Set
    End Property

    Private Function Nomera(ByVal spisok As String) As Integer()
        ' An empty string clears nothing here and yields no numbers. Any piece that CInt cannot
        ' read, including an empty one from ",,", throws.
        If spisok = "" Then Return New Integer() {}
        Return spisok.Split(","c).Select(Function(s) CInt(s)).ToArray()
    End Function
End Class
