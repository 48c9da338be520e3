' Pushes edits made directly on the live controls of the active form's selected objects back into
' their stored property values and the property list view. IzmenenieBylo walks the selection and,
' per object, IzmenenieBylo2 hands each relevant control value to izmenit, which writes it only
' when it differs from the stored one. A shared ByRef flag makes every write after the first send
' a union marker to UndoRedo, and fromIzmenenieBylo blocks re-entry while changes are applied.
' IzmenenieByloExpert and izmenitExp do the same for row and column settings of Tl objects, and
' SrazuPerevoditHW looks words up in Papks.
Partial Module Props
    Public Sub IzmenenieBylo(Optional ByVal withNoMarkerVis As Boolean = True)
        Dim i As Integer
        ' Passed ByRef through every object, so it turns True once any property of any selected
        ' object was written.
        Dim bilo As Boolean = False
        If proj.ActiveForm Is Nothing Then Exit Sub
        If proj.ActiveForm.ActiveObj Is Nothing Then Exit Sub
        For i = 0 To proj.ActiveForm.ActiveObj.Length - 1
            IzmenenieBylo2(proj.ActiveForm.ActiveObj(i), bilo)
        Next
        If bilo Then MainForm.ReSelectedListViewOneItem()
        ' The marker is redrawn only when the caller passes False.
        If Not withNoMarkerVis And MainForm.Peremeschatel.Focused = False Then proj.ActiveForm.marker_vis()
        ' Cleared here as well, so a guard left set by an early return cannot block later calls.
        fromIzmenenieBylo = False
    End Sub
    Sub IzmenenieBylo2(ByVal myObj As Object, Optional ByRef mozhno As Boolean = False)
        ' Skips objects while an update is already running, because writing properties can trigger
        ' this routine again.
        If fromIzmenenieBylo Then Return
        fromIzmenenieBylo = True
        ' Every non-RT object compares its control's Text with the stored "Текст" property.
        If Not Iz.IsRT(myObj) Then izmenit(UCase(trans("Текст", False, False, False, False)), myObj.obj.Text, myObj, mozhno)
        If Iz.IsTr(myObj) Then izmenit(UCase(trans("Текст поля", False, False, False, False)), myObj.obj.TextB.Text, myObj, mozhno)
        If Not Iz.IsFORM(myObj) Then
            ' Forms have no X or Y to sync.
            izmenit(UCase(trans("X", False, False, False, False)), myObj.obj.Left, myObj, mozhno)
            izmenit(UCase(trans("Y", False, False, False, False)), myObj.obj.Top, myObj, mozhno)
        End If
        izmenit(UCase(trans("Вышина", False, False, False, False)), myObj.obj.Height, myObj, mozhno)
        izmenit(UCase(trans("Ширина", False, False, False, False)), myObj.obj.Width, myObj, mozhno)
        If Iz.IsDP(myObj) Then izmenit(UCase(trans("Расстояние разделителя", False, False, False, False)), myObj.obj.SplitterDistance, myObj, mozhno)
        If Iz.IsTP(myObj) Then izmenit(UCase(trans("Позиция выделенной закладки", False, False, False, False)), myObj.obj.SelectedIndex, myObj, mozhno)
        If Iz.IsC(myObj) Or Iz.IsL(myObj) Or Iz.IsCL(myObj) Then
            izmenit(UCase(trans("Номер выделенной записи", False, False, False, False)), myObj.obj.SelectedIndex, myObj, mozhno)
            izmenit(UCase(trans("Выделенная запись", False, False, False, False)), myObj.obj.SelectedItem, myObj, mozhno)
        End If
        If Iz.IsL(myObj) Then
            ' Multi-selection is joined with commas before comparing; indices 1 and 3 give "1,3".
            izmenit(UCase(trans("Номера выделенных записей", False, False, False, False)), String.Join(",", CType(myObj.obj.SelectedIndices, ListBox.SelectedIndexCollection).Cast(Of Integer)), myObj, mozhno)
            izmenit(UCase(trans("Выделенные записи", False, False, False, False)), String.Join(",", CType(myObj.obj.SelectedItems, ListBox.SelectedObjectCollection).Cast(Of Object)), myObj, mozhno)
        End If

        fromIzmenenieBylo = False
    End Sub
    Sub izmenit(ByVal prop As String, ByVal value As String, ByVal myObj As Object, ByRef mozhno As Boolean)
        If myObj.PropertysUp Is Nothing Then Exit Sub
        ' Numeric values arrive converted to strings, so Left = 15 is compared as "15". Only
        ' properties listed in PropertysUp are written.
        If GetProperty(myObj, prop, "").str <> value And Array.IndexOf(myObj.PropertysUp, prop) <> -1 Then
            ' mozhno is already True for every change after the first, so UndoRedo gets the union
            ' marker before those writes.
            If mozhno Then proj.UndoRedo("#Union Undos(Redos)", "", "", "")
            If myObj.GetMyForm() IsNot Nothing Then myObj.GetMyForm().SetPropertys(prop, value, "", myObj) 'lagg?

            mozhno = True
            MainForm.RefreshListViewOneItem(prop, value) 'lagg? 
        End If
    End Sub
    Sub IzmenenieByloExpert()
        Dim i As Integer
        Dim o
        Dim bilo As Boolean = False
        If fromIzmenenieBylo Then Exit Sub
        fromIzmenenieBylo = True
        If proj.ActiveForm Is Nothing Then fromIzmenenieBylo = False : Exit Sub
        If proj.ActiveForm.ActiveObj Is Nothing Then fromIzmenenieBylo = False : Exit Sub
        For i = 0 To proj.ActiveForm.ActiveObj.Length - 1
            o = proj.ActiveForm.ActiveObj(i)
            ' Only Tl objects carry these row and column settings.
            If Not Iz.IsTl(o) Then Continue For
            izmenitExp(UCase(trans("Номера выделенных строк", False, False, False, False)), o.obj.Props.selRows, o.obj.Props.SelectedRows, bilo)
            izmenitExp(UCase(trans("Номера выделенных столбцов", False, False, False, False)), o.obj.Props.selCol, o.obj.Props.SelectedColumns, bilo)
            izmenitExp(UCase(trans("Ширина столбцов", False, False, False, False)), o.obj.Props.colsWids, o.obj.Props.WidthOfColumns, bilo)
            izmenitExp(UCase(trans("Вышина строк", False, False, False, False)), o.obj.Props.RowsH, o.obj.Props.HeightOfRows, bilo)
        Next
        If bilo Then MainForm.ReSelectedListViewOneItem()
        fromIzmenenieBylo = False
    End Sub
    Sub izmenitExp(ByVal prop As String, ByRef varPrivatePropertys As Object, ByVal varPublicPropertys As Object, ByRef bilo As Boolean)

        ' The public value is copied on every call without any comparison. bilo therefore becomes
        ' True whenever a Tl object is selected.
        varPrivatePropertys = varPublicPropertys
        bilo = True
        MainForm.RefreshListViewOneItem(prop, varPublicPropertys)
    End Sub


    Public Function SrazuPerevoditHW(ByVal word As String) As String
        If Papks.ContainsKey(LCase(word)) Then
            ' When isCompilBest is set, the result is a lookup expression to run later, for
            ' example "Abc" becomes Papks(LCase("Abc")). Otherwise the stored value is inlined in
            ' quotes. A word that is not a key returns Nothing.
            If Not isCompilBest Then Return """" & Papks(LCase(word)) & """" Else Return "Papks(LCase(""" & word & """))"
        Else : Return Nothing
        End If
    End Function

End Module
