' Handles form events for two runF windows so that closing or disposing a main form ends the
' application, while closing any other window only hides it. Both windows follow the same close
' logic, and proj.isCLOSING carries a shutdown started in a Disposed handler into the FormClosing
' calls that Application.Exit raises. The Created handler sets the window icon, and only while
' RunProj is not yet initialized.
Partial Module CodeAlg
	Public WithEvents Window10Window10 As runF
	Public WithEvents _Useful_objects0_Useful_objects0 As runF
	Public WithEvents Window10OBJ10 As runM
	Public WithEvents Window10OBJ20 As runM
	Public WithEvents Window10OBJ30 As runM
	Public WithEvents Window10OBJ40 As runM
	Public WithEvents Window10OBJ50 As runM
	Public WithEvents Window10OBJ60 As runM
	Public WithEvents Window10OBJ70 As runM
	Public WithEvents Window10OBJ80 As runM

	Sub Window10Window10_DisposedEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Window10Window10.Disposed
		If daornet(Window10Window10.Props.MainForm) Then
			' The flag is set before Application.Exit so that the FormClosing handlers raised
			' during exit take the hide-and-exit branch instead of cancelling.
			proj.isCLOSING = True
			Application.Exit()
		End If
	End Sub

	Sub Window10Window10_FormClosingNado(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Window10Window10.FormClosing
		' ForbidClose is checked first, so this form cancels its close even while a shutdown is
		' already in progress.
		If daornet(Window10Window10.Props.ForbidClose) Then
			e.Cancel = True
		Else
			If UCase(Window10Window10.Props.MainForm) = UCase(trans("Да")) Or proj.isCLOSING Then
				Window10Window10.Hide()
				Application.Exit()
			Else
				' Cancelling and then hiding keeps the form object undisposed, so its Disposed
				' handler does not run here.
				e.Cancel = True
				Window10Window10.Hide()
			End If
		End If
	End Sub

	Sub Window10Text10_KeyPressNado(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Window10Text10.KeyPress
		' The result of TextBoxAllow decides whether the key is suppressed; True discards the
		' typed character.
		e.Handled = TextBoxAllow(sender, e)
	End Sub

	Sub _Useful_objects0_Useful_objects0_DisposedEnd(ByVal sender As Object, ByVal e As EventArgs) Handles _Useful_objects0_Useful_objects0.Disposed
		If daornet(_Useful_objects0_Useful_objects0.Props.MainForm) Then
			proj.isCLOSING = True
			Application.Exit()
		End If
	End Sub

	Sub _Useful_objects0_Useful_objects0_FormClosingNado(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles _Useful_objects0_Useful_objects0.FormClosing
		' The same rules as the first window apply here, using this form's own properties.
		If daornet(_Useful_objects0_Useful_objects0.Props.ForbidClose) Then
			e.Cancel = True
		Else
			If UCase(_Useful_objects0_Useful_objects0.Props.MainForm) = UCase(trans("Да")) Or proj.isCLOSING Then
				_Useful_objects0_Useful_objects0.Hide()
				Application.Exit()
			Else
				e.Cancel = True
				_Useful_objects0_Useful_objects0.Hide()
			End If
		End If
	End Sub

	Sub Window10Window10_Created(ByVal sender As Object, ByVal e As EventArgs) Handles Window10Window10.Created
		' Nothing happens once RunProj is initialized.
		If RunProj.isINITIALIZATED Then
		Else
			' Sobyt is opened for this Created event and finished by Zavershit at the end of the
			' branch.
			Dim Sobyt As New PropertysSobyt(Window10Window10.MyObj, e, , "Created")
			' Existfile's answer is compared to Yes case-insensitively; on any other answer the
			' icon is set to the literal text Nothing.
			If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Existfile("Explorerpedia\Societies\EXPLORER.png+\Products\EXPLORER.png+\Icons\guide.ico")) = UCase("Yes")) Then
				RunProj.GetObjFromUniqName("Window1.Window1").Props.Icon = "Explorerpedia\Societies\EXPLORER.png+\Products\EXPLORER.png+\Icons\guide.ico"
			Else
				RunProj.GetObjFromUniqName("Window1.Window1").Props.Icon = "Nothing"
			End If
			Sobyt.Zavershit()
		End If
	End Sub

End Module
