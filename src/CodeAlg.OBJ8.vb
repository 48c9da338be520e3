' Handles a value change on the Window1.OBJ8 control by mirroring its value into two other
' controls on the same window. Each control is looked up by its unique name through RunProj on
' every access, and no state is kept between calls. The label Window1.OBJL8 gets the file name
' taken from the value. The image control Window1.OBJI8 gets the value itself when its extension
' is one of nine image types, and otherwise gets the string "Nothing".
Partial Module CodeAlg
    Sub Window10OBJ80_Changedvalue(ByVal sender As Object, ByVal e As EventArgs) Handles Window10OBJ80.ChangedValue
        ' Exits before Sobyt is created, so changes made while RunProj.isINITIALIZATED is true
        ' update neither the label nor the image.
        If RunProj.isINITIALIZATED Then Exit Sub
        ' Sobyt is opened here and closed by Zavershit at the end, so Zavershit runs only if every
        ' step between completes.
        Dim Sobyt As New PropertysSobyt(Window10OBJ80.MyObj, e, Nothing, "Changed value")
        ' The label text comes from the Getfilename helper applied to OBJ8's current value,
        ' whatever form that helper returns.
        RunProj.GetObjFromUniqName("Window1.OBJL8").Props.Text = _
            RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)
        ' Both sides are upper-cased, so the extension check ignores case: if Getextension yields
        ' ".Tiff", it fails ".TIF" and matches ".TIFF" further down. Getextension is called again
        ' for each branch tried, up to nine times, and every matching branch assigns the same
        ' value.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".bmp")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".png")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".jpg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".jpeg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".tif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".tiff")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".gif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".ico")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value)) = UCase(".cur")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value
        Else
            ' Any other extension, including none, ends here. The literal text "Nothing" is
            ' assigned, not the Visual Basic Nothing value.
            RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Image = "Nothing"
        End If
        Sobyt.Zavershit()
    End Sub
End Module
