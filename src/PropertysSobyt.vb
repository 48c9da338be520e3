''' <summary>
''' The record of one event: its parameters by MyZnak and the upper-cased translated name. Errors
''' ignored during it are no longer ignored once it ends.
''' </summary>
Public Class PropertysSobyt
    Public MyObj As Object
    Public Paramy As New Hashtable
    ''' <summary>
    ''' The record of the event now running, and the one during which errors are ignored.
    ''' </summary>
    Public Shared Tekushiy, Ignoriruet As PropertysSobyt
    Private predydushiy As PropertysSobyt

    Sub New(ByVal MyObj As Object, ByVal e As EventArgs, Optional ByVal x As Object = Nothing, Optional ByVal name As String = "")
        Me.MyObj = MyObj
        If TypeOf e Is KeyEventArgs Then
            For Each klavisha As DictionaryEntry In Keyz
                If klavisha.Value = CType(e, KeyEventArgs).KeyCode Then
                    Paramy(MyZnak & UCase(trans("Нажатая клавиша"))) = klavisha.Key
                    Exit For
                End If
            Next
        End If
        predydushiy = Tekushiy
        Tekushiy = Me
    End Sub

    Public Function ParamyUp(ByVal nameUp As String) As String
        If Paramy.ContainsKey(nameUp) Then Return Paramy(nameUp)
        Return ""
    End Function

    Public Sub Zavershit()
        If Ignoriruet Is Me Then Ignoriruet = Nothing
        Tekushiy = predydushiy
    End Sub
End Class
