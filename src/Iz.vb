''' <summary>
''' Whether a descriptor's obj is of a given control type.
''' </summary>
Public Module Iz
    ''' <summary>
    ''' Each test reads MyObj.obj through late binding, so MyObj must expose obj or the call fails
    ''' at run time. If obj is Nothing, TypeOf gives False.
    ''' </summary>
    Public Function IsRT(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is RT
    End Function

    Public Function IsTr(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is Tr
    End Function

    ''' <summary>
    ''' This tests for the control class F, not the descriptor Forms. TypeOf is also True for any
    ''' subclass of F.
    ''' </summary>
    Public Function IsFORM(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is F
    End Function

    Public Function IsDP(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is DP
    End Function

    Public Function IsTP(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is TP
    End Function

    Public Function IsC(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is C
    End Function

    Public Function IsL(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is L
    End Function

    Public Function IsCL(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is CL
    End Function

    Public Function IsTl(ByVal MyObj As Object) As Boolean
        Return TypeOf MyObj.obj Is Tl
    End Function
End Module
