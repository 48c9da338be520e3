''' <summary>
''' Checks how object descriptors are built and how their controls behave on load. It covers the
''' template list filled by CreatePustishki and the design and run controls built from the same
''' descriptor kind. It also covers the popup-menu, selection and column state kept across Load, the
''' Created event, and automatic naming. Several tests set the global proj to a new Project first,
''' so proj.Objects holds only the descriptors made in that test.
''' </summary>
Public Class ObjectsTests
    <Fact>
    Public Sub CreatePustishkiBuildsOneTemplateOfEachType()
        Guide.Begin()
        Dim pustishki As New SortedList
        CreatePustishki(pustishki)
        ' One template per type, 38 in all. Each template's control must point back to its
        ' template through MyObj.
        Assert.Equal(38, pustishki.Count)
        For Each shablon As Objetus In pustishki.Values
            Assert.Same(shablon, shablon.obj.MyObj)
        Next
        Assert.IsType(Of F)(pustishki("F").obj)
        Assert.IsType(Of runTm)(pustishki("Tm").obj)
        Assert.IsType(Of Tr)(pustishki("Tr").obj)
        Assert.IsType(Of Md)(pustishki("Md").obj)
    End Sub

    <Fact>
    Public Sub DescriptorsBuildDesignAndRunControls()
        ' The new Project starts with an empty proj.Objects, so the last assertion sees exactly
        ' these two descriptors in creation order.
        proj = New Project
        ' The second constructor argument picks the control class: False gives T and True gives
        ' runT. Only the run version is checked for the INPUT TYPE property and for SobytsUp being
        ' the same object as Sobytia.
        Dim dizain As New TextBoks(False, False)
        Dim zapusk As New TextBoks(False, True)
        Assert.IsType(Of T)(dizain.obj)
        Assert.IsType(Of runT)(zapusk.obj)
        Assert.Contains("INPUT TYPE", zapusk.PropertysUp)
        Assert.Same(zapusk.SobytsUp, zapusk.Sobytia)
        Assert.Equal({dizain, zapusk}, proj.Objects)
    End Sub

    <Fact>
    Public Sub LoadAttachesThePopupMenuAndKeepsListAndTableStates()
        Guide.Begin()
        proj = New Project
        Dim menu As New CMenu(False, True)
        SetProperty(menu, "Name", "Menu1")
        Dim s As New Label(False, True)
        Dim bez As New Label(False, True)
        ' Only s names Menu1 as its popup menu. After Load, only s gets that menu as
        ' ContextMenuStrip and bez keeps none.
        SetProperty(s, "Popup menu", "Menu1")
        s.obj.Load()
        bez.obj.Load()
        Assert.Same(menu.obj, s.obj.ContextMenuStrip)
        Assert.Null(bez.obj.ContextMenuStrip)

        Dim spisok As New ListBoks(False, True)
        ' Load must not reset a multi-select list back to SelectionMode.One.
        spisok.obj.SelectionMode = SelectionMode.MultiSimple
        spisok.obj.Load()
        Assert.NotEqual(SelectionMode.One, spisok.obj.SelectionMode)

        Dim tablica As New Table(False, True)
        tablica.obj.Columns.Add("A", "A")
        tablica.obj.Columns.Add("B", "B")
        ' DataGridView allows ColumnHeaderSelect only when no column is automatically sortable,
        ' hence this loop. selCol "1" must then come back after Load as SelectedColumns.
        For Each stolbec As DataGridViewColumn In tablica.obj.Columns
            stolbec.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        tablica.obj.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
        tablica.obj.Props.selCol = "1"
        tablica.obj.Load()
        Assert.Equal("1", tablica.obj.Props.SelectedColumns)

        Dim sozdan As Boolean = False
        ' The flag is read right after RaiseCreate, so the Created handler must run during that
        ' call.
        AddHandler CType(s.obj, MyEvents).Created, Sub(sender, e) sozdan = True
        s.obj.RaiseCreate()
        Assert.True(sozdan)
    End Sub

    <Fact>
    Public Sub GiveNameTakesTheLowestFreeNumber()
        Guide.Begin()
        ' With proj set to Nothing, a new LLb still gets the first numbered name.
        proj = Nothing
        Assert.Equal("Ссылка1", New LLb().Props.Name)
        proj = New Project
        Dim pervaya As New LinkLabel(False, True)
        Dim vtoraya As New LinkLabel(False, True)
        Assert.Equal("Ссылка1", pervaya.obj.Name)
        Assert.Equal("Ссылка2", vtoraya.obj.Name)
        ' Renaming the first link frees number 1, so the next link takes 1 again rather than 3.
        ' The timer is counted separately and also starts at 1.
        SetProperty(pervaya, "Name", "Home")
        Assert.Equal("Ссылка1", New LinkLabel(False, True).obj.Name)
        Dim taimer As New Timer(False, True)
        Assert.Equal("Секундомер1", taimer.obj.Name)
    End Sub
End Class
