' Makes a Windows Forms Timer usable as a project object with a PropertysRun bound to it and a
' default name from trans. Left and Top always read zero and discard writes, BringToFront,
' SendToBack and Load are empty, and RaiseCreate fires Created.
#Region "component"

Class runTm
    Inherits System.Windows.Forms.Timer
    Implements MyEvents, MyDialogs

#Region "Props"

    Public TypeObj As String = "PoluObj"
    Public defaultName As String = trans("Секундомер")
    Public MyObj
    Public Props As PropertysRun = New PropertysRun(Me)

    Property Name As String
        Get
            ' The name is assigned lazily: GiveName is called only while the stored name is empty,
            ' and its result is then kept for later reads.
            If Me.nam = "" Then Me.nam = proj.GiveName(defaultName)
            Return Me.nam
        End Get
        Set(value As String)
            Me.nam = value
        End Set
    End Property

    Property Left
        Get
            Return 0
        End Get
        Set(value)

        End Set
    End Property

    Property Top
        Get
            Return 0
        End Get
        Set(value)

        End Set
    End Property

#End Region

#Region "Event"

    Event Created(sender As Object, e As EventArgs) Implements MyEvents.Created

#End Region

#Region "Methods"

    Sub BringToFront()

    End Sub

    Sub SendToBack()

    End Sub

    Public Sub Load() Implements MyEvents.Load

    End Sub

    Public Sub RaiseCreate() Implements MyEvents.RaiseCreate
        RaiseEvent Created(Me, New System.EventArgs)
    End Sub

#End Region

    Private nam As String
End Class

#End Region
