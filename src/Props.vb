Partial Module Props
    Dim rnd As New Random()

    ''' <summary>
    ''' Returns an ErrString wrapping Nothing when the object, its PropertysUp list or the requested
    ''' name is missing; otherwise it delegates to GetPropertyMethod.
    ''' </summary>
    Public Function GetProperty(ByVal MyObj As Object, ByVal prop As String, Optional ByVal word As String = "") As peremens.ErrString
     
        ' Array.IndexOf compares exactly, so this uppercased name only matches PropertysUp entries
        ' that are also uppercase.
        prop = UCase(prop)
        If MyObj Is Nothing Then Return New peremens.ErrString(Nothing)
        If MyObj.PropertysUp Is Nothing Then Return New peremens.ErrString(Nothing)
        If Array.IndexOf(MyObj.PropertysUp, prop) = -1 Then Return New peremens.ErrString(Nothing)

        Return GetPropertyMethod(MyObj, prop, word, Nothing)

    End Function


End Module
