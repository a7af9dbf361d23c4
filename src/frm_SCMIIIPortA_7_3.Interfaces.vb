' Gathers the settings on this form and queues them as "WR" write commands for one module,
' addressed by the USI and module numbers in strctModulePosition. SendModuleParameters goes
' through both controllers first (input and adder multiplexers, difference multipliers, PI
' settings and limits). It then covers timing, the static converter values and counter times, and
' ends by calling helper writers and the set-value send handlers. Several payloads start with a
' flag word built by adding mod_Functions_GenerateBitValue results and formatting the sum with
' mod_Convert_LongToHexString, followed by the selected mux indices as hex. Counter times typed
' into text boxes pass through Val, so non-numeric text becomes 0, and Convert.ToInt32 rounds
' fractions to the nearest even number and throws OverflowException beyond the Int32 range. The
' order of the calls sets the order of entries in the USB send buffer.
Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_3
  Inherits System.Windows.Forms.Form
  Implements ISendModuleConfiguration
  Implements Ichk_AddConfigurationToParameters


#Region "Control's properties"
  ''' <summary>
  ''' Reads the check box each time it is queried, so callers get its current state and nothing is
  ''' cached.
  ''' </summary>
  Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
    Get
      Return chk_AddConfigurationToParameters.Checked
    End Get
  End Property
#End Region

