' Decodes a hex-encoded text payload for one module and writes the results into the matching open
' form of type frm_SCMIIIPortA_7_2. The USI and module numbers select the form, and the numeric
' message code iFSPNr picks one decoding branch. Each branch reads fixed-width hex fields from the
' payload, starting at character 6, and scales them. It stores the results in the form's Friend
' fields or live-view controls. For the controller and sign-comparison messages it then calls
' chk_ExpandControl_DoWork on each control it updated. Nothing is returned, and an unknown code or
' a missing form changes nothing.
Namespace Power_Config_Advanced
Module mod_USIDecoder_SCMIII_7_2

    ''' <summary>
    ''' Decodes USI-Strands for SCMIII PortA_7_2 
    ''' </summary>
    Friend Sub SCMIIIPortA_7_2_USIDecoder(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        Dim a_Form As frm_SCMIIIPortA_7_2

        ' The form is looked up from the USI and module numbers. CType throws InvalidCastException
        ' if a form of another type comes back. If Nothing comes back, the If below skips the
        ' whole decode.
        a_Form = CType(mod_Functions_FormSelect(iUSINr, iModuleNr), frm_SCMIIIPortA_7_2)

        If Not IsNothing(a_Form) Then
            ' VB evaluates the Case expressions from top to bottom until one equals iFSPNr, so
            ' mod_Convert_FSPStringIntoInteger runs once for every branch above the one that
            ' matches. A code that matches no branch falls through with no effect. Mid is 1-based,
            ' so in every branch characters 1 to 5 of the payload are never read.
            Select Case iFSPNr
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' The 10 characters from position 6 are stored as text, without any numeric
                    ' conversion.
                    a_Form.FriendClass_sFSP001_ModuleStatus = Mid(sDataToBeDecoded, 6, 10)
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    Dim x As String
                    x = Mid(sDataToBeDecoded, 6, 30)
                    x = x
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    ' The two 10-digit hex fields at positions 6-15 and 16-25 hold 40 bits each,
                    ' one per interlock index 0 to 39. Bit i of the first field feeds
                    ' bInterlockNotMemorized and bit i of the second feeds bInterlockNotPending.
                    ' The "&h0" prefix lets CType parse the text as a hexadecimal Long, so
                    ' "0000000005" gives 5, which has bits 0 and 2 set. Both fields are parsed
                    ' again on every pass of the loop and give the same number each time.
                    For i As Integer = 0 To 39
                        a_Form.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng(CType("&h0" & Mid(sDataToBeDecoded, 6, 10), Long)), i)
                        a_Form.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng(CType("&h0" & Mid(sDataToBeDecoded, 16, 10), Long)), i)
                    Next i
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    ' Uses the same 40-bit, one-bit-per-index layout as the interlock branch, but
                    ' with a single field at positions 6-15. That field feeds
                    ' bInterlockArmedByHWJumperActualValue for every index.
                    For i As Integer = 0 To 39
                        a_Form.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng(CType("&h0" & Mid(sDataToBeDecoded, 6, 10), Long)), i)
                    Next i
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Eight 4-digit hex fields at positions 6, 10, … 34 map in order onto the
                    ' eight supply values. Each raw count is multiplied by 0.000152587890625 * 2,
                    ' which is 0.00030517578125, so "4000" (16384) gives 5.0. The three 12.0V
                    ' readings are also multiplied by 1.524, so "4000" gives 7.62 for them.
                    a_Form.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * (0.000152587890625 * 2)
                    a_Form.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * (0.000152587890625 * 2) * 1.524
                    a_Form.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * (0.000152587890625 * 2) * 1.524
                    a_Form.FriendClass_dModuleDigitalPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * (0.000152587890625 * 2) * 1.524
                    a_Form.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * (0.000152587890625 * 2)
                    a_Form.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * (0.000152587890625 * 2)
                    a_Form.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * (0.000152587890625 * 2)
                    a_Form.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * (0.000152587890625 * 2)
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    ' Fourteen 4-digit fields at positions 6 to 58 fill comparator modules 0 to 6.
                    ' For each module the negative threshold comes first, then the positive one.
                    ' The factor 0.000335693359375 turns "4000" (16384) into 5.5.
                    a_Form.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375
                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    ' Uses the same field positions and scale as the threshold branch. For each
                    ' module the filtered value comes first, then the direct value.
                    a_Form.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                    a_Form.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' Reads three 2-digit hex fields at positions 8, 10 and 12, skipping positions
                    ' 6 and 7. They are stored as raw counts with no scaling, so "1E" becomes 30.
                    a_Form.FriendClass_dEnvironmentTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    a_Form.FriendClass_dFPGATemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    a_Form.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))
                Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values")
                    ' Four 4-digit fields at positions 6 to 18 fill array indexes 1 to 4, using
                    ' the same 0.000335693359375 scale. Index 0 is not written here.
                    a_Form.FriendClass_dHS_ADC_Value(1) = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                    a_Form.FriendClass_dHS_ADC_Value(2) = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                    a_Form.FriendClass_dHS_ADC_Value(3) = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                    a_Form.FriendClass_dHS_ADC_Value(4) = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                    ' Twelve 6-digit hex fields at positions 6 to 72 are read in a fixed order,
                    ' which the assignments must keep if the payload layout changes. Appending
                    ' "00" multiplies each 24-bit field by 256. This puts its top bit at bit 31 of
                    ' the 32-bit value passed to mod_Convert_IntegerToDouble32BitScale; for
                    ' example, "400000" becomes &H40000000, which is 1073741824. Each control's
                    ' chk_ExpandControl_DoWork is called right after its value is assigned, so the
                    ' call works with this message's value.
                    a_Form.Adder2Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    a_Form.Adder2Controller1Control.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController1Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    a_Form.MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController1Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    a_Form.MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()
                    a_Form.Adder1Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    a_Form.Adder1Controller1Control.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController1Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    a_Form.MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController1Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    a_Form.MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()
                    a_Form.PiController1Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00")))
                    a_Form.PiController1Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00")))
                    a_Form.PiController1Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    a_Form.PiController1Control.chk_ExpandControl_DoWork()
                    a_Form.DifferenceMultiplierController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))
                    a_Form.DifferenceMultiplierController1.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController1ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00")))
                    a_Form.MuxControlController1ActualValue.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController1SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00")))
                    a_Form.MuxControlController1SetValue.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                    ' Uses the same twelve-field layout, "00"-append conversion and call order as
                    ' the Controller 1 branch. The values go to the Controller 2 controls instead.
                    a_Form.Adder2Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    a_Form.Adder2Controller2Control.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController2Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    a_Form.MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController2Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    a_Form.MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()
                    a_Form.Adder1Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00")))
                    a_Form.Adder1Controller2Control.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController2Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00")))
                    a_Form.MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController2Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00")))
                    a_Form.MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()
                    a_Form.PiController2Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00")))
                    a_Form.PiController2Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00")))
                    a_Form.PiController2Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    a_Form.PiController2Control.chk_ExpandControl_DoWork()
                    a_Form.DifferenceMultiplierController2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))
                    a_Form.DifferenceMultiplierController2.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController2ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00")))
                    a_Form.MuxControlController2ActualValue.chk_ExpandControl_DoWork()
                    a_Form.MuxControlController2SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00")))
                    a_Form.MuxControlController2SetValue.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP109_SignCompMonitoring_USI_Slave_1")
                    ' Three 6-digit fields at positions 6, 12 and 18 use the same "00"-append
                    ' conversion as the controller branches. Each assignment is followed by that
                    ' control's chk_ExpandControl_DoWork.
                    a_Form.mux_SignCompInput1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    a_Form.mux_SignCompInput1.chk_ExpandControl_DoWork()
                    a_Form.mux_SignCompInput2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    a_Form.mux_SignCompInput2.chk_ExpandControl_DoWork()
                    a_Form.DeltaMult_SignComp.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    a_Form.DeltaMult_SignComp.chk_ExpandControl_DoWork()
            End Select


        End If


    End Sub


End Module
End Namespace
