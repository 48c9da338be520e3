' Reacts to a value change on Window10OBJ70 by reading the value of "Window1.OBJ7" as a file path
' and updating two other objects, each found by its unique name through
' RunProj.GetObjFromUniqName. The label "Window1.OBJL7" receives the file-name part of the path.
' The image "Window1.OBJI7" receives the path itself when its extension is one of nine image
' types. A PropertysSobyt record is opened before these updates and closed with Zavershit after
' both are done.
Partial Module CodeAlg


    Public Sub Window10OBJ70_Changedvalue(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Window10OBJ70.ChangedValue
        ' While RunProj.isINITIALIZATED is True nothing runs, so Sobyt is never created and
        ' Zavershit is never called.
        If RunProj.isINITIALIZATED = True Then Exit Sub
        ' Sobyt holds the sender's object, the event args and the "Changed value" text; nothing
        ' else in this handler reads it before Zavershit.
        Dim Sobyt As New PropertysSobyt(Window10OBJ70.MyObj, e, Nothing, "Changed value")
        ' The shared "Files and paths" object produces the file name, and the label is updated
        ' whatever the extension turns out to be. Each GetObjFromUniqName call looks the object up
        ' again rather than reusing an earlier result.
        RunProj.GetObjFromUniqName("Window1.OBJL7").Props.Text = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)
        ' Both sides go through UCase, so case is ignored: an extension of ".Png" becomes ".PNG"
        ' and matches the ".png" branch. The branches are tried in order, and each one recomputes
        ' the extension. All nine accepted extensions assign the same path to the image.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".bmp")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".png")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".jpg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".jpeg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".tif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".tiff")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".gif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".ico")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value)) = UCase(".cur")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value
        Else
            ' Any extension outside the nine listed ends up here, and Image is set to the text
            ' "Nothing" rather than to a null reference.
            RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Image = "Nothing"
        End If
        ' Called only after the label and image are set, pairing with Sobyt created above.
        Sobyt.Zavershit()
    End Sub

End Module
