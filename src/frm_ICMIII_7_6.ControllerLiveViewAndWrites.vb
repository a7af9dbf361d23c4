' Turns the controller, USI high-speed and water-flow tabs of the module form into register
' writes, and switches the live view of the tabs' display blocks on and off. Each register is
' written by calling mod_Events_WriteIntoUSBSendBuffer with "WR", the module's USI and module
' numbers from strctModulePosition, an FSP register name and a hex payload built by joining the
' hex strings of the child controls. SendControllerConfigTabParameters is the main path: it checks
' a few inputs, may ask the user about them, and then writes the controller, adder, Ud correction
' and PWM registers in a fixed order. The Leave handlers clamp and reformat text boxes only after
' bFormCompletelyLoaded is set, and the send routines convert whatever text they then find.
Imports System.Runtime.InteropServices
Imports System
Imports System.Drawing
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data

Imports ZedGraph
Imports iTextSharp
Imports iTextSharp.text.pdf

Imports iTextSharp.text
Imports System.Drawing.Printing



Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6
	Inherits System.Windows.Forms.Form
	Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
		IInterlockNotPending,
		IInterlockNotMemorized,
		Iplst_AllInterlockTexts,
		IpsModuleName,
		Ichk_AddConfigurationToParameters,
		ISendModuleConfiguration

