' Confirms a user's "prepare for reset" request and passes it to every open module form of five
' known types, and decodes FSP read replies into the status labels of this remote-control panel.
' The button handler scans a fixed 12 by 9 grid of form slots and calls each matching form's own
' prepare-for-reset method. The reply handler accepts only replies for the USI and module this
' control's parent belongs to, then branches on the FSP code. It parses the hex payload, tests
' single bits or nibbles, and sets label texts and colours. It also writes shared state that other
' code reads: the remote/local flag, the FSP013 bit-0 flags and the PSU actual values A and B.
Imports System.Threading
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Reflection
Imports Microsoft.VisualBasic.CallType

Namespace Power_Config_Advanced
Partial Friend Class uc_MFURemoteControl
	Inherits System.Windows.Forms.UserControl

	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
#Region "Declarations, Properties"
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

#End Region


	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
#Region "Events - uc_MFURemoteControl - Standard"
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

	Private Sub btn_PrepareModuleForReset_Click(sender As Object, e As EventArgs) Handles btn_PrepareModuleForReset.Click
		' Declared once outside the loops and only reassigned when a slot holds an open form, so
		' it is never used for a closed slot.
		Dim frmModule As Form = Nothing
		Dim i As Integer
		Dim k As Integer
		Dim sMsg As String = "Are you sure that you want to prepare the module for reset?"
		Const sCAPTION As String = ""

		' Only an OK result starts the loop; any other result leaves every form untouched. The
		' empty caption constant is passed alongside a separate title string.
		If (ShowMessage.ShowMessage.ShowMsg(sMsg, sCAPTION, ShowMessage.ShowMsgImage.smiYESNO, ShowMessage.ShowMsgButtons.smbOKCANCEL, ShowMessage.ShowMsgDefaultButton.smdbBut2, "Prepare for reset", "Microsoft Sans Serif", 8) = DialogResult.OK) Then
			' The nested loops visit 12 × 9 = 108 index pairs, and each pair is passed unchanged
			' to the slot helpers.
			For i = 0 To 11
				For k = 0 To 8
					' The form is fetched only after the open-check succeeds, so
					' mod_Functions_FormSelect is never asked for a slot without a form.
					If mod_Functions_FormIsOpened(i, k) Then
						frmModule = mod_Functions_FormSelect(i, k)
						'----------------------		PS MII FORMS	  ----------------------
						If frmModule.GetType = GetType(frm_PSMIIPortA_7_0) Then
							CType(frmModule, frm_PSMIIPortA_7_0).frm_PSMIIPortA_7_0_ExecutePrepareForReset()
						ElseIf frmModule.GetType = GetType(frm_PSMIIPortA_7_1) Then
							CType(frmModule, frm_PSMIIPortA_7_1).frm_PSMIIPortA_7_1_ExecutePrepareForReset()
						ElseIf frmModule.GetType = GetType(frm_SCMIIIPortA_7_0) Then		 '----------------------		SC MIII FORMS	 ----------------------
							CType(frmModule, frm_SCMIIIPortA_7_0).frm_SCMIIIPortA_7_0_ExecutePrepareForReset()
						ElseIf frmModule.GetType = GetType(frm_SCMIIIPortA_7_1) Then
							CType(frmModule, frm_SCMIIIPortA_7_1).frm_SCMIIIPortA_7_1_ExecutePrepareForReset()
						ElseIf frmModule.GetType = GetType(frm_SCMIIIPortA_7_2) Then
							CType(frmModule, frm_SCMIIIPortA_7_2).frm_SCMIIIPortA_7_2_ExecutePrepareForReset()
						End If
					End If
				Next
			Next
		End If
	End Sub

	''' <summary>
	''' Receives every read reply raised for this event, so replies for other USIs and modules
	''' arrive here too and must be filtered before any label is touched.
	''' </summary>
	Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)		'e.sData always in HEX, LSB first and already converted into Intel BYTE order!

		'Store new values for special application group and new raw values

		Dim lValue As ULong

		' Any exception in decoding is caught at the end and shown, so one bad reply cannot stop
		' later replies from being handled. This includes a malformed hex string, a payload that
		' is too short, or a label lookup that returns nothing.
		Try
			' A control with no parent ignores all replies. Otherwise both the USI number and the
			' module number must equal the values stored for the parent.
			If ((Me.Parent IsNot Nothing) And (e.iUSINr = iParentUSINr) And (e.iModuleNr = iParentModuleNr)) Then

				' Each Case value is computed by converting the FSP name string. VB checks them in
				' order until one equals e.iFSP.
				Select Case e.iFSP
					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
						' Base-16 parsing of the whole payload. A string with non-hex characters
						' or more than 16 hex digits throws and ends up in the Catch.
						lValue = Convert.ToUInt64(e.sData, 16)

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 20) = True) Then
							lbl_RemoteControlControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlControllerEnable.Text = "Controller enabled"
						Else
							lbl_RemoteControlControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlControllerEnable.Text = "Controller locked"
						End If

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 21) = True) Then
							lbl_RemoteControlRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlRemoteLocalPSUStatus.Text = "Remote operation"
							' The result is also written to a project-wide flag, so other code
							' sees the last remote/local state reported by this module.
							ProjectWideVariables.bMFU_Remote_nLocal_Control = True
						Else
							lbl_RemoteControlRemoteLocalPSUStatus.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlRemoteLocalPSUStatus.Text = "Local operation"
							ProjectWideVariables.bMFU_Remote_nLocal_Control = False
						End If

						' Nibble values 12 and 13 have no Case of their own and fall into Case
						' Else. For example, 12 shows "No status readable 12".
						Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 16)
							Case 0
								lbl_RemoteControlDisplayPSUStatus.Text = "No status readable"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 1
								lbl_RemoteControlDisplayPSUStatus.Text = "Waiting for parameters"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 2
								lbl_RemoteControlDisplayPSUStatus.Text = "Unit is switched off"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 3
								lbl_RemoteControlDisplayPSUStatus.Text = "Charging capacitor bank"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightYellow
							Case 4
								lbl_RemoteControlDisplayPSUStatus.Text = "Switching unit on"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightYellow
							Case 5
								lbl_RemoteControlDisplayPSUStatus.Text = "Unit is on"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightGreen
							Case 6
								lbl_RemoteControlDisplayPSUStatus.Text = "Controller locked"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 7
								lbl_RemoteControlDisplayPSUStatus.Text = "Controller enabled"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightGreen
							Case 8
								lbl_RemoteControlDisplayPSUStatus.Text = "Switching unit off"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightYellow
							Case 9
								lbl_RemoteControlDisplayPSUStatus.Text = "Contr. disab. by software"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 10
								lbl_RemoteControlDisplayPSUStatus.Text = "Controller disab. externally"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 11
								lbl_RemoteControlDisplayPSUStatus.Text = "Reseting interlocks"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 14
								lbl_RemoteControlDisplayPSUStatus.Text = "Power-on reset"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case 15
								lbl_RemoteControlDisplayPSUStatus.Text = "Undefined status info"
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
							Case Else
								' The helper is called a second time to print the unmatched value
								' with two digits.
								lbl_RemoteControlDisplayPSUStatus.Text = "No status readable " & mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 16).ToString("00")
								lbl_RemoteControlDisplayPSUStatus.BackColor = Color.LightCoral
						End Select

						' Only command codes 0 to 4 have names. For example, a nibble value of 7
						' shows "Current Command: Unknown 07".
						Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 12)
							Case 0
								lbl_RemoteControlCommandOut.Text = "Current Command: None"
							Case 1
								lbl_RemoteControlCommandOut.Text = "Current Command: ON"
							Case 2
								lbl_RemoteControlCommandOut.Text = "Current Command: OFF"
							Case 3
								lbl_RemoteControlCommandOut.Text = "Current Command: RESET"
							Case 4
								lbl_RemoteControlCommandOut.Text = "Current Command: Controller Lock"
							Case Else
								lbl_RemoteControlCommandOut.Text = "Current Command: Unknown " & mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 12).ToString("00")
						End Select


						' For bits 5 down to 0, a set bit means the good state (green) and a clear
						' bit means the fault state (coral). For example, bit 4 set shows "No
						' errors".
						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 5) = True) Then
							lbl_RemoteControlNoInterlocks.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlNoInterlocks.Text = "Tripline OK"
						Else
							lbl_RemoteControlNoInterlocks.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlNoInterlocks.Text = "Tripline tripped"
						End If

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 4) = True) Then
							lbl_RemoteControlErrors.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlErrors.Text = "No errors"
						Else
							lbl_RemoteControlErrors.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlErrors.Text = "Errors"
						End If

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 3) = True) Then
							lbl_RemoteControlWarnings.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlWarnings.Text = "No warnings"
						Else
							lbl_RemoteControlWarnings.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlWarnings.Text = "Warnings"
						End If

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 2) = True) Then
							lbl_RemoteControlModulesReady.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlModulesReady.Text = "Module ready"
						Else
							lbl_RemoteControlModulesReady.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlModulesReady.Text = "Moduled not ready"
						End If

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 1) = True) Then
							lbl_RemoteControlCheckSum.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlCheckSum.Text = "Checksum OK"
						Else
							lbl_RemoteControlCheckSum.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlCheckSum.Text = "Checksum failed"
						End If

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 0) = True) Then
							lbl_RemoteControlParameters.BackColor = ProjectWideConstants.cColorLightGreen
							lbl_RemoteControlParameters.Text = "Parameters loaded"
						Else
							lbl_RemoteControlParameters.BackColor = ProjectWideConstants.cColorLightCoral
							lbl_RemoteControlParameters.Text = "Parameters not ready"
						End If


						'----------------------------------------------------------------------------------------------------------------
						'----------------------------------------------------------------------------------------------------------------
						'----------------------------------------------------------------------------------------------------------------
						'----------------------------------------------------------------------------------------------------------------
						'----------------------------------------------------------------------------------------------------------------
						'----------------------------------------------------------------------------------------------------------------
						'----------------------------------------------------------------------------------------------------------------
						'----------------------------------------------------------------------------------------------------------------


					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")

					' The FSP004 Case above has no body, so its replies are matched and dropped
					' without reaching any later Case.
					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP013_PeripheralConfig")

						lValue = Convert.ToUInt64(e.sData, 16)
						' Any FSP013 reply clears the in-progress flag, whatever the bit value,
						' and then mirrors bit 0 into the stored state.
						bFSP013_PeripheralConfig_Bit0ChangeInProgress = False

						If (mod_Functions_CheckIfSpecificBitIsSet(lValue, 0)) Then
							bFSP013_PeripheralConfig_Bit0IsSet = True
						Else
							bFSP013_PeripheralConfig_Bit0IsSet = False
						End If

					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")

						' The scale is read as text from a box on another tab of the parent form,
						' so it follows whatever the user last entered there.
						Dim sConversionFactor As String = mod_Functions.mod_Functions_FindTextBoxAndReturnItsValue(Me.ParentForm, "TabPSUData", "tbo_ImaxPositive")		'That's the peak current it outputs at +10V setpoint
						Dim dConversionFactor As Double
						Dim dValue As Double

						' When that box is empty, the label shows ".n.a." and dPSUActualValueA
						' keeps its previous value.
						If (sConversionFactor <> String.Empty) Then
							dConversionFactor = mod_Convert.mod_Convert_StringToDouble(sConversionFactor)
							' The first 6 hex digits get "00" appended, which places a 24-bit
							' reading in the top three bytes of an Int32 and keeps its sign. For
							' example, "800000" becomes "80000000", which Convert.ToInt32 with
							' base 16 returns as -2147483648. Dividing the factor by 10 gives the
							' per-volt scale: an ImaxPositive of "2" gives 0.2 per volt, as noted
							' on the line.
							dValue = (dConversionFactor / 10.0 * mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16)))										'0.20 A / V
							' Six decimal places, followed by the unit text the user typed for
							' channel A.
							lbl_ActValueA_FSP020.Text = dValue.ToString("00.000000") & tbo_SetValue_PhysicalQuantity_A.Text
							' Kept for the data logger's "ActualValue A" channel (pdPSUActualValueA).
							dPSUActualValueA = dValue
						Else
							lbl_ActValueA_FSP020.Text = ".n.a."
						End If

					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B")

						' Channel B uses the same positive-maximum text box as channel A for its
						' scale.
						Dim sConversionFactor As String = mod_Functions.mod_Functions_FindTextBoxAndReturnItsValue(Me.ParentForm, "TabPSUData", "tbo_ImaxPositive")
						Dim dConversionFactor As Double
						Dim dValue As Double

						If (sConversionFactor <> String.Empty) Then
							dConversionFactor = mod_Convert.mod_Convert_StringToDouble(sConversionFactor)
							' Same 24-bit to Int32 scaling as for channel A, so a payload shorter
							' than 6 characters throws here too.
							dValue = (dConversionFactor / 10.0 * mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16)))
							lbl_ActValueB_FSP021.Text = dValue.ToString("00.000000") & tbo_SetValue_PhysicalQuantity_B.Text
							' Like channel A, this is stored only when a scale was available.
							' Otherwise the last value stays.
							dPSUActualValueB = dValue
						Else
							lbl_ActValueB_FSP021.Text = ".n.a."
						End If

					'	''''			Do we really have a current here???
					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP069_ExtTriplineTripped")

						' Only bits 0 to 9 are read. Higher bits in the payload are ignored.
						lValue = Convert.ToUInt64(e.sData, 16)

						' Bit j maps to the label numbered j + 1 with two digits. For example, bit
						' 3 colours lbl_RemoteControlUSITripline04. The lookup by name searches
						' only this control's direct children, so the labels must sit there.
						For j As Integer = 0 To 9
							If mod_Functions_CheckIfSpecificBitIsSet(lValue, j) Then
								CType(Me.Controls("lbl_RemoteControlUSITripline" & (j + 1).ToString("00")), Label).BackColor = ProjectWideConstants.cColorLightGreen
							Else
								CType(Me.Controls("lbl_RemoteControlUSITripline" & (j + 1).ToString("00")), Label).BackColor = ProjectWideConstants.cColorLightCoral
							End If
						Next




					' Scaled exactly like FSP020 and shown with channel A's unit, but the result
					' is only displayed and never stored.
					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")

						Dim sConversionFactor As String = mod_Functions.mod_Functions_FindTextBoxAndReturnItsValue(Me.ParentForm, "TabPSUData", "tbo_ImaxPositive")
						Dim dConversionFactor As Double
						Dim dValue As Double

						If (sConversionFactor <> String.Empty) Then
							dConversionFactor = mod_Convert.mod_Convert_StringToDouble(sConversionFactor)
							dValue = (dConversionFactor / 10.0 * mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16)))										'0.20 A / V
							' The label shows the value followed by channel A's unit text.
							lbl_Controller_1_SetValue.Text = dValue.ToString("00.000000") & tbo_SetValue_PhysicalQuantity_A.Text
						Else
							' Without a scale, the set value shows ".n.a.", the same as for the
							' actual values.
							lbl_Controller_1_SetValue.Text = ".n.a."
						End If


					Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")

						' Bits 19 down to 9 and 7 down to 4 each drive one label. Bit 8, bits 0 to
						' 3 and everything above bit 19 have no label.
						lValue = Convert.ToUInt64(e.sData, 16)

						' Each bit test and the green/coral pair are passed to the colour helper,
						' which picks the label's background.
						lbl_RemoteControl_Contr_1_I_PartDisable.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 19), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_Contr_2_I_PartDisable.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 18), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_Contr_1_P2_PartActive.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 17), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_Contr_2_P2_PartActive.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 16), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_DegaussingActive.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 15), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_Contr_1_PWM_Drive.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 14), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_Contr_2_PWM_Drive.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 13), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_PWM_DriveMuxOut.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 12), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_Contr_1_V5_Active.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 11), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_Contr_2_V5_Active.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 10), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_V5_OutputActive.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 9), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_ControllerEnable.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 7), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_SlopeLimiterEnable_C1.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 6), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_CurrentEqualSwitchOut.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 5), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
						lbl_RemoteControl_SlopeLimiterEnable_C2.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(lValue, 4), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)

				End Select

			End If

		Catch ex As Exception
			' The handler's name is passed as the caption, so the error dialog shows which decoder
			' failed.
			ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFURemoteControl - EvaluateResponseOfReadFSPxx_Event", ShowMessage.ShowMsgImage.smiERROR)
		End Try

	End Sub

#End Region


End Class
End Namespace
