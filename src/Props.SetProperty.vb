' Sets a named property through SetPropertyMethod and maps its error result to Yes for success or
' an unlisted property, Cancel, or No.
Imports System.Reflection
Imports System.Runtime.InteropServices.Marshal

Partial Module Props


#Region "Manage properties"
    Function SetProperty(ByVal MyObj As Object, ByVal prop As String, ByVal value As String, Optional ByVal fromEng As Boolean = False) As MsgBoxResult
        ' Uppercased so the name can match the entries of PropertysUp.
        prop = UCase(prop)

        If MyObj Is Nothing Then
        ElseIf Array.IndexOf(MyObj.PropertysUp, prop) = -1 Then
            ' An unlisted property is skipped but still reported as success.
            Return MsgBoxResult.Yes
        Else

            Dim myerr As peremens.ErrString = SetPropertyMethod(MyObj, prop, value, , fromEng)

            If myerr.err <> "" Then
                If myerr.str = "Cancel" Then
                    Return MsgBoxResult.Cancel
                Else
                    ' The warning is not shown when the error is marked "MsgBox ne nado" or
                    ' peremens.IsHttpCompil is set.
                    If Not (myerr.str = "MsgBox ne nado") And Not peremens.IsHttpCompil Then
                        MsgBox(myerr.err, MsgBoxStyle.Exclamation)
                    End If
                    Return MsgBoxResult.No
                End If
            Else
                Return MsgBoxResult.Yes
            End If

        End If
    End Function
#End Region

End Module
