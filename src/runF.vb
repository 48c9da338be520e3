Friend Class runF
    Inherits F
    Implements MyEvents
    Public Props As PropertysRun = New PropertysRun(Me)

    Public Shadows Event Created As MyEvents.CreatedEventHandler Implements MyEvents.Created

    ''' <summary>
    ''' Mono's Application.Exit raises FormClosing again on a window whose handler is still
    ''' running, and the handler exits again; that inner call is passed over.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        If zakryvaetsya Then Exit Sub
        zakryvaetsya = True
        Try
            MyBase.OnFormClosing(e)
        Finally
            zakryvaetsya = False
        End Try
    End Sub

    Public Sub Load() Implements MyEvents.Load
        Props.AddContextMenu("", False)
    End Sub

#Region "Raise"

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New EventArgs)
    End Sub

#End Region

    Private zakryvaetsya As Boolean
End Class
