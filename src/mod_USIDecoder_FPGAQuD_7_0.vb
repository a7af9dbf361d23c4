' Decodes one hex-text reply for an FPGA QuD module and writes the result straight into the
' matching open frm_FPGA_QuD_7_0 instance. FPGAQuDDecoder_7_0 first looks up that form by USI and
' module number, then branches on the FSP number. Each case compares the FSP number against
' mod_Convert_FSPStringIntoInteger of a named FSP. Analog readings are scaled from fixed-width hex
' fields and shown as text, bit fields colour labels and checkboxes, and some cases pass raw
' values to the form through FriendClass_ fields followed by a Boolean flag. Fields are located by
' 1-based Mid offsets at character 6 or later, so the first five characters are never read.
Namespace Power_Config_Advanced
''' <summary>
''' Holds only this decoder; it reads and writes the form's members directly and keeps no state of
''' its own.
''' </summary>
Module mod_USIDecoder_FPGAQuD_7_0

    ''' <summary>
    ''' Decode DataStrings subdivided by the FSP and call forms, classes and modules
    ''' Subdivide line between sCommand = "USI" and sCommand "USO" !
    ''' Attention: Make sure that USI commands are not called during initialization phase!
    ''' </summary>
    Friend Sub FPGAQuDDecoder_7_0(
        ByVal iUSINr As Integer, _
        ByVal iModuleNr As Integer, _
        ByVal iFSPNr As Integer, _
        ByVal sDataToBeDecoded As String)

        ' Form instance that receives every decoded value; all cases write to it, so it must be
        ' found before the Select Case runs.
        Dim frmActiveForm As frm_FPGA_QuD_7_0

        ' Scratch voltage reused by each analog case; it holds only the channel being formatted at
        ' that moment.
        Dim dSubString_Value As Double



        ' Select instance of frmActiveForm
        frmActiveForm = mod_Functions_FormSelect(iUSINr, iModuleNr)

        ' When mod_Functions_FormSelect finds no form for this USI and module, the call ends with
        ' nothing decoded, and no later frmActiveForm access runs on Nothing.
        If IsNothing(frmActiveForm) Then
            'Exit if form not found
            Exit Sub
        End If

        ' Select software function platform (sFunctionBlock)
        Select Case iFSPNr
            ' Each Case value is a function call, evaluated in order until one matches iFSPNr.
            ' There is no Case Else, so an FSP number not listed here is ignored, the same as the
            ' cases marked Do nothing, which are recognized but change nothing on the form.
            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                'Do nothing

            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                'Do nothing

            Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                'Do nothing

            Case mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n")
                'Do nothing

            Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                'Do nothing

            Case mod_Convert_FSPStringIntoInteger("FSP044_FSP_Image_Status")
                ' Bit 0 (image ready) lets the form's EEPROM programming go on with its next step.
                frmActiveForm.FriendClass_bFSP044_FSPImgReady = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 0)

            Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                'Do nothing

            Case mod_Convert_FSPStringIntoInteger("FSP060_Diagnosis")
                With frmActiveForm
                    ' Four hex digits at characters 6-9 become the module status word, 0 to 65535;
                    ' e.g. "00A1" gives 161. CULng raises an exception on characters that are not
                    ' hex digits, unlike the Val-based cases below, which stop at the first
                    ' invalid character.
                    .FriendClass_ulFSP060_ModuleStatus = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))
                    ' Set after the status so the value is already stored when the form sees the
                    ' update flag.
                    .FriendClass_bFSP060_ModuleStatusUpdate = True
                End With

            Case mod_Convert_FSPStringIntoInteger("FSP061_Dt2DAC_OnExternalBoard_Sel")

                With frmActiveForm
                    ' Characters 8 to 11 each carry one hex digit, one per DAC, in reverse order:
                    ' character 8 selects DAC4 and character 11 DAC1. A digit "A" selects index
                    ' 10; characters 6 and 7 are not read.
                    .muxCtrl_OnExternalBoard_DAC4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    .muxCtrl_OnExternalBoard_DAC3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    .muxCtrl_OnExternalBoard_DAC2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    .muxCtrl_OnExternalBoard_DAC1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                End With


            Case mod_Convert_FSPStringIntoInteger("FSP062_OnBoard_ADC7606_CH1_CH4")
                ' Four hex digits are scaled over a 20 V span. Masking with &HFFFFL keeps the
                ' value in 0..65535 whatever sign Val gives it, and 65535 maps to 20.000V.
                ' Example: "8000" is 32768, times 20/65535 is 10.00015, shown as "10.000V". The
                ' 4-digit fields at 6, 10, 14 and 18 fill CH4 down to CH1.
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 6, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                ' Format rounds to three decimals and appends the unit. The label holds text only,
                ' so the number is not stored anywhere else.
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH4.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 10, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH3.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 14, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH2.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 18, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH1.Text = Format(dSubString_Value, "0.000") & "V"


            Case mod_Convert_FSPStringIntoInteger("FSP063_OnBoard_ADC7606_CH5_CH8")

                ' Same layout and 20 V scaling as FSP062. The fields at 6, 10, 14 and 18 fill CH8
                ' down to CH5, so the first field is the highest channel.
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 6, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH8.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 10, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH7.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 14, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH6.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = (CLng(Val("&H" & Mid(sDataToBeDecoded, 18, 4))) And &HFFFFL) * (20 / (2 ^ 16 - 1))
                frmActiveForm.lbl_OnCarrierBoard_ADC7606_ActualValue_CH5.Text = Format(dSubString_Value, "0.000") & "V"

            Case mod_Convert_FSPStringIntoInteger("FSP064_ADC128S022_CH0_CH3")
                '12 bit ADC readings
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 6, 3)) * (3.3 / 2 ^ 12) * 2       '*2 two voltage dividers
                frmActiveForm.lbl_ADC128S002_ActualValue_CH0.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 10, 3)) * (3.3 / 2 ^ 12) * 2       '*2 two voltage dividers
                frmActiveForm.lbl_ADC128S002_ActualValue_CH1.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 14, 3)) * (3.3 / 2 ^ 12) * 2       '*2 two voltage dividers
                frmActiveForm.lbl_ADC128S002_ActualValue_CH2.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 18, 3)) * (3.3 / 2 ^ 12) * 2       '*2 two voltage dividers
                frmActiveForm.lbl_ADC128S002_ActualValue_CH3.Text = Format(dSubString_Value, "0.000") & "V"

            Case mod_Convert_FSPStringIntoInteger("FSP065_ADC128S022_CH4_CH7")
                ' This constant numerically equals (3.3 / 2 ^ 12) * 2, the factor written out for
                ' CH0 to CH3, so CH4 to CH7 are scaled the same way from the same slot layout;
                ' e.g. "400" (1024) gives 1.650V.
                Dim dConversionFactor As Double = 0.0016113281249999997
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 6, 3)) * dConversionFactor
                frmActiveForm.lbl_ADC128S002_ActualValue_CH4.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 10, 3)) * dConversionFactor
                frmActiveForm.lbl_ADC128S002_ActualValue_CH5.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 14, 3)) * dConversionFactor
                frmActiveForm.lbl_ADC128S002_ActualValue_CH6.Text = Format(dSubString_Value, "0.000") & "V"
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 18, 3)) * dConversionFactor
                frmActiveForm.lbl_ADC128S002_ActualValue_CH7.Text = Format(dSubString_Value, "0.000") & "V"

            Case mod_Convert_FSPStringIntoInteger("FSP067_DataAcquisition_Status")

                ' Built by concatenating the result of each bit test as text, most significant bit
                ' first, so each label reads left to right from its highest bit.
                Dim sStatus As String

                ' Bits 5 and 4 of the status byte at characters 6-7 go to the FIFO label, and bits
                ' 3 to 0 go to the SDRAM label. E.g. byte "2A" (0010 1010) has bit 5 set and bit 4
                ' clear, then bits 3..0 set, clear, set, clear. Bits 7 and 6 are not shown. The
                ' byte is parsed again for every bit test.
                sStatus = CStr(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 5))
                sStatus = sStatus & mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 4)
                frmActiveForm.lbl_FSP067_FIFO_Status.Text = sStatus

                sStatus = CStr(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 3))
                sStatus = sStatus & mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 2)
                sStatus = sStatus & mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 1)
                sStatus = sStatus & mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 0)
                frmActiveForm.lbl_FSP067_SDRAM_Status.Text = sStatus

                'Set variables in form
                frmActiveForm.FriendClass_sFSP067_DataAcquisition_Status = "&H" & Mid(sDataToBeDecoded, 6, 2)
                ' The raw byte is stored just above with its "&H" prefix, left for the form to
                ' convert. The flag is raised last, after the labels and the string are set, so
                ' the value is in place when the flag is seen.
                frmActiveForm.FriendClass_bFSP067WaitUntil_DataAcquisition_StatusRead = True


            Case mod_Convert_FSPStringIntoInteger("FSP068_RingBufferData")

                ' Takes up to 4096 characters from position 6. When the reply is shorter, Mid
                ' returns whatever is left, so a short reply stores a shorter string rather than
                ' failing. The text is handed over undecoded.
                frmActiveForm.FriendClass_sFSP068_RingBufferData = Mid(sDataToBeDecoded, 6, 4096)
                ' Raised after the data string is stored, the same value-then-flag order as FSP060
                ' and FSP067.
                frmActiveForm.FriendClass_bFSP068_RingBufferDataReceived = True

            Case mod_Convert_FSPStringIntoInteger("FSP070_OnCarrierBoard_DAC1ThrsVal")
                ' Five hex digits form a 20-bit value, 0..1048575, scaled so the top code is
                ' exactly 5 V. Example: "80000" is 524288, times 5/1048575 is 2.5000024, shown as
                ' "2.500V".
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 6, 5)) * (5 / (2 ^ 20 - 1))
                ' Written to a textbox with the "V" suffix appended, so its text is not a bare
                ' number.
                frmActiveForm.tbo_FSP070_OnCarriereBoard_DAC1ThrsVal.Text = Format(dSubString_Value, "0.000") & "V"


            Case mod_Convert_FSPStringIntoInteger("FSP071_OnCarrierBoard_DAC2ThrsVal")
                ' Same 20-bit, 5 V scaling as DAC1. Only the target textbox differs, here and in
                ' the DAC3 and DAC4 cases.
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 6, 5)) * (5 / (2 ^ 20 - 1))
                frmActiveForm.tbo_FSP071__OnCarriereBoard_DAC2ThrsVal.Text = Format(dSubString_Value, "0.000") & "V"

            Case mod_Convert_FSPStringIntoInteger("FSP072_OnCarrierBoard_DAC3ThrsVal")
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 6, 5)) * (5 / (2 ^ 20 - 1))
                frmActiveForm.tbo_FSP072__OnCarriereBoard_DAC3ThrsVal.Text = Format(dSubString_Value, "0.000") & "V"

            Case mod_Convert_FSPStringIntoInteger("FSP073_OnCarrierBoard_DAC4ThrsVal")
                dSubString_Value = Val("&H" & Mid(sDataToBeDecoded, 6, 5)) * (5 / (2 ^ 20 - 1))
                frmActiveForm.tbo_FSP073__OnCarriereBoard_DAC4ThrsVal.Text = Format(dSubString_Value, "0.000") & "V"

            Case mod_Convert_FSPStringIntoInteger("FSP083_Bit0_OnBoardDACThrsConfig")
                'Do nothing

            Case mod_Convert_FSPStringIntoInteger("FSP084_QuD_2_QuA_Pins")

                ' Bits 4 to 0 of the byte at characters 6-7 drive Pin4 to Pin0. A clear bit turns
                ' the box light coral and unchecks it, and a set bit turns it light green and
                ' checks it. E.g. "13" (0001 0011) checks Pin4, Pin1 and Pin0. Bits 7 to 5 are not
                ' read. Setting Checked in code raises CheckedChanged whenever the state changes.
                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 4) = False Then
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin4.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin4.Checked = False
                Else
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin4.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin4.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 3) = False Then
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin3.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin3.Checked = False
                Else
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin3.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin3.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 2) = False Then
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin2.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin2.Checked = False
                Else
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin2.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin2.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 1) = False Then
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin1.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin1.Checked = False
                Else
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin1.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin1.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 0) = False Then
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin0.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin0.Checked = False
                Else
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin0.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP084_QuD_2_QuA_Pin0.Checked = True
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP085_QuA_2_QuD_Pins")

                ' Same bit-to-colour rule over all eight bits, 7 down to 0. These are labels, so
                ' the colour alone records each pin's state.
                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 7) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin7.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin7.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 6) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin6.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin6.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 5) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin5.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin5.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 4) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin4.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin4.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 3) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin3.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin3.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 2) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin2.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin2.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 1) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin1.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin1.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 0) = False Then
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin0.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP085_QuA_2_QuD_Pin0.BackColor = Color.LightGreen
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP087_OnExternalBoard_DAC_Switches")

                ' Only bits 2, 1 and 0 are read, mapping to Switch3, Switch2 and Switch1, so the
                ' switch number is the bit number plus one.
                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 2) = False Then
                    frmActiveForm.lbl_FSP087_OnExternalBoard_DAC_Switch3.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP087_OnExternalBoard_DAC_Switch3.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 1) = False Then
                    frmActiveForm.lbl_FSP087_OnExternalBoard_DAC_Switch2.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP087_OnExternalBoard_DAC_Switch2.BackColor = Color.LightGreen
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 0) = False Then
                    frmActiveForm.lbl_FSP087_OnExternalBoard_DAC_Switch1.BackColor = Color.LightCoral
                Else
                    frmActiveForm.lbl_FSP087_OnExternalBoard_DAC_Switch1.BackColor = Color.LightGreen
                End If

            Case mod_Convert_FSPStringIntoInteger("FSP088_OnExternalBoard_DAC_Outputs")

                ' Bits 7 to 0 drive CH8 to CH1, so the channel number is the bit number plus one;
                ' e.g. "81" checks CH8 and CH1 and clears the rest. Boxes are both coloured and
                ' checked, as in FSP084. Once all eight are set, this case, and no other here,
                ' clears the form's initializing flag, and it does so on every FSP088 reply.
                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 7) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH8.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 6) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH7.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 5) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH6.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 4) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH5.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 3) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH4.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 2) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH3.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 1) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH2.Checked = True
                End If

                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 2)), 0) = False Then
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.BackColor = Color.LightCoral
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.Checked = False
                Else
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.BackColor = Color.LightGreen
                    frmActiveForm.chk_FSP088_OnExternalBoard_DAC_Outputs_CH1.Checked = True
                End If

                ' Initializing done
                frmActiveForm.FriendClass_bImStillInitializing = False

        End Select
    End Sub

End Module
End Namespace
