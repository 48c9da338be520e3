' Mirrors the value of "Window1.OBJ2" into two other objects when Window10OBJ20 raises
' ChangedValue: the label "Window1.OBJL2" gets the file name part of that value, and the image
' object "Window1.OBJI2" gets the value itself, but only when its extension is one of nine image
' types. Otherwise the image is set to the string "Nothing". Nothing runs while
' RunProj.isINITIALIZATED is true. Both updates happen between building a PropertysSobyt and
' calling its Zavershit.
Partial Module CodeAlg
#Region " Window10OBJ20 "

	''' <summary>
	''' Runs on every ChangedValue of Window10OBJ20, but reads the path from the object named
	''' "Window1.OBJ2" rather than from sender or e.
	''' </summary>
	Public Sub Window10OBJ20_Changedvalue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Window10OBJ20.ChangedValue
		' Leaves before Sobyt is created, so no Zavershit call is owed on this path.
		If RunProj.isINITIALIZATED Then
			Exit Sub
		End If
		
		' Sobyt is paired with Sobyt.Zavershit() at the end; keep all updates between them.
		Dim Sobyt As New PropertysSobyt(Window10OBJ20.MyObj, e, Nothing, "Changed value")
		' The label is updated before the extension test, so it changes even when the image is not
		' accepted.
		RunProj.GetObjFromUniqName("Window1.OBJL2").Props.Text = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value)
		' Both sides go through UCase, so case does not matter: if Getextension returns ".JPG", it
		' matches the ".jpg" branch. Each accepted branch makes the same assignment.
		If returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".bmp" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".png" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".jpg" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".jpeg" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".tif" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".tiff" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".gif" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".ico" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		ElseIf returnBoolean( UCase( RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value) ) = UCase( ".cur" ) ) Then
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value
		Else
			' Assigns the literal text "Nothing", not the Visual Basic Nothing value.
			RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Image = "Nothing"
		End If
		' Runs only after both the label and the image have been assigned.
		Sobyt.Zavershit()
	End Sub
#End Region

End Module
