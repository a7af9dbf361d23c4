' Decodes one reply string from a monitoring module and writes the results onto that module's open
' monitoring form. The caller passes the reply's numbers and the payload text, and the FSP number
' picks the case that handles it. Each case reads fixed hex fields starting at character 6 of the
' payload. Status words are shown as coloured labels, interlock bits go into the form's interlock
' array, and ADC words are scaled to volts. GetSetTresholdValue and CalcToleranceBandOfAccuracy
' supply the expected thresholds and tolerance limits for the threshold case.
Namespace Power_Config_Advanced
Module mod_USIDecoder_MM_7_0
    Friend Sub MMUSIDecoder_7_0(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        Dim frmActiveForm As frm_MonitoringModule_7_0
        Dim ulTempByteVar As ULong
        Dim dTempVariable As Double



        ' The form is found from the USI and module numbers; CType throws if the returned form is
        ' of another type.
        frmActiveForm = CType(mod_Functions_FormSelect(iUSINr, iModuleNr), frm_MonitoringModule_7_0)

        ' With no matching open form, the reply is dropped without any effect.
        If IsNothing(frmActiveForm) Then
            Exit Sub
        End If

        ' The case values are computed from FSP names, so an FSP number that matches none of them
        ' is ignored.
        Select Case iFSPNr
            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")

                ' The 16-bit status word is the four hex characters at positions 6 to 9; every bit
                ' check below reads this one value.
                ulTempByteVar = CType("&H" & Mid$(sDataToBeDecoded, 6, 4), ULong)

                If mod_Functions_CheckIfSpecificBitIsSet(ulTempByteVar, 13) = True Then
                    frmActiveForm.lbl_Optic1.BackColor = ProjectWideConstants.cColorLightCoral
                    frmActiveForm.lbl_Optic1.Text = "Quench Active"
                Else
                    frmActiveForm.lbl_Optic1.BackColor = ProjectWideConstants.cColorLightGreen
                    frmActiveForm.lbl_Optic1.Text = "Quench Not Active"
                End If


                ' The sense is inverted from the quench bit: here a set bit means the condition is
                ' not active and shows green.
                If mod_Functions_CheckIfSpecificBitIsSet(ulTempByteVar, 12) = True Then
                    frmActiveForm.lbl_Optic0.BackColor = ProjectWideConstants.cColorLightGreen
                    frmActiveForm.lbl_Optic0.Text = "Ext Interlock Not Active"
                Else
                    frmActiveForm.lbl_Optic0.BackColor = ProjectWideConstants.cColorLightCoral
                    frmActiveForm.lbl_Optic0.Text = "Ext Interlock Active"
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(ulTempByteVar, 7) = True Then
                    frmActiveForm.lbl_TriplineMEmorized.BackColor = ProjectWideConstants.cColorLightGreen
                    frmActiveForm.lbl_TriplineMEmorized.Text = "No Tripline memorized"
                Else
                    frmActiveForm.lbl_TriplineMEmorized.BackColor = ProjectWideConstants.cColorLightCoral
                    frmActiveForm.lbl_TriplineMEmorized.Text = "Tripline memorized Active"
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(ulTempByteVar, 6) = True Then
                    frmActiveForm.lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                    frmActiveForm.lbl_USIInHighspeed.Text = "USI Sl 1 in HS"
                Else
                    frmActiveForm.lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                    frmActiveForm.lbl_USIInHighspeed.Text = "USI Sl 1 NOT in HS"
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(ulTempByteVar, 5) = True Then
                    frmActiveForm.lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                    frmActiveForm.lbl_NoInterlock.Text = "No Interlock"
                Else
                    frmActiveForm.lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                    frmActiveForm.lbl_NoInterlock.Text = "Interlock Active"
                End If



            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                ' Both bytes hold one bit per interlock, so bit n feeds entry n of the form's
                ' eight-entry interlock array.
                For iInterlockNr As Integer = 0 To 7
                    ' The two hex digits at positions 6 and 7 hold the memorized flags.
                    frmActiveForm.FriendClass_strctInterlockData(iInterlockNr).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CType("&h0" & Mid$(sDataToBeDecoded, 6, 2), ULong), iInterlockNr)
                    ' The two hex digits at positions 8 and 9 hold the pending flags.
                    frmActiveForm.FriendClass_strctInterlockData(iInterlockNr).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CType("&h0" & Mid$(sDataToBeDecoded, 8, 2), ULong), iInterlockNr)
                Next

            Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                ' The serial number is shown as the raw 12 characters, without any hex conversion.
                frmActiveForm.lbl_MMReadModuleSN.Text = Mid$(sDataToBeDecoded, 6, 12)

            Case mod_Convert_FSPStringIntoInteger("FSP050_ADC_PowerSullpyValues")
                ' Each ADC word is four hex digits. For example, 1000 hex is 4096, and 4096 ×
                ' 0.00030517578125 is 1.25. The two 15 V readings are also doubled, giving 2.5.
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125 * 2)
                frmActiveForm.lbl_ModulePowerNeg15_0V.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125 * 2)
                frmActiveForm.lbl_ModulePowerPos15_0V.Text = dTempVariable

                ' The 5 V and 3.3 V readings use the single scale factor, with no doubling.
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125)
                frmActiveForm.lbl_ModulePowerPos5_0V.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 18, 4)) * 0.00030517578125)
                frmActiveForm.lbl_ModulePowerPos3_3V.Text = dTempVariable


            Case mod_Convert_FSPStringIntoInteger("FSP062_CH1_2_3_Inputs_ADC_Values")
                ' The fields come in reverse channel order: positions 6 to 9 hold the last channel
                ' group and positions 14 to 17 hold the first.
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125)
                frmActiveForm.lbl_MeasuredValue03.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125)
                frmActiveForm.lbl_MeasuredValue02.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125)
                frmActiveForm.lbl_MeasuredValue01.Text = dTempVariable

            Case mod_Convert_FSPStringIntoInteger("FSP063_CH4_5_6_Inputs_ADC_Values")
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125)
                frmActiveForm.lbl_MeasuredValue06.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125)
                frmActiveForm.lbl_MeasuredValue05.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125)
                frmActiveForm.lbl_MeasuredValue04.Text = dTempVariable

            Case mod_Convert_FSPStringIntoInteger("FSP064_CH_DiffValues")
                ' The differential readings use the same layout, with the X5−X6 pair first.
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125)
                frmActiveForm.lbl_HV_X5minusX6.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125)
                frmActiveForm.lbl_HV_X3minusX4.Text = dTempVariable
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125)
                frmActiveForm.lbl_HV_X1minusX2.Text = dTempVariable


            Case mod_Convert_FSPStringIntoInteger("FSP065_CH_ThrsValues")
                ' The expected thresholds are read first because the tolerance checks below parse
                ' these text boxes back into numbers. Moving these lines after the checks would
                ' compare against the previous reply's values.
                frmActiveForm.tbo_lbl_ThresholdExpValue_CH1_2.Text = Format(GetSetTresholdValue(frmActiveForm, 0), "0.00") & "V"
                frmActiveForm.tbo_lbl_ThresholdExpValue_CH3_4.Text = Format(GetSetTresholdValue(frmActiveForm, 1), "0.00") & "V"
                frmActiveForm.tbo_lbl_ThresholdExpValue_CH5_6.Text = Format(GetSetTresholdValue(frmActiveForm, 2), "0.00") & "V"
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 6, 4)) * 0.00030517578125)
                frmActiveForm.lbl_ThresholdMeasValue_CH5_6.Text = dTempVariable
                ' The band is the expected value plus and minus the tolerance box value, taken as
                ' millivolts. The upper limit is passed before the lower one, and the two colours
                ' choose the background.
                frmActiveForm.lbl_ThresholdMeasValue_CH5_6.BackColor = mod_Functions_CheckValueSetColor(dTempVariable, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(frmActiveForm.tbo_lbl_ThresholdExpValue_CH5_6.Text), mod_Convert_StringToDouble(frmActiveForm.tbo_ComparatorToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(frmActiveForm.tbo_lbl_ThresholdExpValue_CH5_6.Text), mod_Convert_StringToDouble(frmActiveForm.tbo_ComparatorToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 10, 4)) * 0.00030517578125)
                frmActiveForm.lbl_ThresholdMeasValue_CH3_4.Text = dTempVariable
                frmActiveForm.lbl_ThresholdMeasValue_CH3_4.BackColor = mod_Functions_CheckValueSetColor(dTempVariable, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(frmActiveForm.tbo_lbl_ThresholdExpValue_CH3_4.Text), mod_Convert_StringToDouble(frmActiveForm.tbo_ComparatorToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(frmActiveForm.tbo_lbl_ThresholdExpValue_CH3_4.Text), mod_Convert_StringToDouble(frmActiveForm.tbo_ComparatorToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                dTempVariable = (Val("&H" & Mid$(sDataToBeDecoded, 14, 4)) * 0.00030517578125)
                frmActiveForm.lbl_ThresholdMeasValue_CH1_2.Text = dTempVariable
                frmActiveForm.lbl_ThresholdMeasValue_CH1_2.BackColor = mod_Functions_CheckValueSetColor(dTempVariable, CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(frmActiveForm.tbo_lbl_ThresholdExpValue_CH1_2.Text), mod_Convert_StringToDouble(frmActiveForm.tbo_ComparatorToleranceBand.Text), False), CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(frmActiveForm.tbo_lbl_ThresholdExpValue_CH1_2.Text), mod_Convert_StringToDouble(frmActiveForm.tbo_ComparatorToleranceBand.Text), True), ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

        End Select

    End Sub

    ''' <summary>
    ''' The threshold is read from the form's interlock list control by setting the bit index first
    ''' and then calling the read. The read fills the threshold property, so the order of these
    ''' calls matters. The 0, 1 and 2 passed in give the CH1_2, CH3_4 and CH5_6 thresholds.
    ''' </summary>
    Friend Function GetSetTresholdValue(ByVal frmActiveForm As frm_MonitoringModule_7_0, ByVal BitNr As Integer) As Double

        ' The index must be set before the read, because the read uses it to select the entry.
        frmActiveForm.InterlocklistControl.piInterlockBitIndex = CInt(BitNr)
        frmActiveForm.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        Return frmActiveForm.InterlocklistControl.pdInterlockComparatorThresholdSetValue

    End Function

    ''' <summary>
    ''' Returns one edge of a tolerance band around Input. False gives Input plus the tolerance and
    ''' True gives Input minus it. For example, Input 2.5 with 50 mV gives 2.55 for False and 2.45
    ''' for True.
    ''' </summary>
    Friend Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double

        If SmallerBigger = False Then
            ' The tolerance is given in millivolts and is divided by 1000 so it matches the volt
            ' values.
            Return Input + (AccuracyInmV / 1000)
        Else
            Return Input + ((AccuracyInmV / 1000) * -1)
        End If


    End Function

End Module
End Namespace
