''' <summary>
''' Builds a designer link label: construction names it with proj.GiveName(defaultName) when a
''' project exists, or defaultName plus "1" when none does, then copies that name into its text and
''' gives it a 75 by 13 size.
''' </summary>
Public Class LLb : Inherits Windows.Forms.LinkLabel
    Public TypeObj As String = "Obi4niy"
    Public defaultName As String = trans("Ссылка", False, False, False, False)
    Public Props As New Propertys(Me)
    Public LastProp As String = trans("Ссылка надписи", False, False, False, False)
    Public LastSobyt As String = trans("Клик по ссылке", False, False, False, False)
    Public MyObj As Object
    Sub New()
        If proj Is Nothing Then
            Props.Name = defaultName + "1"
        Else
            Props.Name = proj.GiveName(defaultName)
        End If
        Props.Text = Props.Name
        Props.Width = 75
        Props.Height = 13
    End Sub
End Class
