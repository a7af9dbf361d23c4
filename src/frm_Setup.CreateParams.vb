' Part of the setup form that stops the user from closing the window through its title-bar close
' button by adding a Win32 class style when the window handle is built.
Namespace Power_Config_Advanced
Partial Friend Class frm_Setup
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' WithEvents lets methods handle this timer's events through Handles clauses.
	''' </summary>
	Private WithEvents TimerXXXms As System.Windows.Forms.Timer


	''' <summary>
	''' WinForms reads this property when it creates the window handle, so the style only applies to
	''' handles created afterwards.
	''' </summary>
	Protected Overrides ReadOnly Property CreateParams() As CreateParams
		Get
			' ***************************************************************************************************
			' Disables the X Button in the top right Windows-Corner
			' ***************************************************************************************************
			Dim Params As CreateParams = MyBase.CreateParams
			' CS_NOCLOSE is the Win32 window-class style 0x200, which disables Close on the window
			' menu.
			Const CS_NOCLOSE As Integer = &H200
			' The bitwise Or keeps every class style the base form already set.
			Params.ClassStyle = Params.ClassStyle Or CS_NOCLOSE
			Return Params
		End Get
	End Property


	' ###############################################################################################################################################################################################################################################
	' ###############################################################################################################################################################################################################################################
	' #### Declare control-related events
	' ###############################################################################################################################################################################################################################################
	' ###############################################################################################################################################################################################################################################

End Class
End Namespace
