' Decodes hex-text replies for one board's port A and writes the results into the matching open
' form. The single routine finds the form from the USI and module numbers, then picks a branch by
' comparing the reply number with integers built from reply names. Each branch cuts fixed-position
' hex fields out of the reply text, starting at character 6, and turns them into flags, scaled
' doubles or label text. Controller branches put decoded values into the form's custom controls
' and then call each control's chk_ExpandControl_DoWork. Nothing is returned; the only state
' changed is the form's Friend members and controls.
Imports ACU_Controls

Namespace Power_Config_Advanced
    Module mod_USIDecoder_PSMII_7_2

#Region "Port A"

        ''' <summary>
        ''' iUSINr and iModuleNr are used only to find the form, and iFSPNr only picks the branch.
        ''' sDataToBeDecoded is read with 1-based Mid, so no branch ever reads characters 1 to 5.
        ''' </summary>
        Friend Sub PSMIIPortAUSIDecoder_7_2(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
            ' The lookup result is the only target of every write below, so a reply for a board
            ' whose form is not open is dropped here.
            Dim frmBoardSpecific As frm_PSMIIPortA_7_2 = mod_Functions_FormSelect(iUSINr, iModuleNr)

            ' Returning early means an unknown or closed form gets no update and raises no error.
            If IsNothing(frmBoardSpecific) Then
                Return
            End If

            ' Select Case evaluates the Case expressions in order and calls
            ' mod_Convert_FSPStringIntoInteger for each until one matches. If two names give the
            ' same integer, the first branch wins. A number that matches none changes nothing.
            Select Case iFSPNr
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' The ten characters are stored as raw text with no hex conversion. A shorter
                    ' reply gives a shorter or empty string rather than an exception.
                    frmBoardSpecific.FriendClass_sFSP001_ModuleStatus = Mid$(sDataToBeDecoded, 6, 10)

                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    Dim sTest As String = Mid(sDataToBeDecoded, 6, 16)
                    sTest = sTest

                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    ' Two 8-digit hex words, at characters 6 and 14, each hold 32 bits. The loop
                    ' runs over indexes 0 to 31, so each array entry takes one bit from each word,
                    ' and the array must have at least 32 entries.
                    For iLoopcounter As Integer = 0 To 31
                        ' The "&h0" prefix keeps the literal valid when Mid returns nothing, which
                        ' gives 0. CULng is unsigned, so a word such as "80000000" converts to
                        ' 2147483648 without overflow. Unlike Val in later branches, non-hex
                        ' characters make CULng throw.
                        frmBoardSpecific.FriendClass_strctInterlockData(iLoopcounter).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid$(sDataToBeDecoded, 6, 8)), iLoopcounter)
                        frmBoardSpecific.FriendClass_strctInterlockData(iLoopcounter).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid$(sDataToBeDecoded, 14, 8)), iLoopcounter)
                    Next

                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    For iLoopcounter As Integer = 0 To 31
                        ' Only one word is read, at character 6, and only the armed flag is
                        ' replaced. The two flags set by the FSP004 branch are left as they were.
                        frmBoardSpecific.FriendClass_strctInterlockData(iLoopcounter).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid$(sDataToBeDecoded, 6, 8)), iLoopcounter)
                    Next

                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Each supply value is one 4-digit hex field multiplied by 305.17578125 /
                    ' 1000000. For example "8000" is 32768, which gives 10.0, and "1000" is 4096,
                    ' which gives 1.25. The eight fields sit four characters apart, from 6 to 34.
                    frmBoardSpecific.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 305.17578125 / 1000000
                    ' The extra factor 1.512 scales only the two 12V entries, so "8000" gives
                    ' 15.12 here instead of 10.0.
                    frmBoardSpecific.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 305.17578125 / 1000000 * 1.512  '12V
                    frmBoardSpecific.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 305.17578125 / 1000000 * 1.512  '12V
                    frmBoardSpecific.FriendClass_dModuleAnalogPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 305.17578125 / 1000000
                    frmBoardSpecific.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 305.17578125 / 1000000
                    frmBoardSpecific.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 305.17578125 / 1000000
                    frmBoardSpecific.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 305.17578125 / 1000000
                    frmBoardSpecific.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 305.17578125 / 1000000

                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ' Comparator i takes its negative threshold at character 6 + 8i and its
                    ' positive one at 10 + 8i, for indexes 0 to 6, so the array needs 7 entries.
                    ' With the factor 1.1, "8000" gives 11.0.
                    frmBoardSpecific.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 305.17578125 / 1000000 * 1.1  '11 = 1018/930   note factor 1100
                    frmBoardSpecific.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 305.17578125 / 1000000 * 1.1   '11 = 1018/930   note factor 1100
                    frmBoardSpecific.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 305.17578125 / 1000000 * 1.1   '11 = 1018/930   note factor 1100
                    frmBoardSpecific.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 305.17578125 / 1000000 * 1.1   '11 = 1018/930   note factor 1100
                    frmBoardSpecific.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 305.17578125 / 1000000 * 1.1    '11 = 1018/930   note factor 1100
                    frmBoardSpecific.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 305.17578125 / 1000000 * 1.1   '11 = 1018/930   note factor 1100
                    frmBoardSpecific.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 305.17578125 / 1000000 * 1.1   '11 = 1018/930   note factor 1100
                    frmBoardSpecific.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 305.17578125 / 1000000 * 1.1   '11 = 1018/930   note factor 1100
                    ' Indexes 4 to 6 use the same scale as the lines above; they just lack the
                    ' trailing note.
                    frmBoardSpecific.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 305.17578125 / 1000000 * 1.1

                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    ' The layout and scale match FSP051, with filtered values at 6 + 8i and direct
                    ' values at 10 + 8i. This branch therefore writes different fields of the same
                    ' seven comparator entries without touching their thresholds.
                    frmBoardSpecific.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 305.17578125 / 1000000 * 1.1
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' The temperatures are 2-digit hex fields starting at character 8, so
                    ' characters 6 and 7 are skipped. They are stored unscaled: "1A" becomes 26.
                    ' Val returns 0 for empty or non-hex text.
                    frmBoardSpecific.FriendClass_dEnvironmentTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    frmBoardSpecific.FriendClass_dFPGATemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    frmBoardSpecific.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))
                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values")
                    ' Indexes 1 to 4 are written and entry 0 is left alone, so the array's upper
                    ' bound must be at least 4. The scale is the same as the comparator values.
                    frmBoardSpecific.FriendClass_dHS_ADC_Value(1) = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_dHS_ADC_Value(2) = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_dHS_ADC_Value(3) = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 305.17578125 / 1000000 * 1.1
                    frmBoardSpecific.FriendClass_dHS_ADC_Value(4) = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 305.17578125 / 1000000 * 1.1

                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                    ' Each 6-digit hex field gets "00" appended, which makes an 8-digit value
                    ' equal to the field times 256 placed in the top 24 bits of a 32-bit word. For
                    ' example "123456" becomes &H12345600 = 305419776, which
                    ' mod_Convert_IntegerToDouble32BitScale then turns into a double. The twelve
                    ' fields step by 6 characters from 6 to 72.
                    frmBoardSpecific.AdderControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    ' Each control's value is assigned before its chk_ExpandControl_DoWork call,
                    ' so whatever that call does runs with the newly decoded value. Keep this
                    ' order when adding fields.
                    frmBoardSpecific.AdderControl2.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlAdder4.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    frmBoardSpecific.MuxControlAdder4.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlAdder3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    frmBoardSpecific.MuxControlAdder3.chk_ExpandControl_DoWork()
                    frmBoardSpecific.AdderControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))
                    frmBoardSpecific.AdderControl1.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlAdder2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))
                    frmBoardSpecific.MuxControlAdder2.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlAdder1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))
                    frmBoardSpecific.MuxControlAdder1.chk_ExpandControl_DoWork()
                    frmBoardSpecific.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00"))
                    frmBoardSpecific.PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))
                    frmBoardSpecific.PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00"))
                    frmBoardSpecific.PiControllerControl1.chk_ExpandControl_DoWork()
                    ' This control and the two Mux controls after it use the last three fields of
                    ' the reply, at 60, 66 and 72.
                    frmBoardSpecific.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00"))
                    frmBoardSpecific.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00"))
                    frmBoardSpecific.MuxControlActualValue1.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00"))
                    frmBoardSpecific.MuxControlSetValue1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                    ' In this branch the call comes first, and no value is assigned to
                    ' LimitControllerControl1. The decoded fields start at character 12, so
                    ' characters 6 to 11 are not read.
                    frmBoardSpecific.LimitControllerControl1.chk_ExpandControl_DoWork()
                    ' The limit parts are shown as text with three decimals, for example 1.5
                    ' becomes "1.500". They go straight into labels, so no DoWork call follows
                    ' them.
                    frmBoardSpecific.LimitControlNEGPartLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")), "0.000")
                    frmBoardSpecific.LimitControlPOSPartLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")), "0.000")
                    frmBoardSpecific.LimitControlNEGDIFLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")), "0.000")
                    frmBoardSpecific.LimitControlPOSDIFLabel.Text = Format(mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")), "0.000")
                    ' The last field, at character 36, follows the usual assign-then-DoWork order.
                    frmBoardSpecific.MuxControlLimitController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))
                    frmBoardSpecific.MuxControlLimitController1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP099_Controller_3_Values")
                    ' In this reply the PI outputs come first, at 6, 12 and 18, followed by the
                    ' difference multiplier and two Mux values at 24, 30 and 36.
                    frmBoardSpecific.PiControllerControl3.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    frmBoardSpecific.PiControllerControl3.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    frmBoardSpecific.PiControllerControl3.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    frmBoardSpecific.PiControllerControl3.chk_ExpandControl_DoWork()
                    frmBoardSpecific.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))
                    frmBoardSpecific.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlPEActualValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))
                    frmBoardSpecific.MuxControlPEActualValue2.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlPESetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))
                    frmBoardSpecific.MuxControlPESetValue1.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP109_Controller_4_Values")
                    ' Like FSP089, this reply is decoded from character 12, so characters 6 to 11
                    ' are not read. Controls D, C, B and A take the fields at 12, 18, 24 and 30 in
                    ' that order.
                    frmBoardSpecific.MuxControlPilotControllerD.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    frmBoardSpecific.MuxControlPilotControllerD.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlPilotControllerC.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    frmBoardSpecific.MuxControlPilotControllerC.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlPilotControllerB.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))
                    frmBoardSpecific.MuxControlPilotControllerB.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlPilotControllerA.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))
                    frmBoardSpecific.MuxControlPilotControllerA.chk_ExpandControl_DoWork()
                    ' The set value takes the field at 36, the last one read from this reply.
                    frmBoardSpecific.MuxControlPilotControllerSetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))
                    frmBoardSpecific.MuxControlPilotControllerSetValue.chk_ExpandControl_DoWork()

                Case mod_Convert_FSPStringIntoInteger("FSP139_Controller_5_Values")
                    ' This reply has the same layout as FSP079: twelve 6-digit fields from 6 to
                    ' 72, with the PI outputs at 42, 48 and 54. It feeds the controller-5 copies
                    ' of each control instead.
                    frmBoardSpecific.Adder2Controller5Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    frmBoardSpecific.Adder2Controller5Control.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlController5Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    frmBoardSpecific.MuxControlController5Adder2Mux2.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlController5Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    frmBoardSpecific.MuxControlController5Adder2Mux1.chk_ExpandControl_DoWork()
                    frmBoardSpecific.Adder1Controller5Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))
                    frmBoardSpecific.Adder1Controller5Control.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlController5Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))
                    frmBoardSpecific.MuxControlController5Adder1Mux2.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlController5Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))
                    frmBoardSpecific.MuxControlController5Adder1Mux1.chk_ExpandControl_DoWork()
                    ' As in FSP079, all three PI outputs are assigned before
                    ' PiControllerControl5's single DoWork call.
                    frmBoardSpecific.PiControllerControl5.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00"))
                    frmBoardSpecific.PiControllerControl5.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))
                    frmBoardSpecific.PiControllerControl5.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00"))
                    frmBoardSpecific.PiControllerControl5.chk_ExpandControl_DoWork()
                    frmBoardSpecific.DifferenceMultiplierController5.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00"))
                    frmBoardSpecific.DifferenceMultiplierController5.chk_ExpandControl_DoWork()
                    frmBoardSpecific.MuxControlController5ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00"))
                    frmBoardSpecific.MuxControlController5ActualValue.chk_ExpandControl_DoWork()
                    ' The set value is the last field, at 72, so a reply shorter than 77
                    ' characters leaves it as 0 because Val returns 0 for empty text.
                    frmBoardSpecific.MuxControlController5SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00"))
                    frmBoardSpecific.MuxControlController5SetValue.chk_ExpandControl_DoWork()
            End Select

        End Sub

#End Region

    End Module
End Namespace
