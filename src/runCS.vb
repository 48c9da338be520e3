' Declares runCS, which extends CS with a PropertysRun helper built from itself, a Load that adds
' a context menu, and RaiseCreate, which fires Created.
Imports System


Class runCS : Inherits CS : Implements MyEvents

    Public Props As PropertysRun

    Public Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    Public Sub New()
        Props = New PropertysRun(Me)
    End Sub

    Public Overloads Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub

    Public Overloads Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub

End Class
