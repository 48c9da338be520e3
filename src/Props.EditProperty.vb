Imports System.IO.Ports

Partial Module Props
#Region "Свойства"


''' <summary>
''' Passes EditPr unchanged to peremens2.ShowPropInEditProperty and returns nothing itself.
''' </summary>
Public Sub ShowPropInEditProperty(ByVal EditPr As Object)

peremens2.ShowPropInEditProperty(EditPr) 

End Sub

#End Region
End Module
