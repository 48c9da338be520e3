Class runLb
    Inherits Lb
    Implements MyEvents
    Public Props As New PropertysRun(Me)
    Public Event Created(ByVal sender As Object, ByVal e As System.EventArgs) Implements MyEvents.Created
    Public Sub Load()
        ' Nothing in this class calls Load, so the context menu is added only when a caller runs
        ' it.
        Props.AddContextMenu("", False)
    End Sub
    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub
End Class
