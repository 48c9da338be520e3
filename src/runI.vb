Imports System


''' <summary>
''' Run-time frame, visible only within its assembly; Props is made first so Load can add the menu.
''' </summary>
Friend Class runI : Inherits I : Implements MyEvents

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
