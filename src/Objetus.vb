''' <summary>
''' Base of every descriptor: its control or component, its events, its form, and the values its
''' properties were given.
''' </summary>
Public Class Objetus
    Public obj As Object
    Public Sobytia() As String
    Public Picture As String
    ''' <summary>
    ''' The Forms descriptor the object stands on; a form's is itself.
    ''' </summary>
    Public MyForm As Forms
    ''' <summary>
    ''' Kept values, by upper-cased property name: those the control has no member for, and in the
    ''' designer all of them.
    ''' </summary>
    Public Svoistva As New Hashtable

    Public Function GetMyForm() As Forms
        Return MyForm
    End Function

    ''' <summary>
    ''' Binds descriptor and control both ways; an object that is not blank joins the project.
    ''' </summary>
    Public Sub CreateObject(ByVal control As Object, ByVal holostoi As Boolean, ByVal isRun As Boolean, ByVal fromEng As Boolean)
        obj = control
        control.MyObj = Me
        If Not holostoi And proj IsNot Nothing Then proj.Objects.Add(Me)
    End Sub
End Class
