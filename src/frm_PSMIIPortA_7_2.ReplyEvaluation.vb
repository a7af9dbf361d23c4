' Decodes the module status string in FriendClass_sFSP001_ModuleStatus into the colours and
' captions of this form's status labels. The string is read as two hexadecimal slices. The first
' two characters become a byte that is tested for the four trip-line flags. Characters three to
' ten then become a 32-bit word that drives the high-speed, enable, interlock, error, warning,
' readiness, checksum and parameter labels, plus two nibble-coded fields for the last command and
' the supply state. Every label is written in both branches of its test, so each call fully
' replaces what an earlier call showed.
Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_2
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each flag test paints its label green when the bit check on the given index succeeds and
	''' coral otherwise; the label's previous state is never consulted.
	''' </summary>
	Private Sub DecodeFSP001()
		Dim ulCommand As ULong
		' Both slices need at least ten characters, so a shorter or empty string is tested as zero
		' rather than being handed to CULng.
		If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
			' For "0C0010003F", Mid(…, 1, 2) gives "0C" and CULng("&H0C") yields 12; a non-hex
			' character in the slice makes CULng throw, and nothing here catches it.
			ulCommand = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 1, 2))
		Else
			ulCommand = 0
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 2) Then
			lbl_StatusTripLine1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_StatusTripLine1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 3) Then
			lbl_StatusTripLine2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_StatusTripLine2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 4) Then
			lbl_StatusTripLine3.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_StatusTripLine3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 5) Then
			lbl_StatusTripLine4.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_StatusTripLine4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		' The same length rule guards the second slice, so both values fall back to zero together.
		If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
			' ulCommand is reused, which discards the leading byte, so the trip-line tests above
			' must stay before this line; for "0C0010003F" the slice is "0010003F".
			ulCommand = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 3, 8))
		Else
			ulCommand = 0
		End If
		' High-speed flags are not contiguous: slave 6 and 5 sit at bits 31 and 30, master 6 to 1
		' at bits 29 to 24, and slave 2 and 1 further down at bits 8 and 7.
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 31) Then
			lbl_USISlaveHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USISlaveHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 30) Then
			lbl_USISlaveHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USISlaveHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 29) Then
			lbl_USIMasterHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USIMasterHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 28) Then
			lbl_USIMasterHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USIMasterHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 27) Then
			lbl_USIMasterHighspeedActive_4.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USIMasterHighspeedActive_4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 26) Then
			lbl_USIMasterHighspeedActive_3.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USIMasterHighspeedActive_3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 25) Then
			lbl_USIMasterHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USIMasterHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 24) Then
			lbl_USIMasterHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USIMasterHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		' Besides its colour, this label's caption also changes with the bit.
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 20) Then
			lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			lbl_ControllerEnable.Text = "Controller enabled"
		Else
			lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			lbl_ControllerEnable.Text = "Controller locked"
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 8) Then
			lbl_USISlaveHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USISlaveHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 7) Then
			lbl_USISlaveHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
		Else
			lbl_USISlaveHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
		End If
		' These bits 5 down to 0 belong to the 32-bit word, not the leading byte, so the same
		' indices as the trip-line tests read different flags.
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 5) Then
			lbl_NoInterlock.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			lbl_NoInterlock.Text = "Tripline OK"
		Else
			lbl_NoInterlock.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			lbl_NoInterlock.Text = "Tripline tripped"
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 4) Then
			lbl_Errors.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			lbl_Errors.Text = "No Errors"
		Else
			lbl_Errors.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			lbl_Errors.Text = "Errors"
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 3) Then
			lbl_Warnings.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			lbl_Warnings.Text = "No Warnings"
		Else
			lbl_Warnings.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			lbl_Warnings.Text = "Warnings"
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 2) Then
			lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			lbl_ModuleReady.Text = "Module Ready"
		Else
			lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			lbl_ModuleReady.Text = "Moduled not Ready"
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 1) Then
			lbl_CheckSumm.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			lbl_CheckSumm.Text = "Checksumm OK"
		Else
			lbl_CheckSumm.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			lbl_CheckSumm.Text = "Chesumm failed"
		End If
		If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulCommand, 0) Then
			lbl_Parameter.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			lbl_Parameter.Text = "Parameter loaded"
		Else
			lbl_Parameter.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			lbl_Parameter.Text = "Parameter not ready"
		End If
		' The value taken at offset 12 selects the command caption; values 0 to 4 have fixed
		' texts.
		Select Case mod_Functions.mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulCommand, 12)
			Case 0
				lbl_CommandOut.Text = "No Action"
				
			Case 1
				lbl_CommandOut.Text = "Command ON"
				
			Case 2
				lbl_CommandOut.Text = "Command OFF"
				
			Case 3
				lbl_CommandOut.Text = "Command Reset"
				
			Case 4
				lbl_CommandOut.Text = "Controller Lock"
				
			Case Else
				' Any value outside 0 to 4 is shown as two digits glued to the text, so 7 gives
				' "Unkown Command07".
				lbl_CommandOut.Text = "Unkown Command" & Format(mod_Functions.mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulCommand, 12), "00")
		End Select
		' The value taken at offset 16 selects the supply-state caption and a colour built
		' directly from RGB values rather than from the project colour constants.
		Select Case mod_Functions.mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulCommand, 16)
			Case 0
				lbl_PowerSupplyStatus.Text = "Power On Reset"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
			Case 1
				lbl_PowerSupplyStatus.Text = "Wait for Parameters"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
			Case 2
				lbl_PowerSupplyStatus.Text = "Unit Off"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 0, 0)
			Case 3
				lbl_PowerSupplyStatus.Text = "Timer 1 Run"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
			Case 4
				lbl_PowerSupplyStatus.Text = "Start Switch On"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
			Case 5
				lbl_PowerSupplyStatus.Text = "Switched On"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
			Case 6
				lbl_PowerSupplyStatus.Text = "Controller locked"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
			Case 7
				lbl_PowerSupplyStatus.Text = "Controller free"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(0, 192, 0)
			Case 8
				lbl_PowerSupplyStatus.Text = "Switching Off"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
			Case 9
				lbl_PowerSupplyStatus.Text = "Controller locked by Softw."
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
			Case 10
				lbl_PowerSupplyStatus.Text = "Controller extern locked"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
			Case 11
				lbl_PowerSupplyStatus.Text = "Reset Interlocks"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
			' Any value above 11 falls here.
			Case Else
				lbl_PowerSupplyStatus.Text = "Unkown State"
				lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
		End Select
		' This must run after the Select, because it prefixes the caption the Select just set,
		' e.g. value 7 gives "07 Controller free".
		lbl_PowerSupplyStatus.Text = Format(mod_Functions.mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulCommand, 16), "00") & " " & lbl_PowerSupplyStatus.Text
	End Sub
	
	''' <summary>
	''' Members take the values 0 to 4 in declaration order, so inserting or reordering members
	''' shifts every later value.
	''' </summary>
	Enum enum_TabNameIndex As Integer
		TabName_EnvironmentData
		TabName_InterlockConfiguration
		ControllerConfiguration
		HighspeedConfiguration
		ModuleConfiguration
	End Enum
End Class
End Namespace
