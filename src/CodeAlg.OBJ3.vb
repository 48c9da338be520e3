Partial Module CodeAlg


#Region " Window10OBJ30 "

	''' <summary>
	''' Reads the path from Window1.OBJ3 by unique name rather than from sender, then fills label
	''' Window1.OBJL3 with its file name and picture Window1.OBJI3 by its extension.
	''' </summary>
	Public Sub Window10OBJ30_Changedvalue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Window10OBJ30.ChangedValue
		' While RunProj.isINITIALIZATED is set, the handler leaves before any event record exists,
		' so label and picture keep their old values.
		If RunProj.isINITIALIZATED Then Exit Sub
		' The record is opened with Window10OBJ30.MyObj and the text "Changed value", and closed
		' only by Zavershit at the end.
		Dim Sobyt As New PropertysSobyt(Window10OBJ30.MyObj, e, Nothing, "Changed value")
		' The label is set first and for every path, so a file that is not a picture still shows
		' its name.
		RunProj.GetObjFromUniqName("Window1.OBJL3").Props.Text = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getfilename(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)
		' UCase on both sides makes the test ignore case: an extension ".Bmp" becomes ".BMP" and
		' matches. A match needs Getextension to return the leading dot. Each nested test looks
		' the objects up and calls Getextension again, so a path that matches nothing runs nine
		' lookups.
		If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".bmp")) Then
			' The picture receives the path string itself, and every matching branch assigns that
			' same value.
			RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
		Else
			' Each test compares the whole string, so ".jpeg" fails the ".jpg" test and needs its
			' own test, as do ".tif" and ".tiff".
			If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".png")) Then
				RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
			Else
				If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".jpg")) Then
					RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
				Else
					If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".jpeg")) Then
						RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
					Else
						If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".tif")) Then
							RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
						Else
							If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".tiff")) Then
								RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
							Else
								If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".gif")) Then
									RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
								Else
									If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".ico")) Then
										RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
									Else
										If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Getextension(RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value)) = UCase(".cur")) Then
											RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value
										Else
											' Any other extension, or an empty one, gets the text
											' "Nothing", not the Nothing keyword.
											RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Image = "Nothing"
										End If
									End If
								End If
							End If
						End If
					End If
				End If
			End If
		End If
		' Runs only after both the label and the picture are set, so an exception in any lookup
		' above leaves the record open.
		Sobyt.Zavershit()
	End Sub

#End Region

End Module