#Region "Form Events"
	''' <summary>
	''' Pushes the checkbox state into every display block on the controller tab: the set and actual
	''' value muxes of controllers 1 to 3, the difference multipliers, the PI controllers, both
	''' adders and their summand muxes, both Ud correction blocks with their muxes, and the two PWM
	''' set-value muxes. The checkbox colour and text show the state. A block added to this tab
	''' keeps its own live view setting unless it is also added here.
	''' </summary>
	Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged

		Dim chkDone As CheckBox = DirectCast(sender, CheckBox)

		If chkDone.Checked = True Then
			chkDone.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			chkDone.Text = "Live View Enabled"
		Else
			chkDone.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			chkDone.Text = "Live View Disabled"
		End If

		muxc_SetValueC1.pbLiveViewEnabled = chkDone.Checked				'Controller 1
		muxc_ActualValueC1.pbLiveViewEnabled = chkDone.Checked

		muxc_SetValueC2.pbLiveViewEnabled = chkDone.Checked				'Controller 2
		muxc_ActualValueC2.pbLiveViewEnabled = chkDone.Checked

		muxc_SetValueC3.pbLiveViewEnabled = chkDone.Checked				'Controller 3
		muxc_ActualValueC3.pbLiveViewEnabled = chkDone.Checked

		dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = chkDone.Checked
		dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = chkDone.Checked
		dmc_DifferenceMultiplierControl3.pbLiveViewEnabled = chkDone.Checked

		picc_PIController1.pbLiveViewEnabled = chkDone.Checked
		picc_PIController2.pbLiveViewEnabled = chkDone.Checked
		picc_PIController3.pbLiveViewEnabled = chkDone.Checked

		muxc_Adder1Summand1.pbLiveViewEnabled = chkDone.Checked
		muxc_Adder1Summand2.pbLiveViewEnabled = chkDone.Checked

		muxc_Adder2Summand1.pbLiveViewEnabled = chkDone.Checked
		muxc_Adder2Summand2.pbLiveViewEnabled = chkDone.Checked

		mmc_Adder1.pbLiveViewEnabled = chkDone.Checked
		mmc_Adder2.pbLiveViewEnabled = chkDone.Checked


		udcc_UdCorrectionControl0.pbLiveViewEnabled = chkDone.Checked
		udcc_UdCorrectionControl90.pbLiveViewEnabled = chkDone.Checked

		muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = chkDone.Checked
		muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = chkDone.Checked
		muxc_UdCorrection_90_CtrlValue.pbLiveViewEnabled = chkDone.Checked
		muxc_UdCorrection_90_ActualValue.pbLiveViewEnabled = chkDone.Checked

		muxc_PWMSetValue_0.pbLiveViewEnabled = chkDone.Checked
		muxc_PWMSetValue_90.pbLiveViewEnabled = chkDone.Checked

	End Sub

#End Region

#Region "ControllerConfiguration Tab Page"

	''' <summary>
	''' Sends set value A on its own, without the rest of the controller configuration.
	''' </summary>
	Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click

		Const cFSPName As String = "FSP030_SetValue_A"

		' Runs the Leave validation first, so the text is clamped to -11..11 and reformatted
		' before it is converted and written. Before bFormCompletelyLoaded is set, this call
		' leaves the text as it is.
		tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

		'*** Write values into FPGA of the module
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, cFSPName, _
										  mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))

	End Sub

	Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click

		Const cFSPName As String = "FSP031_SetValue_B"

		tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

		'*** Write values into FPGA of the module
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, cFSPName, _
										  mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))

	End Sub

	''' <summary>
	''' Shared Leave handler for both set-value boxes. The display name is the control name without
	''' its first four characters, so "tbo_SetValueA" becomes "SetValueA" and appears in the range
	''' message.
	''' </summary>
	Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave

		Const cdMaxValue As Double = 11
		Const cdMinValue As Double = -11

		Dim tboActualTextBox As TextBox = DirectCast(sender, TextBox)

		' Get name of setvalue
		Dim sSetValueName As String = mod_Functions_StringRight(tboActualTextBox.Name, tboActualTextBox.Name.Length - 4)

		' Skipped during form load, so values filled in by code do not raise range prompts.
		If bFormCompletelyLoaded Then
			tboActualTextBox.Text = mod_Strings_CheckAndFormatValue(tboActualTextBox.Text, cdMaxValue, cdMinValue, "The """ & sSetValueName & """ must not", "V", "0.00", sSetValueName, False)
		End If

	End Sub

	Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteControllerConfigurationIntoModuleRAM.Click

		SendControllerConfigTabParameters()

	End Sub

	''' <summary>
	''' Writes the whole controller configuration tab to the module in a fixed order. It starts with
	''' the timing counters and goes on to controller 3, controller 1, adder 1, controller 2, adder
	''' 2, the Ud correction blocks, the optic output and the PWM registers. It may show up to two
	''' Yes/No prompts first. Its values come from the current control states, and the Leave
	''' handlers are not re-run here.
	''' </summary>
	Friend Sub SendControllerConfigTabParameters()

		Dim iUserResponse As DialogResult

		Dim lValue As Long = 0
		Dim sValue As String = String.Empty

		' A charging time of zero or less triggers a prompt. Yes writes 5 into the box before it
		' is sent. No leaves the box unchanged, and that value is still written below.
		If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
			iUserResponse = ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
				"Should a standard charging time of 5 seconds be entered?", _
				ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, _
				"No charging time is defined", "Microsoft Sans Serif", 8)
			If iUserResponse = Windows.Forms.DialogResult.Yes Then
				tbo_ChargingTimeForTheCapacitorBank.Text = CStr(5)
			End If
		End If

		' FSP060 joins four fields in this order: reclosing blocking time, blocking time before
		' the controllers enable, a constant 1, and the capacitor-bank charging time.
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
								  "FSP060_ValCounter", mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) + _
								  mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) + _
								  mod_Convert_LongToHexString(Convert.ToInt32(1), 2) + _
								  mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))


		' Controller 3's mux word is the ADC select, a literal "0" digit, then the actual-value
		' and set-value indices. Controllers 1 and 2 put their invert bits where this word has the
		' literal "0".
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP061_Controller_3_InputSourceSelectionMultiplexer", _
										  muxc_ADCSelectActualValueC3.f_sMuxSelectedIndexAsHexValue + "0" + muxc_ActualValueC3.f_sMuxSelectedIndexAsHexValue + muxc_SetValueC3.f_sMuxSelectedIndexAsHexValue)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP062_Controller_3_DifferenceCalculatorMultiplier", _
										  dmc_DifferenceMultiplierControl3.f_sMultiplierAsHexValue)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP063_Controller_3_PI_Settings", picc_PIController3.f_sPI_ControllerSettings)


		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP065_Controller_3_Limits", picc_PIController3.f_sPI_ControllerUoLimits)

		WriteFSP066_CtrlEnable_Delay()

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP067_Controller_3_ComparatorLimits", picc_PIController3.f_sI_DisableComparatorThresholds() & picc_PIController3.f_sP2_EnableComparatorThresholds)

		' The invert flags of controller 1's set-value and actual-value muxes go into bits 0 and 1
		' of one value. That value becomes a single hex field of FSP070, between the ADC select
		' and the mux indices.
		lValue = mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
		lValue = lValue + mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
										  muxc_ADCSelectActualValueC1.f_sMuxSelectedIndexAsHexValue() & mod_Convert_LongToHexString(lValue, 1) & muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue & muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP071_Controller1_DifferenceCalculatorMultiplier", dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", _
										  picc_PIController1.f_sPI_ControllerSettings)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", _
										  picc_PIController1.f_sPI_ControllerUoLimits)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", _
										  picc_PIController1.f_sI_DisableComparatorThresholds() & picc_PIController1.f_sP2_EnableComparatorThresholds)

		'*** FSP076_UNUSED:

		lValue = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
		lValue = lValue + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)

		' FSP077 puts the adder 1 invert bits first, then summand 2's index before summand 1's.
		' FSP085 for adder 2 below has only the two indices and no invert field.
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Adder_1_SourceSelectMux", _
										  mod_Convert_LongToHexString(lValue, 2) & muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Adder_1_Limits", _
										  mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits)

		lValue = mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
		lValue = lValue + mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
								  "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
								  muxc_ADCSelectActualValueC2.f_sMuxSelectedIndexAsHexValue() & mod_Convert_LongToHexString(lValue, 1) & muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue & muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue)
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP081_Controller2_DifferenceCalculatorMultiplier", dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", _
									   picc_PIController2.f_sPI_ControllerSettings)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", _
										  picc_PIController2.f_sPI_ControllerUoLimits)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", _
									  picc_PIController2.f_sI_DisableComparatorThresholds() & picc_PIController2.f_sP2_EnableComparatorThresholds)

		' Adder 2 uses the same index order as adder 1: summand 2 comes first.
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_Adder_2_SourceSelectMux", muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue() & muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Adder_2_Limits", _
										  mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits)

		'Write in the input source selection of the ud_cor-sum to the fpga
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_Ud_Correction_Inputs_SourceSelectionMUX", _
												  muxc_UdCorrection_90_CtrlValue.f_sMuxSelectedIndexAsHexValue() & muxc_UdCorrection_90_ActualValue.f_sMuxSelectedIndexAsHexValue() & muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue() & muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue)

		'write ud_corr 90°
		sValue = udcc_UdCorrectionControl90.f_sFSPxxx_UdCorrectionValues

		' Each Ud correction register puts the active flag, in bit 0, ahead of that block's
		' correction values. FSP093 below joins the 90° limits and then the 0° limits.
		lValue = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl90.pbUdCorrectionActive)
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_Ud_Correction_90_ControlBitsAndSetValue", _
										  mod_Convert_LongToHexString(lValue, 2) & sValue)

		'write ud_corr 0°
		sValue = udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues

		lValue = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_Ud_Correction_0_ControlBitsAndSetValue", _
										  mod_Convert_LongToHexString(lValue, 2) & sValue)

		'write ud_correction limits
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_UdCorrection_Limits", _
										  udcc_UdCorrectionControl90.f_sFSPxxx_MinMaxValue_24Bits & udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits)


		' The first field is the external optic output selector and the second is the on-board
		' selector.
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", _
										  muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue & muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue)

		'PWM Config
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP108_PWM_CLEBT_Config", pwmc_PWM1.f_sPWM_CLEBT_Config)

		' Recalculates the PLL values before the phase-shift reconfiguration string is read, so
		' FSP109 carries values that match the current PWM settings.
		pwmc_PWM1.ps_CalcPLLValues()

		'PWM_PhaseShift Reconfig
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
										  pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & "00")

		' The second FSP109 write ends with a control value. Bit 0 is set for high-precision mode,
		' and 16 is always added, which the comment below calls the PWM error reset. With high
		' precision on, the value is 1 + 16 = 17; with it off, 16. The write just before sends the
		' same reconfiguration with "00" in that place.
		lValue = 0
		If pwmc_PWM1.pbHighPresicionModeActive = True Then
			lValue = lValue + 1
		End If

		'Send the PWMErrorReset to the fpga
		lValue = lValue + 16

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", _
										  pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(lValue, 2))

		' Recalculated again before the 24-bit PWM config is read for FSP110.
		pwmc_PWM1.ps_CalcPLLValues()

		'PWM Config GenerateFSP110_PWM_Config
		sValue = pwmc_PWM1.f_sPWM_Config_23to0
		' FSP110 is built by prepending, so the final order from left to right is: "0", the 90°
		' set-value mux index, the 0° mux invert bit, the 0° mux index, then the 24-bit PWM
		' config.
		sValue = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue & sValue
		sValue = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & sValue
		sValue = muxc_PWMSetValue_90.f_sMuxSelectedIndexAsHexValue & sValue
		sValue = "0" & sValue

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", sValue)

		'PWM Limits
		If pwmc_PWM1.pdUoMaxValue = 0 And pwmc_PWM1.pdUoMinValue = 0 Then
			' Runs only when both PWM limits are exactly zero. Yes sets them to +10 and -10 on the
			' PWM control before FSP111 is built. No only shows a note, and FSP111 is still
			' written with the zero limits.
			iUserResponse = ShowMsg("No PWM Limits set.", _
				"Do you want to use the default value +/-10V?", _
				ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, _
				"No PWM Limits set.", "Microsoft Sans Serif", 8)
			If iUserResponse = Windows.Forms.DialogResult.Yes Then
				pwmc_PWM1.pdUoMaxValue = 10
				pwmc_PWM1.pdUoMinValue = -10
			Else
				Call ShowMsg("Please set your own PWM limits and send the parameters again", ShowMsgImage.Information)
			End If
		End If
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", pwmc_PWM1.f_sPWMLimits)

		'PWM Inhinit Value
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", pwmc_PWM1.f_sPWMInhibitValue)

		'ZeroCrossingModulation Config
		lValue = mod_Functions_GenerateBitValue(0, cc_ZeroCrossingModulation.pbchk_ComparatorActivated)
		sValue = mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ZeroCrossingModulation.Text), 4, 11, -11, 32, 5.122274161577754E-09)
		sValue = mod_Convert_LongToHexString(lValue, 1) & sValue & muxc_ZeroCrossModulation_ActivationValue.f_sMuxSelectedIndexAsHexValue & cc_ZeroCrossingModulation.f_sFSPxxx_ComparatorLimits

	End Sub

	''' <summary>
	''' Converts the four on-board ADC offset and gain boxes into the FSP124 and FSP125 payloads,
	''' with channel 4 first and channel 1 last in each. For an offset of 1.0, the division by
	''' 0.000335693359375 gives 2978.9, which Convert.ToInt64 rounds to 2979 and prints as "0BA3".
	''' An offset of -1.0 gives -2979, and ToString("X4") on the Int16 prints it as "F45D". A gain
	''' of 1.5 gives 1.5 × 16384 = 24576, which is padded to "00006000" and cut to its low four
	''' digits, "6000".
	''' </summary>
	Private Sub WriteICMOnBoardADC_Cfg()	'Must be called from routine: SendControllerConfigTabParameters

		'FSP-124: Write user offset values for ADC channel 1-4 to FPGA:
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP124_OnBoard_ADCUserOffset", _
										  Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH4.Text) / 0.000335693359375)).ToString("X4") & _
											Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH3.Text) / 0.000335693359375)).ToString("X4") & _
											Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH2.Text) / 0.000335693359375)).ToString("X4") & _
											Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH1.Text) / 0.000335693359375)).ToString("X4"))
		'FSP-125: Write user gain values for ADC channel 1-4 to FPGA:
		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  "FSP125_OnBoard_ADCUserGain", _
											mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH4.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
											mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH3.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
											mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH2.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
											mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH1.Text) * 16384).ToString("X"), 8).Substring(4, 4))
	End Sub

	''' <summary>
	''' Rounds the enable delay to a whole multiple of 10 us. Math.Round uses banker's rounding, so
	''' 45 becomes 40 and 35 also becomes 40. A value that was not already a multiple of 10 shows a
	''' note. Text that does not parse is taken as 0.
	''' </summary>
	Private Sub tbo_CtrlEnDelay_Leave(ByVal sender As System.Object, _
										ByVal e As System.EventArgs) Handles tbo_CtrlEnDelay.Leave

		Dim dTmp As Double
		Dim infoString As String = "Value is rounded "

		Dim dValue As Double = 0
		Double.TryParse(tbo_CtrlEnDelay.Text, dValue)

		dTmp = Math.Round(dValue / 10, 0) * 10

		' Mod also works on fractions: 45 Mod 10 = 5 and 20.5 Mod 10 = 0.5, and any non-zero
		' remainder counts as True and shows the note.
		If Convert.ToBoolean(dValue Mod 10) Then
			Call ShowMsg("Only multiples of 10us are allowed as a selection.", ShowMsgImage.Information, infoString, "Microsoft Sans Serif", 8)
		End If

		' The rounded value is written back even before the form is fully loaded. The 0..150 us
		' range check below runs only after loading.
		tbo_CtrlEnDelay.Text = dTmp.ToString()

		If bFormCompletelyLoaded Then
			tbo_CtrlEnDelay.Text = mod_Strings_CheckAndFormatValue(tbo_CtrlEnDelay.Text, 150, 0, "The CtrlEnDelay must not", "us", "0", "tbo_CtrlEnDelay", False)
		End If

	End Sub

	''' <summary>
	''' Turns the enable delay into two fields: a bit-0 flag and a count of 10 us steps. For 150 us,
	''' the count is 15 and the flag is built with False. For 0 us, the count is 0 and the flag is
	''' built with True.
	''' </summary>
	Private Sub WriteFSP066_CtrlEnable_Delay()

		Const cFSPxxxName As String = "FSP066_CtrlEnable_Delay"
		Dim lByte1 As Long = 0
		Dim lByte2 As Long = 0
		Dim dTemp As Double

		' This division relies on the Leave handler having left a whole multiple of 10, so the
		' step count comes out whole. Convert.ToInt64 below rounds any fraction to the nearest
		' even integer.
		dTemp = Convert.ToDouble(tbo_CtrlEnDelay.Text) / 10

		If dTemp > 0 Then
			lByte1 = mod_Functions_GenerateBitValue(0, False)
		Else
			lByte1 = mod_Functions_GenerateBitValue(0, True)
		End If

		lByte2 = Convert.ToInt64(dTemp)

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
										  cFSPxxxName, mod_Convert_LongToHexString(lByte1, 1) + mod_Convert_LongToHexString(lByte2, 1))

	End Sub

