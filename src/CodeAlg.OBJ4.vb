' When Window10OBJ40 reports a changed value, the handler reads the Value of the object named
' "Window1.OBJ4" and updates two other named objects from it. It sets the text of "Window1.OBJL4"
' to the file-name result of the "_Useful objects._Files and paths" helper. It sets the image of
' "Window1.OBJI4" to that same path when the extension is one of nine image extensions, and
' otherwise to the literal string "Nothing". Every object is looked up by unique name through
' RunProj, and the work is bracketed by creating a PropertysSobyt and calling its Zavershit.
Partial Module CodeAlg

    Public Sub Window10OBJ40_Changedvalue(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Window10OBJ40.ChangedValue
        ' While RunProj.isINITIALIZATED is True, the handler returns before SOBYT exists, so
        ' neither object is updated and Zavershit is not called.
        If RunProj.isINITIALIZATED = True Then : Exit Sub
        End If
        ' SOBYT carries the sender's MyObj, the event args and the name "Changed value"; it must
        ' stay open until Zavershit at the end.
        Dim SOBYT As New PropertysSobyt(Window10OBJ40.MyObj, e, Nothing, "Changed value")
        ' The label is updated before the extension test, so it changes for every value, image or
        ' not.
        RunProj.GetObjFromUniqName("Window1.OBJL4").Props.Text = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)

        ' Both sides are uppercased, so case does not matter: if Getextension returns ".Jpeg",
        ' UCase gives ".JPEG", which equals UCase(".jpeg"), and the fourth branch sets the image.
        ' Each branch recomputes Getextension and assigns the same path.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".bmp")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".png")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".jpg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".jpeg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".tif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".tiff")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".gif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".ico")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value)) = UCase(".cur")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value
        Else
            ' Unmatched extensions, including an empty one, get the string "Nothing", not the
            ' Nothing keyword.
            RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Image = "Nothing"
        End If

        ' Reached on every path past the guard, so SOBYT is always closed once it has been
        ' created.
        SOBYT.Zavershit()
    End Sub

End Module
