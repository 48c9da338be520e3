''' <summary>
''' The designer's window: the property list of the selected object, its edit box, the mover and
''' the hint menu.
''' </summary>
Public Class MainForm
    Inherits Form
    Public ListView1 As New ListView With {.View = View.Details, .Dock = DockStyle.Fill, .FullRowSelect = True}
    Public EditProperty As New TextBox With {.Dock = DockStyle.Bottom}
    ''' <summary>
    ''' Holds the focus while objects are moved.
    ''' </summary>
    Public Peremeschatel As New Windows.Forms.Button With {.Dock = DockStyle.Top, .Text = trans("Переместить")}
    Public HWMenu As New ContextMenuStrip

    Sub New()
        ListView1.Columns.Add(trans("Свойство"))
        ListView1.Columns.Add(trans("Значение"))
        Controls.AddRange({ListView1, EditProperty, Peremeschatel})
        EditProperty.ContextMenuStrip = HWMenu
    End Sub

    ''' <summary>
    ''' Sets the row's value, adding the row when it is missing.
    ''' </summary>
    Public Sub RefreshListViewOneItem(ByVal prop As String, ByVal value As String)
        For Each item As ListViewItem In ListView1.Items
            If UCase(item.Text) = UCase(prop) Then
                item.SubItems(1).Text = value
                Exit Sub
            End If
        Next
        ListView1.Items.Add(New ListViewItem({prop, value}))
    End Sub

    Public Sub ReSelectedListViewOneItem()
        If ListView1.SelectedItems.Count = 0 Then
            Props.ShowPropInEditProperty(Nothing)
        Else
            Props.ShowPropInEditProperty(ListView1.SelectedItems(0))
        End If
    End Sub

    ''' <summary>
    ''' One submenu per hint category, its words as items.
    ''' </summary>
    Public Sub CreateHWMenu()
        HWMenu.Items.Clear()
        For Each kategoria As DictionaryEntry In HWCategrsSort
            Dim podmenu As New ToolStripMenuItem(CStr(kategoria.Key))
            For Each slovo As String In kategoria.Value
                podmenu.DropDownItems.Add(slovo)
            Next
            HWMenu.Items.Add(podmenu)
        Next
    End Sub
End Class