#Region "ISendModuleConfiguration"
  ''' <summary>
  ''' Every write uses the same module address and a named register key. Each payload is built by
  ''' joining the hex strings that the embedded user controls produce, so its layout depends on the
  ''' order of the concatenation.
  ''' </summary>
  Private Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
    Dim lTemp As Int64


    lTemp = 0
    ' The set-value mux inversion goes at bit position 0 and the actual-value mux at position 1.
    ' Adding the results behaves like a bitwise OR only while each call adds a different bit.
    lTemp = mod_Functions_GenerateBitValue(0, MuxControlController1SetValue.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlController1ActualValue.pbInvertedOutput)
    ' The flag word is followed by the actual-value mux index and then the set-value mux index.
    ' This is the reverse of the bit order above, so both sides must change together.
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlController1ActualValue.f_sMuxSelectedIndexAsHexValue & MuxControlController1SetValue.f_sMuxSelectedIndexAsHexValue)

    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierController1.f_sMultiplierAsHexValue)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiController1Control.f_sPI_ControllerSettings)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiController1Control.f_sPI_ControllerUoLimits)
    ' The I-disable thresholds come before the P2-enable thresholds in the payload.
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiController1Control.f_sI_DisableComparatorThresholds & _
                                                                                                                    PiController1Control.f_sP2_EnableComparatorThresholds)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_ADCValAsSetActValue_C1_USI_Slave_1", mux_ADCValAsActVal_C1.f_sMuxSelectedIndexAsHexValue & mux_ADCValAsSetVal_C1.f_sMuxSelectedIndexAsHexValue)
    ' lTemp is assigned here rather than added to, so the input-mux flags of controller 1 do not
    ' carry into the adder flag word.
    lTemp = mod_Functions_GenerateBitValue(0, MuxControlController1Adder1Mux1.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlController1Adder1Mux2.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(2, MuxControlController1Adder2Mux1.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(3, MuxControlController1Adder2Mux2.pbInvertedOutput)
    ' Bits 0 to 3 run from Adder1Mux1 to Adder2Mux2, but the indices are appended in the opposite
    ' order, from Adder2Mux2 down to Adder1Mux1.
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlController1Adder2Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                    MuxControlController1Adder2Mux1.f_sMuxSelectedIndexAsHexValue & MuxControlController1Adder1Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                    MuxControlController1Adder1Mux1.f_sMuxSelectedIndexAsHexValue)
    ' The Adder2 limits are placed ahead of the Adder1 limits, matching the reversed order used
    ' for the adder mux indices.
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", Adder2Controller1Control.f_sFSPxxx_MinMaxValue_24Bits & Adder1Controller1Control.f_sFSPxxx_MinMaxValue_24Bits)

    ' Controller 2 repeats the controller 1 layout under its own register keys. lTemp is reset
    ' again by assignment so no earlier flags remain.
    lTemp = mod_Functions_GenerateBitValue(0, MuxControlController2SetValue.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlController2ActualValue.pbInvertedOutput)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlController2ActualValue.f_sMuxSelectedIndexAsHexValue & MuxControlController2SetValue.f_sMuxSelectedIndexAsHexValue)

    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", DifferenceMultiplierController2.f_sMultiplierAsHexValue)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", PiController2Control.f_sPI_ControllerSettings)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", PiController2Control.f_sPI_ControllerUoLimits)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", PiController2Control.f_sI_DisableComparatorThresholds & _
                                                                                                                    PiController2Control.f_sP2_EnableComparatorThresholds)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_ADCValAsSetActValue_C2_USI_Slave_1", mux_ADCValAsActVal_C2.f_sMuxSelectedIndexAsHexValue & mux_ADCValAsSetVal_C2.f_sMuxSelectedIndexAsHexValue)

    ' Same four-bit adder flag layout as controller 1, taken from the controller 2 mux controls.
    lTemp = mod_Functions_GenerateBitValue(0, MuxControlController2Adder1Mux1.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(1, MuxControlController2Adder1Mux2.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(2, MuxControlController2Adder2Mux1.pbInvertedOutput)
    lTemp = lTemp + mod_Functions_GenerateBitValue(3, MuxControlController2Adder2Mux2.pbInvertedOutput)
    ' Index order is reversed relative to the flag bits, exactly as in the controller 1 adder
    ' payload.
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Controller2_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & MuxControlController2Adder2Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                    MuxControlController2Adder2Mux1.f_sMuxSelectedIndexAsHexValue & MuxControlController2Adder1Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                    MuxControlController2Adder1Mux1.f_sMuxSelectedIndexAsHexValue)

    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_Controller2_AdderLimits", Adder2Controller2Control.f_sFSPxxx_MinMaxValue_24Bits & Adder1Controller2Control.f_sFSPxxx_MinMaxValue_24Bits)

    ' Timing and static converter registers take their values unchanged from the controls' own hex
    ' properties.
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_TimingSystemValue", TimingVoltageControl.f_sFSPxxx_Value)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_SR_0_degree_L1_L3_Shift_Value", StaticConverterControl1.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_SR_30_degree_L1_L3_Shift_Value", StaticConverterControl1.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value)
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_SR_Global_Shift_Value", StaticConverterControl1.f_sFSPxxx_GlobalShift)
    ' Config flags: bit 0 from the three-phase sync check box, bit 1 from the converter's sync
    ' edge mux, and bit 2 from the D14 mode check box. For example, only the first and third set
    ' gives the sum of positions 0 and 2.
    lTemp = mod_Functions_GenerateBitValue(0, chk_SourceThreePhaseSync.Checked)
    lTemp = lTemp + mod_Functions_GenerateBitValue(1, StaticConverterControl1.pbSyncEdgeMux)
    lTemp = lTemp + mod_Functions_GenerateBitValue(2, chk_ExtBoardD14Mode.Checked)
    ' The flag word comes before the converter's own config word in the same payload.
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_SR_Configword", mod_Convert_LongToHexString(lTemp, 2) & StaticConverterControl1.f_sFSPxxx_ConfigWord)

    ' Sign compensation settings are written by a separate routine at this point in the sequence.
    WriteSignComp_Settings()

    ' FSP060
    mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_BlockingTimeForReclosing.Text)), 2) & _
                                                                                                        mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_BlockingTimeBeforeControllerEnables.Text)), 2) & _
                                                                                                        mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_WaitTime2Value.Text)), 2) & _
                                                                                                        mod_Convert_LongToHexString(Convert.ToInt32(Val(tbo_ChargingTimeForTheCapacitorBank.Text)), 2))
    ' High-speed parameters are queued right after the FSP060 counter times.
    WriteHighSpeedParam()

    ' The set-value button handlers are called directly with no arguments, so set values A to D
    ' are queued as part of every full configuration send.
    btn_ControllerConfiguration_SendSetValueA_Click()
    btn_ControllerConfiguration_SendSetValueB_Click()
    btn_ControllerConfiguration_SendSetValueC_Click()
    btn_ControllerConfiguration_SendSetValueD_Click()

    ' The interlock mask configuration is queued before the interlock select mux.
    WriteFSP011_InterlockMasksConfiguration()
    WriteFSP064_InterlockSelectMUX()

    ' The DAC and digital filter settings are the last entries this method adds to the send
    ' buffer.
    WriteDAC_Settings()
    WriteFSP094_DigitalFilterSettings()

  End Sub
#End Region

End Class
End Namespace
