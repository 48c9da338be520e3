' Reacts to a value change on the object named Window1.OBJ5. It shows the file name of the new
' value in Window1.OBJL5. When the value's extension is one of nine image types, it passes the
' same value to the Image property of Window1.OBJI5. Every object is looked up by its unique name
' through RunProj.GetObjFromUniqName, and the path helpers come from the object named "_Useful
' objects._Files and paths". The work sits between a PropertysSobyt created at the start and its
' Zavershit call at the end.
Partial Friend Module CodeAlg

    Public Sub Window10OBJ50_Changedvalue(ByVal sender As Object, ByVal e As EventArgs) Handles Window10OBJ50.ChangedValue
        ' While RunProj.isINITIALIZATED is true the handler returns at once, so no PropertysSobyt
        ' is created and Zavershit is not called.
        If RunProj.isINITIALIZATED Then : Return : End If
        Dim Sobyt As New PropertysSobyt(Window10OBJ50.MyObj, e, Nothing, "Changed value")


        ' The label's Text always gets the file-name part of the new value, whether or not an
        ' image is shown.
        RunProj.GetObjFromUniqName("Window1.OBJL5").Props.Text = _
RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)

        ' Both sides are upper-cased, so the match ignores case. For example, if Getextension
        ' returns ".JPG", then UCase(".JPG") equals UCase(".jpg") and the third test passes. The
        ' tests run in the order .bmp, .png, .jpg, .jpeg, .tif, .tiff, .gif, .ico, .cur, and each
        ' hit makes the same assignment.
        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".bmp")) Then
            RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
        Else
            '#UCASE 
            If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".png")) Then
                RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
            Else
                '#UCASE 
                If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".jpg")) Then
                    RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
                Else
                    '#UCASE 
                    If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".jpeg")) Then
                        RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
                    Else
                        '#UCASE 
                        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".tif")) Then
                            RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
                        Else
                            '#UCASE 
                            If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".tiff")) Then
                                RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
                            Else
                                '#UCASE 
                                If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".gif")) Then
                                    RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
                                Else
                                    '#UCASE 
                                    If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".ico")) Then
                                        RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
                                    Else
                                        '#UCASE 
                                        If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value)) = UCase(".cur")) Then
                                            RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value
                                        Else : RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Image = "Nothing"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Sobyt.Zavershit()
    End Sub

End Module
