' Decodes hexadecimal text telegrams from a module and writes the results into the matching
' frm_SCMIIIPortA_7_1 form. A single procedure does the work. It first finds the form for the
' given USI and module numbers. It then branches on the FSP number, cuts fixed-position hex fields
' out of the telegram with Mid$, converts and scales them, and stores them in the form's fields,
' arrays or embedded controls. For the controller and sign-comparison blocks, each control is
' refreshed right after its value is written, so the form shows the latest telegram.
Namespace Power_Config_Advanced
Module mod_USIDecoder_SCMIII_7_1
    ''' <summary>
    ''' Mid$ positions are 1-based, and most FSPs read their payload from character 6 on. If the
    ''' telegram is shorter than a field, Mid$ returns a shorter or empty piece rather than raising
    ''' an error.
    ''' </summary>
    Friend Sub SCMIIIPortA_7_1_USIDecoder(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        Dim frmTemp As frm_SCMIIIPortA_7_1
        Dim iCounter As Integer

        ' The form is looked up again on every call, so each telegram goes to the form that
        ' matches both the USI number and the module number.
        frmTemp = mod_Functions_FormSelect(iUSINr, iModuleNr)
        ' When no form is found for this USI/module pair, the telegram is dropped without
        ' decoding, so nothing below ever runs against a Nothing reference.
        If IsNothing(frmTemp) = True Then
            Exit Sub
        End If

        ' Each Case label is computed at run time from its FSP name by
        ' mod_Convert_FSPStringIntoInteger, and the cases are tested in order until one matches.
        ' There is no Case Else, so an FSP number that matches none of them leaves the form
        ' untouched.
        Select Case iFSPNr
            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                ' The 10 characters from position 6 are stored as raw text, with no hex conversion
                ' or scaling.
                frmTemp.FriendClass_sFSP001_ModuleStatus = Mid$(sDataToBeDecoded, 6, 10)

                'this FSP contains a mask from the controller that indicates which of the available 
                'interlocks are pending
                'interlocks are classified into several subgroups (FSP004, FSP005, FSP007)
                'but this is ignored here due to the fact that this help FSPs are only used by the software internally
            Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                Dim sTemp As String

                ' Reads 30 characters from position 6 into a local variable. Nothing from it is
                ' written to the form.
                sTemp = Mid$(sDataToBeDecoded, 6, 30)
                sTemp = sTemp

            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                ' Each pass reads both 10-character masks: 10 hex digits hold 40 bits, which
                ' covers interlocks 0 to 39. Bit n of each mask goes to interlock n. For example,
                ' a first mask of "0000000005" sets bInterlockNotMemorized for interlocks 0 and 2
                ' only.
                For iCounter = 0 To 39
                    'Interlock Not Memorized
                    frmTemp.FriendClass_strctInterlockData(iCounter).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h" & "0" & Mid$(sDataToBeDecoded, 6, 10)), iCounter)

                    'Interlock Not Pending
                    frmTemp.FriendClass_strctInterlockData(iCounter).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h" & "0" & Mid$(sDataToBeDecoded, 16, 10)), iCounter)
                Next iCounter

            ' Uses the same 40-bit mask layout as FSP004, but with only one mask starting at
            ' position 6. Bit n gives interlock n's bInterlockArmedByHWJumperActualValue.
            Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                For iCounter = 0 To 39
                    frmTemp.FriendClass_strctInterlockData(iCounter).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h" & "0" & Mid$(sDataToBeDecoded, 6, 10)), iCounter)
                Next iCounter

            Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                ' Eight 4-digit hex fields start at positions 6, 10, ..., 34. Each raw count is
                ' multiplied by 0.00030517578125. For example, "0800" is 2048, and 2048 ×
                ' 0.00030517578125 = 0.625.
                frmTemp.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125

                ' This -12 V reading, and the two +12 V readings below it, get an extra factor of
                ' 1.524 on top of the common scale. For example, "0800" gives 0.625 × 1.524 =
                ' 0.9525.
                frmTemp.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 1.524
                frmTemp.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 1.524
                frmTemp.FriendClass_dModuleDigitalPowerPos12_0V = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.00030517578125 * 1.524
                frmTemp.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid$(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                frmTemp.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid$(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                frmTemp.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid$(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                frmTemp.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid$(sDataToBeDecoded, 34, 4)) * 0.00030517578125

            Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                ' Fourteen 4-digit fields cover comparator modules 0 to 6, with two fields per
                ' module: the negative threshold first, then the positive one. Module m's negative
                ' field starts at 6 + 8m. Each count is scaled by 0.000335693359375, so "1000"
                ' (4096) becomes 1.375.
                frmTemp.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 26, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 34, 4)) * 0.000335693359375

                ' Module 4's pair starts at 6 + 8 × 4 = 38, which matches the offsets used here.
                frmTemp.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 42, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 50, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 58, 4)) * 0.000335693359375

            Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                ' Uses the same 14-field, 8-characters-per-module layout and the same scale as
                ' FSP051. Here the filtered value comes first in each pair and the direct value
                ' second.
                frmTemp.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 26, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 34, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 42, 4)) * 0.000335693359375

                frmTemp.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 50, 4)) * 0.000335693359375

                ' Module 6 is the last pair, at positions 54 and 58. The payload therefore ends at
                ' character 61.
                frmTemp.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                frmTemp.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 58, 4)) * 0.000335693359375

            ' This FSP reads three 2-digit fields at positions 8, 10 and 12, not starting at 6.
            ' Characters 6 and 7 are skipped.
            Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                'environment temperature
                frmTemp.FriendClass_dEnvironmentTemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 8, 2))
                'FPGA Temperature
                frmTemp.FriendClass_dFPGATemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 2)) 'last byte
                'Regulator Temperature
                frmTemp.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 12, 2))

            Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values")
                ' The four fields fill indices 1 to 4 of FriendClass_dHS_ADC_Value. Index 0, if
                ' the array has one, is not written here. They use the same scale as the
                ' comparator values.
                frmTemp.FriendClass_dHS_ADC_Value(1) = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.000335693359375  'High Speed 1
                frmTemp.FriendClass_dHS_ADC_Value(2) = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.000335693359375   'High Speed 2
                frmTemp.FriendClass_dHS_ADC_Value(3) = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.000335693359375   'High Speed 3
                frmTemp.FriendClass_dHS_ADC_Value(4) = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.000335693359375   'High Speed 4

            ' The payload holds twelve 6-digit hex fields at positions 6, 12, ..., 72. Each field
            ' has "00" appended before conversion, which moves the 24-bit value up by 8 bits into
            ' a 32-bit value for mod_Convert_IntegerToDouble32BitScale. For example, "123456"
            ' becomes &H12345600 = 305419776.
            Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                ''' Block inputs and intructions
                'Adder 2 (Setpoint Adder) Input 1
                frmTemp.Adder2Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                'execute frame update
                frmTemp.Adder2Controller1Control.chk_ExpandControl_DoWork()

                'Setpoint mux input 2
                frmTemp.MuxControlController1Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()

                'Setpoint mux input 1
                frmTemp.MuxControlController1Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()

                'Controller adder input 1
                frmTemp.Adder1Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 24, 6) & "00"))
                'execute frame update
                frmTemp.Adder1Controller1Control.chk_ExpandControl_DoWork()

                'Feedback mux input 2
                frmTemp.MuxControlController1Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 30, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()

                'Feedback mux input 1
                frmTemp.MuxControlController1Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 36, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()

                'PI Controller 1
                frmTemp.PiController1Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 42, 6) & "00"))
                ' All three PI values are assigned before the single update call, so the refresh
                ' sees a consistent set rather than a partly updated one.
                frmTemp.PiController1Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 48, 6) & "00"))
                frmTemp.PiController1Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 54, 6) & "00"))
                'execute frame update
                frmTemp.PiController1Control.chk_ExpandControl_DoWork()

                'Difference Multiplier Controller 1
                frmTemp.DifferenceMultiplierController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 60, 6) & "00"))
                'execute frame update
                frmTemp.DifferenceMultiplierController1.chk_ExpandControl_DoWork()
                ''' Block Outputs

                'MuxControl Controller 1 Actual Value
                frmTemp.MuxControlController1ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 66, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController1ActualValue.chk_ExpandControl_DoWork()

                'MuxControl Controller 1 Set Value
                frmTemp.MuxControlController1SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 72, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController1SetValue.chk_ExpandControl_DoWork()

            ' This block has exactly the same field layout as FSP079, but writes to the Controller
            ' 2 controls. An offset change made in one block has to be mirrored in the other to
            ' keep both decoders in step.
            Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                ''' Block inputs and intructions
                'Adder 2 (Setpoint Adder) Input 1
                frmTemp.Adder2Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                'execute frame update
                frmTemp.Adder2Controller2Control.chk_ExpandControl_DoWork()

                'Setpoint mux input 2
                frmTemp.MuxControlController2Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()

                'Setpoint mux input 1
                frmTemp.MuxControlController2Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()

                'Controller adder input 1
                frmTemp.Adder1Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 24, 6) & "00"))
                'execute frame update
                frmTemp.Adder1Controller2Control.chk_ExpandControl_DoWork()

                'Feedback mux input 2
                frmTemp.MuxControlController2Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 30, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()

                'Feedback mux input 1
                frmTemp.MuxControlController2Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 36, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()

                'PI Controller 2
                frmTemp.PiController2Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 42, 6) & "00"))
                ' As for Controller 1, the three PI outputs are written before the one update
                ' call.
                frmTemp.PiController2Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 48, 6) & "00"))
                frmTemp.PiController2Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 54, 6) & "00"))
                'execute frame update
                frmTemp.PiController2Control.chk_ExpandControl_DoWork()

                'Difference Multiplier Controller 2
                frmTemp.DifferenceMultiplierController2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 60, 6) & "00"))
                'execute frame update
                frmTemp.DifferenceMultiplierController2.chk_ExpandControl_DoWork()
                ''' Block Outputs

                'MuxControl Controller 2 Actual Value
                frmTemp.MuxControlController2ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 66, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController2ActualValue.chk_ExpandControl_DoWork()

                'MuxControl Controller 2 Set Value
                frmTemp.MuxControlController2SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 72, 6) & "00"))
                'execute frame update
                frmTemp.MuxControlController2SetValue.chk_ExpandControl_DoWork()


            ' Three 6-digit fields at positions 6, 12 and 18 are decoded the same way as the
            ' controller values, with the "00" suffix and 32-bit scaling. Each is assigned before
            ' its control's update call.
            Case mod_Convert_FSPStringIntoInteger("FSP109_SignCompMonitoring_USI_Slave_1")
                ''' Block inputs and intructions
                'MUX Control Input 1
                frmTemp.mux_SignCompInput1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00"))
                'execute frame update
                frmTemp.mux_SignCompInput1.chk_ExpandControl_DoWork()

                'MUX Control Input 2
                frmTemp.mux_SignCompInput2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00"))
                'execute frame update
                frmTemp.mux_SignCompInput2.chk_ExpandControl_DoWork()

                'Differnce Multiplier
                frmTemp.DeltaMult_SignComp.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00"))
                'execute frame update
                frmTemp.DeltaMult_SignComp.chk_ExpandControl_DoWork()


        End Select
    End Sub
End Module
End Namespace
