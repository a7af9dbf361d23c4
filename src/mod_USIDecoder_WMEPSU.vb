' Decodes a hex-character data string received for one module and writes the results onto that
' module's display form, chosen by the FSP number. The form is looked up from the USI and module
' numbers; if none is returned, nothing is decoded. Each FSP case reads fixed-width hex fields by
' 1-based position from character 6 onward. Interlock data goes into the form's interlock array,
' while temperatures, currents and voltages are formatted into label text. The current and voltage
' cases also read a scale factor from a text box on the same form.
Option Strict Off
Option Explicit On

Namespace Power_Config_Advanced
Module mod_USIDecoder_WMEPSU


#Region "Module Declarations"


    ''**********************************************************************************
    ''*** Sub WMEPSUUSIDecoder(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPnr As Integer, ByVal sDataToBeDecoded As String)
    ''***
    ''*** Version: 1.0.0    06.07.2015
    ''***
    '*** Description:
    ''*** Decodes the module data and shows it on the display form
    ''**********************************************************************************
    Friend Sub WMEPSUUSIDecoder(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        Dim frm_DisplayForm As frm_WMEPSU
        Dim sTempDataString As String
        Dim lDataLong As Long
        Dim i As Integer

        ' The returned form is assigned to a frm_WMEPSU variable; Option Strict Off lets this
        ' compile without an explicit cast.
        frm_DisplayForm = mod_Functions_FormSelect(iUSINr, iModuleNr)
        If IsNothing(frm_DisplayForm) = False Then

            ' Each Case converts its FSP name to a number at run time and compares it in order. An
            ' FSP number that matches no case leaves the form unchanged.
            Select Case iFSPNr

                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                    ' Four 8-digit hex words are read, each as 32 bits. Characters 6 to 13 hold
                    ' "not memorized" and 22 to 29 hold "not pending" for interlock entries 32 to
                    ' 63. Bit i goes to entry i + 32, so bit 0 of the word at position 6 sets
                    ' entry 32.
                    For i = 0 To 31
                        ''Wert auf Variable schreiben
                        sTempDataString = "&h0" & Mid(sDataToBeDecoded, 6, 4)
                        lDataLong = CLng(sTempDataString)
                        ''Interlock nicht gespeichert
                        frm_DisplayForm.FriendClass_strctInterlockData(i + 32).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 8)), i)
                        ''Interlock nicht anstehend
                        frm_DisplayForm.FriendClass_strctInterlockData(i + 32).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 22, 8)), i)
                    Next i

                    ' Characters 14 to 21 and 30 to 37 fill the same two flags for entries 0 to
                    ' 31, with bit i going to entry i.
                    For i = 0 To 31
                        ''Interlock nicht gespeichert
                        frm_DisplayForm.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 14, 8)), i)
                        ''Interlock nicht anstehend
                        frm_DisplayForm.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 30, 8)), i)
                    Next i

                ' Eight 4-digit hex fields at positions 6 to 34 are mapped from slave 3 down to
                ' the master, two sensors each. Each raw value is multiplied by a fixed factor;
                ' for example, "1000" is 4096 and gives 15.9375, shown as "15.94°C".
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")
                    frm_DisplayForm.lbl_Temperatur_Slave_3_Sensor_1.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.0038909912109375, "0.00°C")
                    frm_DisplayForm.lbl_Temperatur_Slave_3_Sensor_2.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.0038909912109375, "0.00°C")
                    frm_DisplayForm.lbl_Temperatur_Slave_2_Sensor_1.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.0038909912109375, "0.00°C")
                    frm_DisplayForm.lbl_Temperatur_Slave_2_Sensor_2.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.0038909912109375, "0.00°C")
                    frm_DisplayForm.lbl_Temperatur_Slave_1_Sensor_1.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.0038909912109375, "0.00°C")
                    frm_DisplayForm.lbl_Temperatur_Slave_1_Sensor_2.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.0038909912109375, "0.00°C")
                    frm_DisplayForm.lbl_Temperatur_Master_Sensor_1.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.0038909912109375, "0.00°C")
                    frm_DisplayForm.lbl_Temperatur_Master_Sensor_2.Text = Format(Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.0038909912109375, "0.00°C")

                Case mod_Convert_FSPStringIntoInteger("FSP065_CurrentValues")
                    ''Convert & Display Data
                    ''************************************************
                    frm_DisplayForm.lbl_I_AV2F_3_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 6, 6) * 5.122274161577754E-09), "0.000A")
                    frm_DisplayForm.lbl_I_AV2F_1_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 12, 6) * 5.122274161577754E-09), "0.000A")
                    frm_DisplayForm.lbl_I_AV2F_2_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 18, 6) * 5.122274161577754E-09), "0.000A")
                    frm_DisplayForm.lbl_I_AV2F_0_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 24, 6) * 5.122274161577754E-09), "0.000A")
                    frm_DisplayForm.lbl_I_AV1F_3_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 30, 6) * 5.122274161577754E-09), "0.000A")
                    frm_DisplayForm.lbl_I_AV1F_1_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 36, 6) * 5.122274161577754E-09), "0.000A")
                    frm_DisplayForm.lbl_I_AV1F_2_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 42, 6) * 5.122274161577754E-09), "0.000A")
                    frm_DisplayForm.lbl_I_AV1F_0_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_CurrentScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 48, 6) * 5.122274161577754E-09), "0.000A")

                Case mod_Convert_FSPStringIntoInteger("FSP066_VoltageValues")
                    ' The same formula is used with the voltage scale text box, applied to two
                    ' 6-digit fields at positions 6 and 12 and shown with four decimals.
                    frm_DisplayForm.lbl_VDCAV_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_VoltageScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 6, 6) * 5.122274161577754E-09), "0.0000V")
                    ''Ausgangsspannung
                    frm_DisplayForm.lbl_VOAV_Value.Text = Format(mod_Convert_StringToDouble(frm_DisplayForm.tbo_VoltageScale.Text) / 10 * (mod_Convert_HexStringToInteger(sDataToBeDecoded, 12, 6) * 5.122274161577754E-09), "0.0000V")

            End Select

        End If

    End Sub

#End Region


End Module
End Namespace