#End Region

#Region "USIHighSpeedTransferChannelConfig TabPage"


	''' <summary>
	''' Fills the two return-channel muxes. The position of each entry in the list is the index that
	''' FSP113 sends, so inserting or reordering entries changes which source the module selects.
	''' Clearing first keeps a repeated call from adding the entries twice.
	''' </summary>
	Private Sub USIHighSpeedReturnChannel_Init()

		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Clear()
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("Disabled")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_2_Direct")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_2_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_4_Direct")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_4_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Direct")
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Filtered")
		' USI1 has twelve entries, from Disabled at index 0 to this slave-1 high-speed entry at
		' index 11.
		muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("HighSpeedPort_Received_USI_Slave_1[31..12]")
		muxc_USIHighSpeedReturnChannel_USI1.pbExpandControlButtonVisible = True
		muxc_USIHighSpeedReturnChannel_USI1.pbchk_ExpandControl = False
		muxc_USIHighSpeedReturnChannel_USI1.pbInvertedOutputCheckBoxVisible = False
		muxc_USIHighSpeedReturnChannel_USI1.psControlName = "USI HighSpeed Return Channel USI1"

		' USI2 has ten entries, from Disabled at index 0 to the slave-2 high-speed entry at index
		' 9.
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Clear()
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("Disabled")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")
		muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("HSPort_USI_Slave_2[31..12]")
		muxc_USIHighSpeedReturnChannel_USI2.pbExpandControlButtonVisible = True
		muxc_USIHighSpeedReturnChannel_USI2.pbchk_ExpandControl = False
		muxc_USIHighSpeedReturnChannel_USI2.pbInvertedOutputCheckBoxVisible = False
		muxc_USIHighSpeedReturnChannel_USI2.psControlName = "USI HighSpeed Return Channel USI2"


	End Sub

	Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click

		WriteFSP113_HS_TransferChannelCfg()

	End Sub

	''' <summary>
	''' Passes this form's Name so the handler can tell which module form asked for the dummy-module
	''' USI connection.
	''' </summary>
	Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click

		mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)

	End Sub

	''' <summary>
	''' The USI2 selector index comes first in the payload, followed by the USI1 index.
	''' </summary>
	Private Sub WriteFSP113_HS_TransferChannelCfg()

		mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
									  "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", muxc_USIHighSpeedReturnChannel_USI2.f_sMuxSelectedIndexAsHexValue & muxc_USIHighSpeedReturnChannel_USI1.f_sMuxSelectedIndexAsHexValue)

	End Sub


