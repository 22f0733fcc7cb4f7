Imports WakeOnLanEX.[Enumerations]

Namespace Common
	Class Keyboard
		''' <summary>
		''' Only Minimise is handled; any other KeyAction does nothing.
		''' </summary>
		Friend Shared Sub Perform(ByVal action As KeyAction)
            '* Perform actions based on key press/combination 
			Select Case action
				Case KeyAction.Minimise
					Gui.ToggleMainWindow()
			End Select

        End Sub
	End Class
End Namespace
