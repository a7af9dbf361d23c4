' Copies the values carried by one decoded USI frame onto the matching PSMII Port A form. The
' single routine looks up the form for the given USI and module numbers. A Select Case on the FSP
' number then picks a fixed layout: hexadecimal fields at fixed 1-based character positions, from
' position 6 onward, are converted to bit flags, scaled doubles or raw byte values. These are
' stored in the form's Friend fields, labels and controls. Controller frames also call each
' control's chk_ExpandControl_DoWork after assigning its value, and a missing form or an unmatched
' FSP number leaves the form unchanged.
Namespace Power_Config_Advanced
''' <summary>
''' Holds only PSMIIPortAUSIDecoder_7_0. Its form lookup goes through mod_Functions_FormSelect and
''' CType: a Nothing result skips all decoding, while an object of another form type makes CType
''' throw InvalidCastException before any field is written.
''' </summary>
Module mod_USIDecoder_PSMII_7_0
    'This module handles the updates to the GUI when the RS232 Decoder class has decoded a valid new Frame from the USI
    'Define a Pointer to the PSMII Port A Form,
    'Check if the pointer is correctly defined
    'Decode the Data according to the parameter FSPNr
    'FSPNr is always the correct number of the FSP
    'It is not checked here, if the data is for the correct module and position
    'The top hierarchy checked these items
    'It can be expected that the FSPNr is correct
    'Out of speed reasons the channels are not decoded in a loop because only fix number of Integers will be taken out. Therefore the decoding of the data is expandable to higher amount channels in this layer
    'to five by copying the arithmetic defined for one channel for the other channels

    Friend Sub PSMIIPortAUSIDecoder_7_0(ByVal iUSINr As Integer, _
                                            ByVal iModuleNr As Integer, _
                                            ByVal iFSPNr As Integer, _
                                            ByVal sDataToBeDecoded As String)
        ' Bit index shared by the FSP004 and FSP005 loops; it runs 0 to 31, one pass per bit of a
        ' 32-bit mask taken from 8 hex digits.
        Dim i As Integer


        'HINT: PSMII FSP are not required all, notice this at the send order handler!
        'Select the module form (not optimized for speed here) 
        Dim ModuleFormPointer As frm_PSMIIPortA_7_0 = CType(mod_Functions_FormSelect(iUSINr, iModuleNr), frm_PSMIIPortA_7_0)

        'Check the pointer for initialization
        If IsNothing(ModuleFormPointer) = False Then
            'FSPs for all modules
            'Decide which usi has to be refreshed (for which fsp are data incoming?)
            Select Case iFSPNr
                ' Case expressions are evaluated top to bottom, calling
                ' mod_Convert_FSPStringIntoInteger once per case until one equals iFSPNr, so
                ' frames near the end cost more lookups and an unmatched number does nothing. No
                ' case reads characters 1 to 5, so every layout counts from position 6; this one
                ' copies positions 6 to 15 verbatim as text.
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ModuleFormPointer.FriendClass_sFSP001_ModuleStatus = Mid(sDataToBeDecoded, 6, 10)
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    Dim sInterlockMask As String = Mid(sDataToBeDecoded, 6, 16)
                ' Splits two 32-bit masks into per-interlock flags: digits 6 to 13 feed
                ' bInterlockNotMemorized and digits 14 to 21 feed bInterlockNotPending, with bit i
                ' going to entry i, so FriendClass_strctInterlockData must have indices 0 to 31 or
                ' the loop throws.
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    For i = 0 To 31
                        ' The 0 after &H keeps the text a complete hex literal even when Mid
                        ' returns an empty string for a short frame, so it converts to 0. Both
                        ' masks are re-parsed on every pass of the loop. For example, 00000005 has
                        ' bits 0 and 2 set, so entries 0 and 2 are the ones tested as set.
                        ModuleFormPointer.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H0" & Mid(sDataToBeDecoded, 6, 8))), i)
                        ModuleFormPointer.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H0" & Mid(sDataToBeDecoded, 14, 8))), i)
                    Next
                ' Same bit-to-entry mapping as FSP004, but with a single mask at digits 6 to 13.
                ' It writes only bInterlockArmedByHWJumperActualValue, so the flags set by FSP004
                ' in the same entries are untouched.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    For i = 0 To 31
                        ModuleFormPointer.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng(("&H0" & Mid(sDataToBeDecoded, 6, 8))), i)
                    Next
                ' Eight 4-digit hex counts at positions 6, 10, up to 34 are each multiplied by
                ' 0.00030517578125, which is 10/32768; for example, &H1000 = 4096 gives 1.25. The
                ' two 12 V entries are multiplied again by 1.512, so the same 4096 would show
                ' 1.89.
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Val reads hex digits after &H and stops at the first character that is not
                    ' one, so a truncated or malformed field gives a smaller number or 0 instead
                    ' of raising an error.
                    ModuleFormPointer.FriendClass_dModuleAnalogPowerPos2_75V = (Val("&H" & Mid(sDataToBeDecoded, 6, 4))) * 0.00030517578125
                    ModuleFormPointer.FriendClass_dModuleAnalogPowerNeg12_0V = (Val("&H" & Mid(sDataToBeDecoded, 10, 4))) * 0.00030517578125 * 1.512
                    ModuleFormPointer.FriendClass_dModuleAnalogPowerPos12_0V = (Val("&H" & Mid(sDataToBeDecoded, 14, 4))) * 0.00030517578125 * 1.512
                    ModuleFormPointer.FriendClass_dModuleAnalogPowerPos5_0V = (Val("&H" & Mid(sDataToBeDecoded, 18, 4))) * 0.00030517578125
                    ModuleFormPointer.FriendClass_dModuleDigitalPowerPos5_0V = (Val("&H" & Mid(sDataToBeDecoded, 22, 4))) * 0.00030517578125
                    ModuleFormPointer.FriendClass_dModuleDigitalPowerPos3_3V = (Val("&H" & Mid(sDataToBeDecoded, 26, 4))) * 0.00030517578125
                    ModuleFormPointer.FriendClass_dModuleDigitalPowerPos2_5V = (Val("&H" & Mid(sDataToBeDecoded, 30, 4))) * 0.00030517578125
                    ModuleFormPointer.FriendClass_dModuleDigitalPowerPos1_2V = (Val("&H" & Mid(sDataToBeDecoded, 34, 4))) * 0.00030517578125
                ' Fourteen 4-digit fields from position 6 to 61 fill comparator entries 0 to 6 in
                ' pairs, negative threshold first and positive second. The factor
                ' 0.000335693359375 is 11/32768, so &H1000 = 4096 gives 1.375.
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ModuleFormPointer.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 6, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 10, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 14, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 18, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 22, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 26, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 30, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 34, 4))) * 0.000335693359375
                    ' Each comparator entry uses 8 characters, so entry n starts at 6 + 8n (entry
                    ' 4 at 38). Extending the layout means continuing that step, and the array
                    ' must hold the new index.
                    ModuleFormPointer.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 38, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 42, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 46, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 50, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 54, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 58, 4))) * 0.000335693359375
                ' Uses the same positions and factor as FSP051, filtered value first and direct
                ' value second. It writes different fields of the same comparator entries, so the
                ' two frames can arrive in either order without overwriting each other.
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    ModuleFormPointer.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 6, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 10, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 14, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 18, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 22, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 26, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 30, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 34, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 38, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 42, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 46, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 50, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 54, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 58, 4))) * 0.000335693359375
                ' Three 2-digit hex bytes at positions 8, 10 and 12 are stored unscaled, so each
                ' lies between 0 and 255; &H2A shows as 42. Characters 6 and 7 of this frame are
                ' not read.
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ModuleFormPointer.FriendClass_dEnvironmentTemperatureValue = Val(("&H" & Mid(sDataToBeDecoded, 8, 2)))
                    ModuleFormPointer.FriendClass_dFPGATemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    ModuleFormPointer.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))
                ' Four fields scaled like the comparator values go to indices 1 to 4 of
                ' FriendClass_dHS_ADC_Value. Index 0 is never written here, and the array must
                ' reach index 4.
                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values")
                    ModuleFormPointer.FriendClass_dHS_ADC_Value(1) = (Val("&H" & Mid(sDataToBeDecoded, 6, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_dHS_ADC_Value(2) = (Val("&H" & Mid(sDataToBeDecoded, 10, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_dHS_ADC_Value(3) = (Val("&H" & Mid(sDataToBeDecoded, 14, 4))) * 0.000335693359375
                    ModuleFormPointer.FriendClass_dHS_ADC_Value(4) = (Val("&H" & Mid(sDataToBeDecoded, 18, 4))) * 0.000335693359375
                ' Twelve 6-digit fields start at position 6 and step by 6 up to 72, so the payload
                ' must reach character 77. Appending 00 shifts each 24-bit field left by 8 bits
                ' into the top three bytes of a 32-bit value; for example, 000100 becomes
                ' &H00010000 = 65536, and that Integer is passed to
                ' mod_Convert_IntegerToDouble32BitScale.
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                    ' The live-view value is assigned before chk_ExpandControl_DoWork is called on
                    ' the same control. Most controls below follow this pattern, so the call runs
                    ' with this frame's value already in place.
                    ModuleFormPointer.AdderControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 6, 6)) & "00")))
                    ModuleFormPointer.AdderControl2.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlAdder4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 12, 6)) & "00")))
                    ModuleFormPointer.MuxControlAdder4.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlAdder3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 18, 6)) & "00")))
                    ModuleFormPointer.MuxControlAdder3.chk_ExpandControl_DoWork()
                    ModuleFormPointer.AdderControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 24, 6)) & "00")))
                    ModuleFormPointer.AdderControl1.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlAdder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 30, 6)) & "00")))
                    ModuleFormPointer.MuxControlAdder2.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlAdder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 36, 6)) & "00")))
                    ModuleFormPointer.MuxControlAdder1.chk_ExpandControl_DoWork()
                    ModuleFormPointer.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 42, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 48, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 54, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl1.chk_ExpandControl_DoWork()
                    ' After the PI triple, the difference multiplier and the actual-value and
                    ' set-value mux controls take the last three fields, at positions 60, 66 and
                    ' 72.
                    ModuleFormPointer.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 60, 6)) & "00")))
                    ModuleFormPointer.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 66, 6)) & "00")))
                    ModuleFormPointer.MuxControlActualValue1.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 72, 6)) & "00")))
                    ModuleFormPointer.MuxControlSetValue1.chk_ExpandControl_DoWork()
                ' Reads five fields from position 12 to 41; the 6-digit field at position 6 is not
                ' read in this frame. LimitControllerControl1 gets its chk_ExpandControl_DoWork
                ' call without a value being assigned to it here.
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                    ModuleFormPointer.LimitControllerControl1.chk_ExpandControl_DoWork()
                    ' Four converted values go straight into label text formatted with three
                    ' decimals, so a converted 1.5 shows as 1.500 and 0.12345 shows as 0.123.
                    ModuleFormPointer.LimitControlNEGPartLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 12, 6)) & "00"))), "0.000")
                    ModuleFormPointer.LimitControlPOSPartLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 18, 6)) & "00"))), "0.000")
                    ModuleFormPointer.LimitControlNEGDIFLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 24, 6)) & "00"))), "0.000")
                    ModuleFormPointer.LimitControlPOSDIFLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 30, 6)) & "00"))), "0.000")
                    ' The fifth field, at position 36, is the only one in this frame routed
                    ' through a live-view mux control.
                    ModuleFormPointer.MuxControlLimitController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 36, 6)) & "00")))
                    ModuleFormPointer.MuxControlLimitController1.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP099_Controller_3_Values")
                    ModuleFormPointer.PiControllerControl3.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 6, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl3.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 12, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl3.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 18, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl3.chk_ExpandControl_DoWork()
                    ModuleFormPointer.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 24, 6)) & "00")))
                    ModuleFormPointer.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlPEActualValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 30, 6)) & "00")))
                    ModuleFormPointer.MuxControlPEActualValue2.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlPESetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 36, 6)) & "00")))
                    ModuleFormPointer.MuxControlPESetValue1.chk_ExpandControl_DoWork()
                ' As with FSP089, the field at position 6 is skipped. The five fields from 12 to
                ' 41 go to pilot controllers D, C, B and A and then to the set-value mux, in that
                ' order of position.
                Case mod_Convert_FSPStringIntoInteger("FSP109_Controller_4_Values")
                    ModuleFormPointer.MuxControlPilotControllerD.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 12, 6)) & "00")))
                    ModuleFormPointer.MuxControlPilotControllerD.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlPilotControllerC.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 18, 6)) & "00")))
                    ModuleFormPointer.MuxControlPilotControllerC.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlPilotControllerB.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 24, 6)) & "00")))
                    ModuleFormPointer.MuxControlPilotControllerB.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlPilotControllerA.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 30, 6)) & "00")))
                    ModuleFormPointer.MuxControlPilotControllerA.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlPilotControllerSetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 36, 6)) & "00")))
                    ModuleFormPointer.MuxControlPilotControllerSetValue.chk_ExpandControl_DoWork()
                ' Same twelve-field layout as FSP079, positions 6 to 77, mapped onto the
                ' controller 5 adders, muxes, PI controller and difference multiplier.
                Case mod_Convert_FSPStringIntoInteger("FSP139_Controller_5_Values")
                    ' The two adders and their four mux inputs fill the first six fields,
                    ' alternating adder then its two muxes, before the PI triple at positions 42
                    ' to 59.
                    ModuleFormPointer.Adder2Controller5Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 6, 6)) & "00")))
                    ModuleFormPointer.Adder2Controller5Control.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlController5Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 12, 6)) & "00")))
                    ModuleFormPointer.MuxControlController5Adder2Mux2.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlController5Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 18, 6)) & "00")))
                    ModuleFormPointer.MuxControlController5Adder2Mux1.chk_ExpandControl_DoWork()
                    ModuleFormPointer.Adder1Controller5Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 24, 6)) & "00")))
                    ModuleFormPointer.Adder1Controller5Control.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlController5Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 30, 6)) & "00")))
                    ModuleFormPointer.MuxControlController5Adder1Mux2.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlController5Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 36, 6)) & "00")))
                    ModuleFormPointer.MuxControlController5Adder1Mux1.chk_ExpandControl_DoWork()
                    ' As in FSP079, the three PI outputs are all assigned before the single
                    ' chk_ExpandControl_DoWork call on PiControllerControl5.
                    ModuleFormPointer.PiControllerControl5.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 42, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl5.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 48, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl5.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 54, 6)) & "00")))
                    ModuleFormPointer.PiControllerControl5.chk_ExpandControl_DoWork()
                    ' The last three fields, at 60, 66 and 72, feed the difference multiplier and
                    ' the actual-value and set-value muxes. Each is refreshed right after its own
                    ' assignment.
                    ModuleFormPointer.DifferenceMultiplierController5.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 60, 6)) & "00")))
                    ModuleFormPointer.DifferenceMultiplierController5.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlController5ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 66, 6)) & "00")))
                    ModuleFormPointer.MuxControlController5ActualValue.chk_ExpandControl_DoWork()
                    ModuleFormPointer.MuxControlController5SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val(("&H" & Mid(sDataToBeDecoded, 72, 6)) & "00")))
                    ModuleFormPointer.MuxControlController5SetValue.chk_ExpandControl_DoWork()
            End Select
        End If
    End Sub

End Module
End Namespace
