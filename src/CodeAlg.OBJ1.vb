' Reacts to a value change on Window10OBJ10 by reading the path held in Window1.OBJ1, showing its
' file name in Window1.OBJL1 and, when the extension is one of nine image types, loading that path
' into Window1.OBJI1. Every object is looked up by its unique name through
' RunProj.GetObjFromUniqName each time it is used. The file name and extension both come from the
' "_Useful objects._Files and paths" helper object. The work sits between a PropertysSobyt record
' created first and closed with Zavershit last.
Partial Friend Module CodeAlg


    Public Sub Window10OBJ10_Changedvalue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Window10OBJ10.ChangedValue
        ' While RunProj.isINITIALIZATED is true, the handler leaves at once, so the label and
        ' image stay unchanged and no event record is created.
        If RunProj.isINITIALIZATED Then
            Exit Sub
        End If


        ' Records the event with Window10OBJ10's MyObj as source, the incoming arguments and the
        ' "Changed value" label; the Zavershit call at the end closes it.
        Dim Sobyt As New PropertysSobyt(Window10OBJ10.MyObj, e, Nothing, "Changed value")
        ' The label gets the file name before and apart from the extension test, so a non-image
        ' path still shows its name. Each branch condition fetches the extension again, so a path
        ' matching none of bmp, png, jpg, jpeg, tif, tiff, gif, ico or cur runs Getextension nine
        ' times.
        RunProj.GetObjFromUniqName("Window1.OBJL1").Props.Text = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)
        ' The extension checks below compare upper-cased text, so an extension such as .PNG or
        ' .Png takes the .png branch.
        ''Получить Расширение файла
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".bmp")) Then
            '.bmp
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".png")) Then
            '.png
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".jpg")) Then
            '.jpg
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".jpeg")) Then
            '.jpeg
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".tif")) Then
            '.tif 
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".tiff")) Then
            '.tiff 
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".gif")) Then
            '.gif 
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".ico")) Then
            '.ico 
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value)) = UCase(".cur")) Then
            '.cur 
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value
        Else
            ' Any other extension sets the image property to the text "Nothing", which is a string
            ' and not the Nothing keyword.
            RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Image = "Nothing"
        End If
        ' Closes the event record opened at the start; every branch reaches it, since none exits
        ' early.
        Sobyt.Zavershit()
    End Sub


End Module
