''' <summary>
''' Binds a PropertysRun to this Cr-derived object; Load asks it to add a context menu with an empty
''' argument, and RaiseCreate fires Created.
''' </summary>
Class runCr
    Inherits Cr
    Implements MyEvents

#Region "Props"

    Public Props As PropertysRun = New PropertysRun(Me)

#End Region

#Region "Event"

    Event Created(sender As Object, e As EventArgs) Implements MyEvents.Created

#End Region

#Region "Methods"

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("")
    End Sub

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub

#End Region

End Class
