' Subclass of C that implements MyEvents: it binds a PropertysRun to itself, Load adds a context
' menu and then sets SelectionLength to zero, and RaiseCreate raises Created.
Imports System.Windows.Forms

Friend Class runC
    Inherits C
    Implements MyEvents
    Public Props As PropertysRun = New PropertysRun(Me)

    Public Shadows Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)

        SelectionLength = 0
    End Sub

#Region "Raise"

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub

#End Region

End Class
