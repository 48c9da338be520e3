Friend Class runF
    Inherits F
    Implements MyEvents
    Public Props As PropertysRun = New PropertysRun(Me)

    Public Shadows Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub

#Region "Raise"

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub

#End Region

End Class
