''' <summary>
''' Subclass of M that carries a PropertysRun tied to itself and raises Created on RaiseCreate. Its
''' Load does nothing.
''' </summary>
Friend Class runM
    Inherits M
    Implements MyEvents
    Public Props As PropertysRun = New PropertysRun(Me)

    Public Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    Public Sub Load() Implements MyEvents.Load

    End Sub

#Region "Raise"

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub

#End Region

End Class
