' Decodes one hexadecimal text message for an SCM II port A module and stores the results on the
' open frm_SCMIIPortA form found for the given USI and module numbers. The FSP number picks a
' fixed layout, and each field is cut out of the message with Mid at a fixed 1-based position,
' always at character 6 or later. Each field is read as hexadecimal and then used as a raw number,
' split into 32 bit flags, scaled to a double, or passed through
' mod_Convert_IntegerToDouble32BitScale into the form's controller controls. If no form is found,
' or the FSP number matches no case, nothing changes.
Option Explicit On

Namespace Power_Config_Advanced
''' <summary>
''' The module keeps no state of its own, so every decoded value lives only on the form returned by
''' the lookup below.
''' </summary>
Module mod_USIDecoder_SCMII

    '#################################################################################################
    'Sub:           SCMIIPortAUSIDecoder
    '
    'Description:   USI decoder for SCM II port A module FSPs
    '
    'Inputs:        iUSINr as integer, iModuleNr as integer, iFSPNr as integer, sDataToBeDecoded as string
    '
    '
    'Outputs:
    '
    'Enhancements:
    '
    '#################################################################################################
    Friend Sub SCMIIPortAUSIDecoder(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)

        ' Shared loop counter for the two bit-flag loops. It indexes interlocks 0 to 31, so
        ' FriendClass_strctInterlockData must have at least 32 entries.
        Dim i As Integer
        ' The lookup uses only the USI and module numbers, so the FSP number and the data play no
        ' part in choosing the target form.
        Dim frmOpenUSIForm As frm_SCMIIPortA = mod_Functions_FormSelect(iUSINr, iModuleNr)

        ' Without a form there is nowhere to store results, so the whole message is dropped rather
        ' than decoded.
        If IsNothing(frmOpenUSIForm) = False Then
            ' Each Case calls mod_Convert_FSPStringIntoInteger again and compares in order until
            ' one matches. There is no Case Else, so an FSP number that matches none of these
            ' names is ignored without error.
            Select Case iFSPNr
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' Characters 6 to 13 are passed on as text with an "&H" prefix, so any numeric
                    ' conversion done by the property reads them as hexadecimal.
                    frmOpenUSIForm.FriendClass_ulFSP001_ModuleStatus = "&H" & Mid(sDataToBeDecoded, 6, 8)
                Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                    ' This is a 16-character field at characters 6 to 21. Nothing from it is
                    ' stored on the form in this case.
                    Dim k As String = Mid(sDataToBeDecoded, 6, 16)
                    'already handled in the _ModuleInterlocks Function, as this one is always sent together if the masks are changed
                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    ' One 8-character word gives 32 flags. Each pass parses the same two
                    ' substrings again, so every bit index tests the same pair of values.
                    For i = 0 To 31 Step 1
                        ' Characters 6 to 13 feed the not-memorized flags and characters 14 to 21
                        ' feed the not-pending flags. The extra leading "0" does not change the
                        ' hex value. If the message is shorter, Mid returns fewer characters, and
                        ' an empty field reads as "&h0", which is zero.
                        frmOpenUSIForm.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), i)
                        frmOpenUSIForm.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 14, 8)), i)
                    Next
                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    For i = 0 To 31 Step 1
                        ' Characters 6 to 13 are one 32-bit word. Bit i, as tested by
                        ' mod_Functions_CheckIfSpecificBitIsSet, sets the actual-value flag of
                        ' interlock i.
                        frmOpenUSIForm.FriendClass_strctInterlockData(i).bInterlockArmedByHWJumperActualValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), i)
                    Next
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Eight 4-character fields run from character 6 to character 37. The factor
                    ' 0.00030517578125 equals 10/32768. For example, "1000" is 4096, and 4096 × 10
                    ' / 32768 gives 1.25.
                    frmOpenUSIForm.FriendClass_dModuleAnalogPowerPos2_75V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125
                    ' This field and the next are scaled a further 11 times. For example, "1000"
                    ' gives 1.25 × 11 = 13.75.
                    frmOpenUSIForm.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 11.0
                    frmOpenUSIForm.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 11.0
                    frmOpenUSIForm.FriendClass_dModuleAnalogPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125
                    frmOpenUSIForm.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    frmOpenUSIForm.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    frmOpenUSIForm.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    frmOpenUSIForm.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125
                Case mod_Convert_FSPStringIntoInteger("FSP051_PotiValues")
                    'Comparator 1
                    frmOpenUSIForm.FriendClass_strctComparatorModule(0).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(0).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375)
                    'Comparator 2
                    frmOpenUSIForm.FriendClass_strctComparatorModule(1).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375)
                    ' For comparator 2, n = 2, so the fields start at 6 + 8 = 14 and 18.
                    frmOpenUSIForm.FriendClass_strctComparatorModule(1).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375)
                    'Comparator 3
                    frmOpenUSIForm.FriendClass_strctComparatorModule(2).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375)
                    ' For comparator 3, n = 3, so the fields start at 22 and 26.
                    frmOpenUSIForm.FriendClass_strctComparatorModule(2).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375)
                    'Comparator 4
                    frmOpenUSIForm.FriendClass_strctComparatorModule(3).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(3).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375)
                    'Comparator 5
                    frmOpenUSIForm.FriendClass_strctComparatorModule(4).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375)
                    ' For comparator 5, n = 5, so the fields start at 38 and 42.
                    frmOpenUSIForm.FriendClass_strctComparatorModule(4).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375)
                    'Comparator 6
                    frmOpenUSIForm.FriendClass_strctComparatorModule(5).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(5).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375)
                    'Comparator 7
                    frmOpenUSIForm.FriendClass_strctComparatorModule(6).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(6).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375)
                    'Comparator 8
                    frmOpenUSIForm.FriendClass_strctComparatorModule(7).dNegAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 62, 4)) * 0.000335693359375)
                    ' Comparator 8 is the last pair, at characters 66 to 69. Any longer message is
                    ' not read in this case.
                    frmOpenUSIForm.FriendClass_strctComparatorModule(7).dPosAdjustedThresholdValue = (Val("&H" & Mid(sDataToBeDecoded, 66, 4)) * 0.000335693359375)

                Case mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues")
                    'Comparator 1
                    frmOpenUSIForm.FriendClass_strctComparatorModule(0).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(0).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.000335693359375)
                    'Comparator 2
                    frmOpenUSIForm.FriendClass_strctComparatorModule(1).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(1).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.000335693359375)
                    'Comparator 3
                    frmOpenUSIForm.FriendClass_strctComparatorModule(2).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(2).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.000335693359375)
                    'Comparator 4
                    frmOpenUSIForm.FriendClass_strctComparatorModule(3).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(3).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.000335693359375)
                    'Comparator 5
                    frmOpenUSIForm.FriendClass_strctComparatorModule(4).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 38, 4)) * 0.000335693359375)
                    ' For comparator 5, n = 5, so filtered is at 38 and direct at 42.
                    frmOpenUSIForm.FriendClass_strctComparatorModule(4).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 42, 4)) * 0.000335693359375)
                    'Comparator 6
                    frmOpenUSIForm.FriendClass_strctComparatorModule(5).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 46, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(5).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 50, 4)) * 0.000335693359375)
                    'Comparator 7
                    frmOpenUSIForm.FriendClass_strctComparatorModule(6).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 54, 4)) * 0.000335693359375)
                    frmOpenUSIForm.FriendClass_strctComparatorModule(6).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 58, 4)) * 0.000335693359375)
                    'Comparator 8
                    frmOpenUSIForm.FriendClass_strctComparatorModule(7).dFilteredMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 62, 4)) * 0.000335693359375)
                    ' Like the threshold case, this stops at character 69.
                    frmOpenUSIForm.FriendClass_strctComparatorModule(7).dDirectMeasuredValue = (Val("&H" & Mid(sDataToBeDecoded, 66, 4)) * 0.000335693359375)
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    ' Temperatures are single hex bytes with no scaling, and characters 6 and 7
                    ' are skipped. For example, "1E" at characters 8 and 9 stores 30.
                    frmOpenUSIForm.FriendClass_dEnvironmentTemperatureValue = ((Val("&H" & Mid(sDataToBeDecoded, 8, 2))))
                    ' Characters 10 and 11 hold the FPGA value.
                    frmOpenUSIForm.FriendClass_dFPGATemperatureValue = ((Val("&H" & Mid(sDataToBeDecoded, 10, 2))))
                    ' Characters 12 and 13 hold the regulator value.
                    frmOpenUSIForm.FriendClass_dRegulatorTemperatureValue = ((Val("&H" & Mid(sDataToBeDecoded, 12, 2))))
                Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")
                    ' Each field has 6 hex characters. Appending "00" multiplies it by 256, so the
                    ' 24-bit field fills the upper three bytes of a 32-bit word before scaling.
                    ' For example, "123456" becomes &H12345600. Each control's
                    ' chk_ExpandControl_DoWork is called only after its value has been assigned.
                    frmOpenUSIForm.Adder2Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    frmOpenUSIForm.Adder2Controller1Control.chk_ExpandControl_DoWork()
                    ' Fields step by 6 characters: 6, 12, 18, 24, 30 and 36 for the six adder and
                    ' multiplexer displays.
                    frmOpenUSIForm.MuxControlController1Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    frmOpenUSIForm.MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController1Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    frmOpenUSIForm.MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.Adder1Controller1Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))
                    frmOpenUSIForm.Adder1Controller1Control.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController1Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))
                    frmOpenUSIForm.MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()
                    ' The field at 36 to 41 is the last of the first block. Characters 42 to 47
                    ' are never read in this case.
                    frmOpenUSIForm.MuxControlController1Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))
                    frmOpenUSIForm.MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.PiController1Control.pdIValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))
                    frmOpenUSIForm.PiController1Control.pdP1Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00"))
                    frmOpenUSIForm.PiController1Control.chk_ExpandControl_DoWork()
                    ' The difference multiplier reads characters 60 to 65.
                    frmOpenUSIForm.DifferenceMultiplierController1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00"))
                    frmOpenUSIForm.DifferenceMultiplierController1.chk_ExpandControl_DoWork()
                    ' The last two fields, at 66 and 72, end at character 77. This is the longest
                    ' layout in the module.
                    frmOpenUSIForm.MuxControlController1ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00"))
                    frmOpenUSIForm.MuxControlController1ActualValue.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController1SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00"))
                    ' Every control in this case has a DoWork call after its assignment, and each
                    ' call happens once per message.
                    frmOpenUSIForm.MuxControlController1SetValue.chk_ExpandControl_DoWork()
                Case mod_Convert_FSPStringIntoInteger("FSP089_Controller_2_Values")
                    ' Controller 2 uses exactly the same field positions, the skipped block at 42
                    ' to 47, and the same call order as controller 1. Only the target controls
                    ' differ, so a change to one layout usually needs the same change in the
                    ' other.
                    frmOpenUSIForm.Adder2Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))
                    frmOpenUSIForm.Adder2Controller2Control.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController2Adder2Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))
                    frmOpenUSIForm.MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController2Adder2Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00"))
                    frmOpenUSIForm.MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.Adder1Controller2Control.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))
                    frmOpenUSIForm.Adder1Controller2Control.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController2Adder1Mux2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 30, 6) & "00"))
                    frmOpenUSIForm.MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController2Adder1Mux1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))
                    frmOpenUSIForm.MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.PiController2Control.pdIValue = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))
                    frmOpenUSIForm.PiController2Control.pdP1Value = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00"))
                    frmOpenUSIForm.PiController2Control.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.DifferenceMultiplierController2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00"))
                    frmOpenUSIForm.DifferenceMultiplierController2.chk_ExpandControl_DoWork()
                    frmOpenUSIForm.MuxControlController2ActualValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 66, 6) & "00"))
                    frmOpenUSIForm.MuxControlController2ActualValue.chk_ExpandControl_DoWork()
                    ' The set value at characters 72 to 77 is the last field read for controller
                    ' 2.
                    frmOpenUSIForm.MuxControlController2SetValue.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Val("&H" & Mid(sDataToBeDecoded, 72, 6) & "00"))
                    frmOpenUSIForm.MuxControlController2SetValue.chk_ExpandControl_DoWork()
            End Select
        End If

    End Sub

End Module
End Namespace
