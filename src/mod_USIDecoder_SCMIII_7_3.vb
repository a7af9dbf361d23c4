' Decodes one received frame, given as a string of hexadecimal characters, into values on the
' frm_SCMIIIPortA_7_3 form chosen for a USI number and a module number. The caller passes the
' frame number and the raw text. The form is looked up first. The frame number then selects a
' fixed layout, in which Mid cuts fields at set character positions. Each field is converted from
' hex and, where needed, multiplied by a scale factor before it is stored on the form. For the
' controller and sign-comparator frames, each live-view control is also told to refresh through
' chk_ExpandControl_DoWork once its values are set.
Namespace Power_Config_Advanced
''' <summary>
''' The module holds no fields of its own, so each decode depends only on its four arguments and on
''' the form instance that mod_Functions_FormSelect returns.
''' </summary>
Module mod_USIDecoder_SCMIII_7_3

#Region " Declarations "

#End Region 'Declarations

#Region " Functions "

    '''=========================================================================
    ''' <summary>This sub decodes the values for FSP frames for SCMIII_7_3 boards.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' Requirements:
    ''' Dec 24, 2012; SW-Team: Draft
    ''' Feb 15, 2012: Added function to decode live view data.
    ''' Sept 24, 2013:
    '''   Added decoding of FSP049_Controller_Data
    '''   Added decoding of FSP050_SupplyMonitoring
    '''   Added decoding of FSP051_PotiValues
    ''' Oct 09, 2014: Added code managing the FSP079_Controller_1_Values and FSP089_Controller_2_Values frame
    ''' Oct 09, 2014: Added code managing the FSP109_SignCompMonitoring_USI_Slave_1 frame
    ''' </history>
    Friend Sub SCMIIIPortA_7_3_USIDecoder(ByVal iUSINr As Integer, _
                                          ByVal iModuleNr As Integer, _
                                          ByVal iFSPNr As Integer, _
                                          ByVal sDataToBeDecoded As String)

        '... select the form entry to be used
        Dim frmUSIDecoder As frm_SCMIIIPortA_7_3 = _
            CType(mod_Functions_FormSelect(iUSINr, iModuleNr), frm_SCMIIIPortA_7_3)

        '... check if this form is valid, return without doing anything if it's not valid.
        If IsNothing(frmUSIDecoder) Then
            ' When no form is found, nothing is decoded and no form state changes, so a frame for
            ' an unopened or unknown module is silently dropped.
            Exit Sub
        End If

        '... call the decode function
        Select Case iFSPNr
            ' Each Case calls mod_Convert_FSPStringIntoInteger at run time, and the cases are
            ' tried top to bottom until one matches the frame number. If two names mapped to the
            ' same number, only the first case would run; a number matching no case leaves the
            ' form untouched. Every layout below starts reading at character 6 (Mid is 1-based),
            ' so the first five characters of the frame are never decoded here.
            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                ' The ten characters are kept as raw text, not converted, so the form receives the
                ' status field exactly as sent.
                frmUSIDecoder.FriendClass_sFSP001_ModuleStatus = Mid(sDataToBeDecoded, 6, 10)

            Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                Dim sTemp As String = Mid(sDataToBeDecoded, 6, 30)
                sTemp = sTemp

            ' Two 10-hex-digit fields, each 40 bits, sit at characters 6 to 15 and 16 to 25. The
            ' loop below tests bit positions 0 to 39 of each field, one position per interlock
            ' entry.
            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                ' Interlock i takes bit i of both masks. For example, a first field of
                ' "0000000005" gives the value 5, so bits 0 and 2 are tested as set.
                For i As Integer = 0 To 39
                    ' The "&h0" prefix turns the text into a hex literal that CLng can parse. Ten
                    ' hex digits need at most 40 bits, so the value fits in a Long before CULng
                    ' widens it for the bit test.
                    frmUSIDecoder.FriendClass_strctInterlockData(i).bInterlockNotMemorized = _
                        mod_Functions_CheckIfSpecificBitIsSet(CULng(CLng("&h0" & Mid(sDataToBeDecoded, 6, 10))), i)
                    ' This is the same bit position, read from the second field that starts at
                    ' character 16.
                    frmUSIDecoder.FriendClass_strctInterlockData(i).bInterlockNotPending = _
                        mod_Functions_CheckIfSpecificBitIsSet(CULng(CLng("&h0" & Mid(sDataToBeDecoded, 16, 10))), i)
                Next i

            ' Only one 40-bit field is read here, at characters 6 to 15, and each bit i feeds the
            ' armed-by-jumper actual value of interlock i.
            Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                ' Bits are checked through mod_Functions_CheckIfSpecificBitIsSet exactly as for
                ' FSP004, so bit numbering matches between the two frames.
                For i As Integer = 0 To 39
                    frmUSIDecoder.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = _
                        mod_Functions_CheckIfSpecificBitIsSet(CULng(CLng("&h0" & Mid(sDataToBeDecoded, 6, 10))), i)
                Next i

            ' The frame carries eight 4-hex-digit fields, one every four characters from 6 to 34.
            ' The base factor 0.00030517578125 equals 10/32768. For example, "2333" is 9011, which
            ' gives 9011 × 10/32768 ≈ 2.7499.
            Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                '... 2.75V tolerance +/-10mV!!!!!  ... 3.3V tolerance +/-30mV!!!!!
                frmUSIDecoder.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                ' The three 12 V channels are multiplied by an extra 1.524. For example, "64C9" is
                ' 25801, which gives 25801 × 10/32768 ≈ 7.8738, and × 1.524 ≈ 12.00.
                frmUSIDecoder.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 1.524
                frmUSIDecoder.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 1.524
                frmUSIDecoder.FriendClass_dModuleDigitalPowerPos12_0V = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.00030517578125 * 1.524
                ' From here on, the channels use the base factor alone, with no extra multiplier.
                frmUSIDecoder.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid$(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                frmUSIDecoder.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid$(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                frmUSIDecoder.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid$(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                frmUSIDecoder.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid$(sDataToBeDecoded, 34, 4)) * 0.00030517578125

            ' Seven comparator modules, indexed 0 to 6, each take two consecutive 4-hex-digit
            ' fields: the negative threshold at character 6 + 8k and the positive one at 10 + 8k.
            ' The last field ends at character 61. The factor 0.000335693359375 equals 11/32768,
            ' so "1000" (4096) becomes 1.375.
            Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                '... the voltage is measured by a MCU internal ADC and wired by the following scale
                '... the Vdda and Vssa of the ADC are measured by a DMM to compensate the voltage
                frmUSIDecoder.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.000335693359375#
                ' The positive threshold of module 0 sits right after its negative threshold, four
                ' characters later.
                frmUSIDecoder.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 22, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 26, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 30, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 34, 4)) * 0.000335693359375#
                ' Module 4 begins at character 38, which is 6 + 8 × 4, following the same stride.
                frmUSIDecoder.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 38, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 42, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 46, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 50, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 54, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = Val("&H" & Mid$(sDataToBeDecoded, 58, 4)) * 0.000335693359375#

            ' The layout and factor match FSP051, but the pair per module is the filtered value
            ' followed by the direct value. Only the measured fields of each module entry are
            ' written, so the threshold values from FSP051 stay as they were.
            Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                '... the voltage is measured by a MCU internal ADC and converted into a 12Bit value
                '... it should be multiplied by 2/3 making it a 14Bit value into a voltage value
                '    when displayed to the user.
                frmUSIDecoder.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.000335693359375#
                ' The direct value follows the filtered value four characters later, for module k
                ' at character 10 + 8k.
                frmUSIDecoder.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 22, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 26, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 30, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 34, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 38, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 42, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 46, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 50, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 54, 4)) * 0.000335693359375#
                ' The last pair, for module 6, ends at character 61, the same frame length as
                ' FSP051.
                frmUSIDecoder.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = Val("&H" & Mid$(sDataToBeDecoded, 58, 4)) * 0.000335693359375#

            ' The three temperatures are single bytes, two hex digits each, at characters 8, 10
            ' and 12. Characters 6 and 7 are skipped. No scale factor is applied, so for example
            ' "1E" is stored as 30.
            Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                frmUSIDecoder.FriendClass_dEnvironmentTemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 8, 2))
                frmUSIDecoder.FriendClass_dFPGATemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 10, 2))
                frmUSIDecoder.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid$(sDataToBeDecoded, 12, 2))

            ' Four 4-hex-digit fields at characters 6, 10, 14 and 18 use the same 11/32768 factor
            ' as the comparator frames.
            Case mod_Convert_FSPStringIntoInteger("FSP054_HS_ADC_Values")
                '... the High Speed ADC values are always 2's complement and have a max scale of 0V to 4V.
                '    They need to be scaled with 2/3 to get the digital equivalent to the value on the comparator pin.
                frmUSIDecoder.FriendClass_dHS_ADC_Value(1) = Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.000335693359375#
                ' Values land in indices 1 to 4 of the array; index 0 is not written by this
                ' frame.
                frmUSIDecoder.FriendClass_dHS_ADC_Value(2) = Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_dHS_ADC_Value(3) = Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.000335693359375#
                frmUSIDecoder.FriendClass_dHS_ADC_Value(4) = Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.000335693359375#

            ' Twelve 6-hex-digit (24-bit) fields run from character 6 to character 77, in steps of
            ' six. Appending "00" multiplies each field by 256, which places the 24 bits in the
            ' upper bits of a 32-bit value before mod_Convert_IntegerToDouble32BitScale converts
            ' it. For example, "400000" becomes &H40000000.
            Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                ' Each value is assigned before chk_ExpandControl_DoWork runs for the same
                ' control, so the refresh sees the value from this frame.
                frmUSIDecoder.Adder2Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00")))
                frmUSIDecoder.Adder2Controller1Control.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController1Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00")))
                frmUSIDecoder.MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController1Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00")))
                frmUSIDecoder.MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()

                ' The fields at characters 24, 30 and 36 repeat the adder, mux 2, mux 1 order of
                ' the first three fields, this time for adder 1.
                frmUSIDecoder.Adder1Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 24, 6) & "00")))
                frmUSIDecoder.Adder1Controller1Control.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController1Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 30, 6) & "00")))
                frmUSIDecoder.MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController1Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 36, 6) & "00")))
                frmUSIDecoder.MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()

                ' The three PI outputs come from characters 42, 48 and 54, in the order PI, I,
                ' then P.
                frmUSIDecoder.PiController1Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 42, 6) & "00")))
                frmUSIDecoder.PiController1Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 48, 6) & "00")))
                frmUSIDecoder.PiController1Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 54, 6) & "00")))
                ' The PI control is refreshed once, only after all three of its outputs have been
                ' set.
                frmUSIDecoder.PiController1Control.chk_ExpandControl_DoWork()

                ' The field at character 60 goes to the difference multiplier.
                frmUSIDecoder.DifferenceMultiplierController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 60, 6) & "00")))
                frmUSIDecoder.DifferenceMultiplierController1.chk_ExpandControl_DoWork()

                ' The last two fields, at characters 66 and 72, feed the actual-value mux and then
                ' the set-value mux.
                frmUSIDecoder.MuxControlController1ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 66, 6) & "00")))
                frmUSIDecoder.MuxControlController1ActualValue.chk_ExpandControl_DoWork()

                frmUSIDecoder.MuxControlController1SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 72, 6) & "00")))
                frmUSIDecoder.MuxControlController1SetValue.chk_ExpandControl_DoWork()


            ' The layout is identical to FSP079, field for field, but the values go to the
            ' controller 2 set of controls. A change to one layout must be mirrored in the other
            ' to keep the two controllers consistent.
            Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                frmUSIDecoder.Adder2Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00")))
                frmUSIDecoder.Adder2Controller2Control.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController2Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00")))
                frmUSIDecoder.MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController2Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00")))
                frmUSIDecoder.MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()

                ' The adder 1 group again starts at character 24, matching controller 1.
                frmUSIDecoder.Adder1Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 24, 6) & "00")))
                frmUSIDecoder.Adder1Controller2Control.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController2Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 30, 6) & "00")))
                frmUSIDecoder.MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()
                frmUSIDecoder.MuxControlController2Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 36, 6) & "00")))
                frmUSIDecoder.MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()

                ' The PI outputs are read in the same PI, I, P order from characters 42, 48 and
                ' 54.
                frmUSIDecoder.PiController2Control.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 42, 6) & "00")))
                frmUSIDecoder.PiController2Control.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 48, 6) & "00")))
                frmUSIDecoder.PiController2Control.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 54, 6) & "00")))
                frmUSIDecoder.PiController2Control.chk_ExpandControl_DoWork()

                ' The difference multiplier takes the field at character 60.
                frmUSIDecoder.DifferenceMultiplierController2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 60, 6) & "00")))
                frmUSIDecoder.DifferenceMultiplierController2.chk_ExpandControl_DoWork()

                ' The actual-value mux reads character 66 and the set-value mux reads character
                ' 72, as in FSP079.
                frmUSIDecoder.MuxControlController2ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 66, 6) & "00")))
                frmUSIDecoder.MuxControlController2ActualValue.chk_ExpandControl_DoWork()

                frmUSIDecoder.MuxControlController2SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 72, 6) & "00")))
                frmUSIDecoder.MuxControlController2SetValue.chk_ExpandControl_DoWork()

            ' Three 24-bit fields, at characters 6, 12 and 18, use the same "00" padding and
            ' 32-bit conversion as the controller frames.
            Case mod_Convert_FSPStringIntoInteger("FSP109_SignCompMonitoring_USI_Slave_1")
                frmUSIDecoder.mux_SignCompInput1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 6, 6) & "00")))
                frmUSIDecoder.mux_SignCompInput1.chk_ExpandControl_DoWork()
                ' The second sign-comparator input follows six characters after the first.
                frmUSIDecoder.mux_SignCompInput2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 12, 6) & "00")))
                frmUSIDecoder.mux_SignCompInput2.chk_ExpandControl_DoWork()
                ' The delta multiplier reads the third field and is refreshed last.
                frmUSIDecoder.DeltaMult_SignComp.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid$(sDataToBeDecoded, 18, 6) & "00")))
                frmUSIDecoder.DeltaMult_SignComp.chk_ExpandControl_DoWork()

        End Select
    End Sub

#End Region 'Functions

End Module
End Namespace
