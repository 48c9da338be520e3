Public Module peremens2
    ''' <summary>
    ''' Shows the property row EditPr (an item of MainForm's list) in MainForm's edit box; Nothing
    ''' empties it.
    ''' </summary>
    Public Sub ShowPropInEditProperty(ByVal EditPr As Object)
        MainForm.EditProperty.Tag = EditPr
        If EditPr Is Nothing Then
            MainForm.EditProperty.Text = ""
        Else
            MainForm.EditProperty.Text = EditPr.SubItems(1).Text
        End If
    End Sub
End Module
