''' <summary>
''' Design-time properties of a control (LLb's Props), read and written on the control itself.
''' </summary>
Public Class Propertys
    ''' <summary>
    ''' Every accessor reads or writes the owner control directly, so nothing is stored here and a
    ''' read returns the control's current value.
    ''' </summary>
    Private hozyain As Control

    ''' <summary>
    ''' owner must not be Nothing, because every property getter and setter dereferences it.
    ''' </summary>
    Sub New(ByVal owner As Control)
        hozyain = owner
    End Sub

    Property Name As String
        Get
            Return hozyain.Name
        End Get
        Set(ByVal value As String)
            hozyain.Name = value
        End Set
    End Property

    Property Text As String
        Get
            Return hozyain.Text
        End Get
        Set(ByVal value As String)
            hozyain.Text = value
        End Set
    End Property

    Property Width As Integer
        Get
            Return hozyain.Width
        End Get
        Set(ByVal value As Integer)
            hozyain.Width = value
        End Set
    End Property

    Property Height As Integer
        Get
            Return hozyain.Height
        End Get
        Set(ByVal value As Integer)
            hozyain.Height = value
        End Set
    End Property
End Class