#End Region

#Region "WaterFlowConfiguration Tab Page"

	''' <summary>
	''' Finds the two water measurement controls by name: ToString("00") turns 1 and 2 into
	''' "WaterMeasurementControl01" and "02". Each is switched to live view, made expandable and
	''' shown collapsed. If a name is not found among the tab page's direct children, Controls(key)
	''' returns Nothing and setting the property throws.
	''' </summary>
	Private Sub WaterFlowConfiguration_Init()

		Dim lWaterMeasChnCnt As Integer

		For lWaterMeasChnCnt = 1 To 2
			DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & lWaterMeasChnCnt.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbLiveViewEnabled = True
			DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & lWaterMeasChnCnt.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbExpandControlPossible = True
			DirectCast(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & lWaterMeasChnCnt.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbchk_ExpandControl = False
		Next lWaterMeasChnCnt

	End Sub

	''' <summary>
	''' Same colour and text handling as the controller live-view checkbox, applied here to the two
	''' water measurement controls only.
	''' </summary>
	Private Sub chk_WaterFlowLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged

		Dim chkDone As CheckBox = DirectCast(sender, CheckBox)

		If chkDone.Checked = True Then
			chkDone.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
			chkDone.Text = "Live View Enabled"
		Else
			chkDone.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
			chkDone.Text = "Live View Disabled"
		End If

		WaterMeasurementControl01.pbLiveViewEnabled = chkDone.Checked
		WaterMeasurementControl02.pbLiveViewEnabled = chkDone.Checked

	End Sub


#End Region

End Class
End Namespace
