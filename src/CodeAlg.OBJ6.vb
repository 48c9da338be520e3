' When the value of Window10OBJ60 changes, shows the chosen file's name in a label and, for a
' recognised image extension, loads that path into an image object. All objects are looked up by
' unique name through RunProj, and the handler's work is wrapped in an event record that is opened
' first and finished last.
Partial Module CodeAlg

    ''' <summary>
    ''' Ends at once while RunProj reports it is initialising, so values set during start-up do not
    ''' trigger this work.
    ''' </summary>
    Sub Window10OBJ60_Changedvalue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Window10OBJ60.ChangedValue
        'ïÿÒÂÛÉ ÏÐÎÖÅÑÑ ÈÍÈÖÈÀËÈÇÀÖÈÈ!!!
        If RunProj.isINITIALIZATED Then Exit Sub

        ' The event record is created before any property changes and is closed by Zavershit at
        ' the end, so the two calls form a pair around the body.
        Dim Sobytie As New PropertysSobyt(Window10OBJ60.MyObj, e, Nothing, "Changed value")

        ' The label is updated whatever the extension turns out to be, including for non-image
        ' files.
        RunProj.GetObjFromUniqName("Window1.OBJL6").Props.Text = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)

        ' Both sides are upper-cased, so the match ignores case: a value ending in .JPG equals
        ' UCase(".jpg"). Each of the nine branches makes the same assignment; only the listed
        ' extensions reach it.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".bmp")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".png")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".jpg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".jpeg")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".tif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".tiff")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".gif")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".ico")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value

        ElseIf returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value)) = UCase(".cur")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value
        Else
            ' Any other extension, such as .txt, sets Image to the literal text "Nothing", not to
            ' a null reference.
            RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Image = "Nothing" 'Âńĺ ďóńňî
        End If

        ' Runs only after the label and image have both been set.
        Sobytie.Zavershit()
    End Sub

End Module
