''' <summary>
''' Designer-mode tests. Design rebuilds the shared tables, clears RunProj and loads Program.txt
''' into a new proj, then makes its first object the active form. The tests check that IzmenenieBylo
''' and IzmenenieByloExpert copy live control state into properties, the undo list, MainForm's list
''' and edit box, and that CreateHelpWords builds the hint menu. All tests share module state and
''' MainForm's default instance.
''' </summary>
Public Class DesignerTests
    Private Function Design() As Forms
        CreateArrays()
        CreateTables()
        CreateHelpWords()
        ' With RunProj Nothing, isRUN is False, so the load runs in designer mode.
        RunProj = Nothing
        proj = New Project
        proj.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Program.txt"), False)
        ' Assumes the first loaded object is a form.
        proj.ActiveForm = proj.Objects(0)
        Return proj.ActiveForm
    End Function

    <Fact>
    Public Sub IzmenenieByloWritesLiveChangesAsOneUndoStep()
        Dim okno As Forms = Design()
        Dim text1 As Objetus = okno.obj.Controls("Text1").MyObj
        Dim label1 As Objetus = okno.obj.Controls("Label1").MyObj
        okno.ActiveObj = {text1, label1}
        My.MyProject.Forms.MainForm.Show()
        Dim spisok As ListView = My.MyProject.Forms.MainForm.ListView1
        spisok.Items.Clear()
        My.MyProject.Forms.MainForm.RefreshListViewOneItem("X", "10")
        spisok.Items(0).Selected = True
        ' Undo count before the change, to check that one step is added.
        Dim shagi As Integer = proj.Undos.Count

        text1.obj.Left = 55
        label1.obj.Text = "moved"
        ' The controls were changed directly. This call writes both changes back as properties in
        ' a single undo step holding at least one entry per object.
        IzmenenieBylo(False)

        Assert.Equal("55", GetProperty(text1, "X").str)
        Assert.Equal("moved", GetProperty(label1, "Text").str)
        Assert.Equal(shagi + 1, proj.Undos.Count)
        Assert.True(proj.Undos.Last().Count >= 2)
        Assert.Equal("55", spisok.Items(0).SubItems(1).Text)
        Assert.Equal("55", My.MyProject.Forms.MainForm.EditProperty.Text)
        Assert.Equal(2, okno.Markers.Count)
        Props.ShowPropInEditProperty(Nothing)
        Assert.Equal("", My.MyProject.Forms.MainForm.EditProperty.Text)

        Dim zapisi As New ListBoks(False, False)
        zapisi.MyForm = okno
        zapisi.obj.Items.AddRange({"a", "b", "c"})
        zapisi.obj.SelectionMode = SelectionMode.MultiSimple
        ' The stored property says index 1, while the live selection becomes 0 and 2. The call
        ' must take the live one, joined with commas.
        SetProperty(zapisi, "Номера выделенных записей", "1")
        zapisi.obj.ClearSelected()
        zapisi.obj.SetSelected(0, True)
        zapisi.obj.SetSelected(2, True)
        okno.ActiveObj = {zapisi}
        IzmenenieBylo()
        Assert.Equal("0,2", GetProperty(zapisi, "Номера выделенных записей").str)
        Assert.Equal("a,c", GetProperty(zapisi, "Выделенные записи").str)
        Assert.Equal(2, zapisi.obj.SelectedIndices.Count)
    End Sub

    <Fact>
    Public Sub IzmenenieByloExpertKeepsTheTablesLiveSelection()
        Dim okno As Forms = Design()
        ' isRun True builds runTl, whose Props hold the selection fields checked below.
        Dim tablica As New Table(False, True)
        tablica.obj.Columns.Add("A", "A")
        tablica.obj.Rows.Add(2)
        tablica.obj.ClearSelection()
        tablica.obj.Rows(1).Selected = True
        okno.ActiveObj = {tablica}

        IzmenenieByloExpert()

        Assert.Equal("1", tablica.obj.Props.selRows)
        Assert.Equal(tablica.obj.Props.WidthOfColumns, tablica.obj.Props.colsWids)
        Assert.Equal(tablica.obj.Props.HeightOfRows, tablica.obj.Props.RowsH)
        Assert.Contains(My.MyProject.Forms.MainForm.ListView1.Items.Cast(Of ListViewItem), Function(r) r.Text = UCase("Номера выделенных строк") And r.SubItems(1).Text = "1")
    End Sub

    <Fact>
    Public Sub CreateHelpWordsBuildsTheHintMenuInTheDesigner()
        Design()
        ' CreateHelpWords builds the menu only while isDevelop is True, so the flag is reset
        ' afterwards for the other tests.
        isDevelop = True
        CreateHelpWords()
        isDevelop = False
        Dim menu As ContextMenuStrip = My.MyProject.Forms.MainForm.HWMenu
        Assert.Equal(HWCategrsSort.Count, menu.Items.Count)
        Assert.Equal(CType(HWCategrsSort.GetByIndex(0), String()).Length, CType(menu.Items(0), ToolStripMenuItem).DropDownItems.Count)
    End Sub
End Class
