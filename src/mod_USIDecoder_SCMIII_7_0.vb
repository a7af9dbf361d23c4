' Decodes one hex-encoded module response and stores the results on the matching
' frm_SCMIIIPortA_7_0 form. The single Sub finds the form for the given USI and module numbers,
' then switches on the FSP number. Each case cuts fixed-width hex fields out of the string with
' Mid, usually starting at character 6, and writes them into the form's Friend fields or child
' controls as bit flags, scaled voltages, raw temperatures or controller values. For the two
' controller responses, each child control gets its values before its chk_ExpandControl_DoWork is
' called. Nothing is returned, and a response with no matching form is dropped.
Namespace Power_Config_Advanced
Module mod_USIDecoder_SCMIII_7_0

#Region "Decoder for generating Response-Listview-Entries"

    ''' <summary>
    ''' Mid is 1-based, and no case reads characters 1 to 5. Field widths are 2, 4, 6, 8, 10 or 16
    ''' hex digits depending on the FSP. A string shorter than a case expects makes Mid return a
    ''' short or empty slice instead of failing. For an empty slice, "&amp;h0" &amp; "" still parses
    ''' as 0 in the CULng cases.
    ''' </summary>
    Friend Sub SCMIIIPortAUSIDecoder_7_0(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)

        Dim frm As frm_SCMIIIPortA_7_0

        ' When no form is found, the Sub returns before any field is touched, so the response is
        ' discarded.
        frm = mod_Functions_FormSelect(iUSINr, iModuleNr)
        If IsNothing(frm) Then
            Exit Sub
        End If

        ' Each Case label is computed by calling mod_Convert_FSPStringIntoInteger with an FSP name
        ' string, and the first label equal to iFSPNr wins. An FSP number with no matching label
        ' changes nothing.
        Select Case iFSPNr

            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                ' The 10 characters from position 6 are stored as text and are not decoded here.
                frm.FriendClass_sFSP001_ModuleStatus = Mid(sDataToBeDecoded, 6, 10)

            Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                Dim dmy As String = Mid(sDataToBeDecoded, 6, 16)
                'NO DECODER FUNCTIONS

            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                ' Two 32-bit words are read, each as 8 hex digits: characters 6 to 13 for the
                ' NotMemorized flags and 14 to 21 for the NotPending flags. Bit i of each word is
                ' tested for interlock i. This needs FriendClass_strctInterlockData to hold at
                ' least 32 entries.
                For i = 0 To 31
                    frm.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), i)
                    frm.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 14, 8)), i)
                Next

            Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                For i = 0 To 31
                    ' Only one 8-digit word (characters 6 to 13) is used here, and bit i goes to
                    ' interlock i's jumper flag. The NotMemorized and NotPending flags set by
                    ' FSP004 are left as they are.
                    frm.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), i)
                Next

            Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                ' Eight 16-bit fields of 4 hex digits each start at positions 6, 10, ... 34. The
                ' scale 0.00030517578125 equals 10/32768, so "2000" (8192) decodes to 2.5.
                frm.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                ' Only the three 12 V fields (positions 10, 14 and 18) are also multiplied by
                ' 1.524. For example, "2000" gives 2.5 * 1.524 = 3.81.
                frm.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 1.524
                frm.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 1.524
                frm.FriendClass_dModuleDigitalPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125 * 1.524
                frm.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                frm.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                frm.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                frm.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125

            Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                ' Fourteen 4-digit fields fill comparators 0 to 6 in pairs, Neg first and then
                ' Pos, starting at position 6 and stepping by 4. The scale 0.000335693359375
                ' equals 11/32768, so "2000" (8192) decodes to 2.75.
                frm.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375

            Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                ' This case uses the same 14-field layout and 11/32768 scale as FSP051, but each
                ' pair is Filtered first and then Direct. The threshold values set by FSP051 are
                ' not touched.
                frm.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375
                frm.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375

            Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                ' Reading starts at character 8, so characters 6 and 7 are skipped. Each
                ' temperature is one unscaled hex byte, for example "1E" gives 30.
                frm.FriendClass_dEnvironmentTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                frm.FriendClass_dFPGATemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                frm.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))

            Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values")
                ' Entries 1 to 4 are filled from positions 6, 10, 14 and 18 with the 11/32768
                ' scale. Entry 0 is never written by this case.
                frm.FriendClass_dHS_ADC_Value(1) = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375
                frm.FriendClass_dHS_ADC_Value(2) = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375
                frm.FriendClass_dHS_ADC_Value(3) = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375
                frm.FriendClass_dHS_ADC_Value(4) = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375

            Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                ' Twelve 24-bit fields of 6 hex digits run from position 6 to 77. Appending "00"
                ' shifts each one left by 8 bits before conversion, so "123456" is read as
                ' &H12345600.
                frm.Adder2Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))

                ' Each control's DoWork is called right after its value is assigned, so the call
                ' runs with the value just decoded.
                frm.Adder2Controller1Control.chk_ExpandControl_DoWork()
                frm.MuxControlController1Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                frm.MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()
                frm.MuxControlController1Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))

                frm.MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()
                frm.Adder1Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))

                frm.Adder1Controller1Control.chk_ExpandControl_DoWork()
                frm.MuxControlController1Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))

                frm.MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()
                frm.MuxControlController1Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))

                frm.MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()
                ' The three PI outputs come from positions 42, 48 and 54, in the order PI, I, P.
                ' All three are set before the single DoWork call on PiController1Control.
                frm.PiController1Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00"))
                frm.PiController1Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))
                frm.PiController1Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00"))

                frm.PiController1Control.chk_ExpandControl_DoWork()
                ' Positions 60, 66 and 72 finish the record, and the last field ends at character
                ' 77.
                frm.DifferenceMultiplierController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00"))

                frm.DifferenceMultiplierController1.chk_ExpandControl_DoWork()
                frm.MuxControlController1ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00"))

                frm.MuxControlController1ActualValue.chk_ExpandControl_DoWork()
                frm.MuxControlController1SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00"))

                frm.MuxControlController1SetValue.chk_ExpandControl_DoWork()

            Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                ' This case uses the same twelve-field layout, "00" shift and assign-then-DoWork
                ' order as FSP079, but it writes the Controller2 controls. A change to one layout
                ' has to be made in both cases.
                frm.Adder2Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))

                frm.Adder2Controller2Control.chk_ExpandControl_DoWork()
                frm.MuxControlController2Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))

                frm.MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()
                frm.MuxControlController2Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))

                frm.MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()
                frm.Adder1Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))

                frm.Adder1Controller2Control.chk_ExpandControl_DoWork()
                frm.MuxControlController2Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))

                frm.MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()
                frm.MuxControlController2Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))

                frm.MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()
                frm.PiController2Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 42, 6) & "00"))
                frm.PiController2Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))
                frm.PiController2Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00"))

                frm.PiController2Control.chk_ExpandControl_DoWork()
                frm.DifferenceMultiplierController2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00"))

                frm.DifferenceMultiplierController2.chk_ExpandControl_DoWork()
                frm.MuxControlController2ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00"))

                frm.MuxControlController2ActualValue.chk_ExpandControl_DoWork()
                frm.MuxControlController2SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00"))

                frm.MuxControlController2SetValue.chk_ExpandControl_DoWork()

        End Select

    End Sub

#End Region

End Module
End Namespace
