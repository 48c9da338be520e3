''' <summary>
''' Run-time picture box: Load attaches a context menu through its PropertysRun Props, and
''' RaiseCreate raises Created with empty EventArgs.
''' </summary>
Class runPb
    Inherits Pb
    Implements MyEvents
    Public Props As New PropertysRun(Me)
    Public Event Created(ByVal sender As Object, ByVal e As System.EventArgs) Implements MyEvents.Created
    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub
    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub
End Class
