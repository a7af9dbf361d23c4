' Decodes one status frame of hexadecimal text from a module and writes the results into the
' live-view form picked by USI and module number. The frame number chooses one branch. Each branch
' cuts fixed-width fields out of the string by 1-based position, starting at character 6 or later.
' It converts them from hexadecimal, scales them, and stores them in form fields, arrays of
' structures, labels or child controls. Controller branches also tell each child control to
' refresh through chk_ExpandControl_DoWork, and a missing form or an unmatched frame number leaves
' everything unchanged.
Namespace Power_Config_Advanced
Module mod_USIDecoder_PSMII_7_1

    ''' <summary>
    ''' iUSINr and iModuleNr only select the target form, iFSPNr selects the field layout, and
    ''' sDataToBeDecoded holds hex digits at fixed positions. No branch reads characters 1 to 5. Mid
    ''' does not throw when a field runs past the end of a short string, so a truncated frame gives
    ''' fields with fewer digits, or empty ones, instead of an error.
    ''' </summary>
    Friend Sub PSMIIPortAUSIDecoder_7_1(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        Dim liveView_frm As frm_PSMIIPortA_7_1


        ' The helper decides which open form belongs to this USI and module, and the result can be
        ' Nothing, which the next test handles.
        liveView_frm = mod_Functions_FormSelect(iUSINr, iModuleNr)

        ' Without a form there is nowhere to store decoded values, so the whole frame is dropped
        ' with no error and no return value.
        If IsNothing(liveView_frm) = False Then

            ' Each Case label is computed at run time by converting a frame name to its number.
            ' Select Case takes the first label equal to iFSPNr. There is no Case Else, so any
            ' other number falls through with no effect. Variables declared inside a Case block
            ' are scoped to that block, which is why several branches can each declare
            ' iReturnValueControllerOutputValue.
            Select Case iFSPNr

                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' Kept as raw text, not converted: the ten characters at positions 6 to 15 go
                    ' to the form unchanged.
                    liveView_frm.FriendClass_sFSP001_ModuleStatus = Mid(sDataToBeDecoded, 6, 10)


                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    Dim sInterlockMask As String
                    sInterlockMask = Mid(sDataToBeDecoded, 6, 16)

                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    ' Two 32-bit masks of eight hex digits each sit at positions 6 to 13 and 14 to
                    ' 21. Bit i of the first mask sets interlock i's not-memorized flag, and bit i
                    ' of the second sets its not-pending flag, using the helper's bit numbering.
                    ' The loop covers the 32 bits an eight-digit field can hold, so
                    ' FriendClass_strctInterlockData needs at least 32 entries.
                    For i As Integer = 0 To 31

                        ' The "&h0" prefix makes the substring a VB hex literal. The extra 0
                        ' leaves the value unchanged, and an empty substring still yields the
                        ' valid literal "&h0", which is 0. The same substring is converted again
                        ' on every pass, so all 32 bit indices test one mask value.
                        liveView_frm.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" + Mid(sDataToBeDecoded, 6, 8)), i)
                        liveView_frm.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" + Mid(sDataToBeDecoded, 14, 8)), i)
                    Next

                ' Only one mask is read here, at positions 6 to 13, and bit i sets interlock i's
                ' armed-by-jumper flag. The not-memorized and not-pending flags written by the
                ' previous frame are left as they are.
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    For i As Integer = 0 To 31

                        liveView_frm.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" + Mid(sDataToBeDecoded, 6, 8)), i)
                    Next

                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Eight supply readings of four hex digits (16 bits) each lie back to back at
                    ' positions 6, 10, …, 34, ending at character 37. Each is scaled by
                    ' 0.00030517578125, which is 10/32768. Example: raw "1000" is 4096, and 4096 ×
                    ' 10/32768 = 1.25.
                    liveView_frm.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                    ' The two 12 V channels get an extra factor of 1.512 on top of the common
                    ' scale, so raw "1000" gives 1.25 × 1.512 = 1.89.
                    liveView_frm.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 1.512
                    liveView_frm.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 1.512
                    liveView_frm.FriendClass_dModuleAnalogPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125
                    liveView_frm.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    liveView_frm.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    liveView_frm.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    liveView_frm.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125

                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ' Seven comparator modules, indices 0 to 6, each take an eight-character block
                    ' starting at 6 + 8 × index. The first four digits are the negative threshold
                    ' and the next four the positive one. The scale 0.000335693359375 is 11/32768,
                    ' so raw "8000" (32768) gives 11.0 and raw "1000" gives 1.375.
                    liveView_frm.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375
                    ' Module 6 is the last block and ends at character 61, so a shorter frame
                    ' leaves this pair read from partial or empty digits.
                    liveView_frm.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375

                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    ' Same block layout and same 11/32768 scale as the threshold frame, but these
                    ' fields fill the filtered and direct measured values. The two frames
                    ' therefore update different members of the same seven structures and never
                    ' overwrite each other.
                    liveView_frm.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375

                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' Temperatures are two-digit hex bytes at positions 8, 10 and 12, with
                    ' characters 6 and 7 skipped. They are stored unscaled, so raw "1E" gives 30
                    ' and "FF" gives 255.
                    liveView_frm.FriendClass_dEnvironmentTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    liveView_frm.FriendClass_dFPGATemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    liveView_frm.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))

                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values")
                    ' Four ADC channels of four hex digits each, at positions 6 to 21, use the
                    ' same 11/32768 scale as the comparator values. The array is written at
                    ' indices 1 to 4, and index 0 is not set here.
                    liveView_frm.FriendClass_dHS_ADC_Value(1) = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_dHS_ADC_Value(2) = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_dHS_ADC_Value(3) = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    liveView_frm.FriendClass_dHS_ADC_Value(4) = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375

                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")

                    Dim iReturnValueControllerOutputValue As Integer
                    ' Controller frames pack 24-bit fields of six hex digits back to back.
                    ' Appending "00" shifts each field left by 8 bits, so its top bit lands in bit
                    ' 31 of a 32-bit value before the value goes to the 32-bit scale converter.
                    ' For example, "000100" becomes &H00010000, which is 65536.
                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")
                    ' Each display control gets its value first and is then told to refresh, so
                    ' the refresh call comes after the newly decoded value is in place.
                    liveView_frm.AdderControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.AdderControl2.chk_ExpandControl_DoWork()

                    ' Fields continue every six characters at 6, 12, 18 and so on up to 72, twelve
                    ' in all. The frame must reach character 77 for the last field to be complete.
                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")
                    liveView_frm.MuxControlAdder4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlAdder4.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")
                    liveView_frm.MuxControlAdder3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlAdder3.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")
                    liveView_frm.AdderControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.AdderControl1.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")
                    liveView_frm.MuxControlAdder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlAdder2.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")
                    liveView_frm.MuxControlAdder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlAdder1.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00")
                    ' The three PI-controller outputs take consecutive fields at 42, 48 and 54 and
                    ' share one refresh call, made after all three are set, so a single refresh
                    ' covers all the new outputs.
                    liveView_frm.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00")
                    liveView_frm.PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")
                    liveView_frm.PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.PiControllerControl1.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")
                    liveView_frm.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00")
                    liveView_frm.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlActualValue1.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00")
                    liveView_frm.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlSetValue1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")

                    ' Unlike the other controller frames, this refresh runs before any field is
                    ' decoded, and this frame assigns no value to the limit controller control
                    ' itself.
                    liveView_frm.LimitControllerControl1.chk_ExpandControl_DoWork()

                    Dim iReturnValueControllerOutputValue As Integer
                    ' The field at position 6 is skipped. The four limit parts come from positions
                    ' 12, 18, 24 and 30 and are written as label text with three decimals, so a
                    ' converted 1.5 shows as "1.500", with the current culture's decimal
                    ' separator.
                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")
                    liveView_frm.LimitControlNEGPartLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue), "0.000")

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")
                    liveView_frm.LimitControlPOSPartLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue), "0.000")

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")
                    liveView_frm.LimitControlNEGDIFLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue), "0.000")

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")
                    liveView_frm.LimitControlPOSDIFLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue), "0.000")

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")
                    ' The last field, at position 36, feeds a mux control that is refreshed after
                    ' its value is set, as in the other frames.
                    liveView_frm.MuxControlLimitController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlLimitController1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP099_Controller_3_Values")
                    Dim iReturnValueControllerOutputValue As Integer
                    ' Six fields from position 6 to 36. The three PI outputs share one refresh,
                    ' then a difference multiplier and two mux controls are each refreshed on
                    ' their own.
                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")
                    liveView_frm.PiControllerControl3.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")
                    liveView_frm.PiControllerControl3.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")
                    liveView_frm.PiControllerControl3.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.PiControllerControl3.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")
                    liveView_frm.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")
                    liveView_frm.MuxControlPEActualValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlPEActualValue2.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")
                    liveView_frm.MuxControlPESetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlPESetValue1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP109_Controller_4_Values")
                    Dim iReturnValueControllerOutputValue As Integer
                    ' The field at position 6 is not read. The pilot-controller muxes are filled
                    ' in the order D, C, B, A from positions 12 to 30, then the set value from 36.
                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")
                    liveView_frm.MuxControlPilotControllerD.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlPilotControllerD.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")
                    liveView_frm.MuxControlPilotControllerC.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlPilotControllerC.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")
                    liveView_frm.MuxControlPilotControllerB.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlPilotControllerB.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")
                    liveView_frm.MuxControlPilotControllerA.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlPilotControllerA.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")
                    liveView_frm.MuxControlPilotControllerSetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlPilotControllerSetValue.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP139_Controller_5_Values")
                    Dim iReturnValueControllerOutputValue As Integer
                    ' Layout matches the first controller frame: twelve six-digit fields from 6 to
                    ' 72, with the three PI outputs at 42, 48 and 54 sharing one refresh. Only the
                    ' target controls differ.
                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")
                    liveView_frm.Adder2Controller5Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.Adder2Controller5Control.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")
                    liveView_frm.MuxControlController5Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlController5Adder2Mux2.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")
                    liveView_frm.MuxControlController5Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlController5Adder2Mux1.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")
                    liveView_frm.Adder1Controller5Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.Adder1Controller5Control.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")
                    liveView_frm.MuxControlController5Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlController5Adder1Mux2.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")
                    liveView_frm.MuxControlController5Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlController5Adder1Mux1.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00")
                    liveView_frm.PiControllerControl5.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00")
                    liveView_frm.PiControllerControl5.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")
                    liveView_frm.PiControllerControl5.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.PiControllerControl5.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")
                    liveView_frm.DifferenceMultiplierController5.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.DifferenceMultiplierController5.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00")
                    liveView_frm.MuxControlController5ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlController5ActualValue.chk_ExpandControl_DoWork()

                    iReturnValueControllerOutputValue = Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00")
                    ' The last field ends at character 77. In a shorter frame this value gets
                    ' fewer digits, and once "00" is appended it becomes a different number rather
                    ' than an error: a lone "0001" becomes &H000100, which is 256.
                    liveView_frm.MuxControlController5SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(iReturnValueControllerOutputValue)
                    liveView_frm.MuxControlController5SetValue.chk_ExpandControl_DoWork()

            End Select

        End If

    End Sub

End Module
End Namespace
