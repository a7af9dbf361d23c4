' Decodes text replies read back from an MFU SE module and writes the results into that module's
' open form, a few shared globals and the data logger channel table. One entry routine gets the
' USI number, module number, FSP number and reply string. It looks up the matching form, then
' picks a branch by comparing the FSP number with the integer each FSP name converts to. Each
' branch cuts fixed character positions out of the reply, mostly hexadecimal fields from character
' 6 onward, and turns them into flags, selector indices or scaled doubles. After the branch, the
' routine refreshes the logger channels owned by that form from values now stored on it, and a
' private helper turns raw ramp counts into rise times.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Events


Namespace Power_Config_Advanced
''' <summary>
''' Holds no state of its own. Every decoded value goes into the form returned by the lookup, into
''' global variables, or into the data logger structure array, so the decoder can be called for any
''' reply in any order.
''' </summary>
Module mod_USIDecoder_MFU_SE_7_2

    ''' <summary>
    ''' Handles one reply per call. iUSINr and iModuleNr are used only to find the form, and iFSPNr
    ''' selects the branch. sDataToBeDecoded is indexed with 1-based Mid positions, so every offset
    ''' below counts from the first character of the whole reply, header included. The string is
    ''' passed ByVal, so the FSP248 branch can consume it without changing the caller's copy.
    ''' </summary>
    Friend Sub MFU_SE_USIDecoder_7_2(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)
        ' Raw register value for the branches that test single bits across a multi-digit field
        ' (FSP001 and FSP095). It starts at zero, so it holds a defined value even when no branch
        ' fills it.
        Dim lData As ULong = 0
        Dim sStringToDecode As String
        ' These date and time parts are used only by the FSP240 branch, which fills them from
        ' decimal two-digit fields rather than hex ones.
        Dim iYear As Integer
        Dim iMonth As Integer
        Dim iDay As Integer
        Dim iHour As Integer
        Dim iMinute As Integer
        Dim iSecound As Integer

        'Allocate Form
        Dim Frm_MFU As frm_MFU_SE_7_2
        ' The USI and module numbers select the form instance whose controls and fields receive
        ' the decoded values.
        Frm_MFU = mod_Functions_FormSelect(iUSINr, iModuleNr)

        ' When no form is found, the whole routine does nothing: no branch decodes and no data
        ' logger channel is refreshed, so logger values keep whatever they held before.
        If Not IsNothing(Frm_MFU) Then


            ' There is no Case Else, so an FSP number that matches none of the names is ignored
            ' but still reaches the data logger loop. VB evaluates the Case expressions from the
            ' top until one matches, which means each reply may run several name-to-number
            ' conversions before it finds its branch.
            Select Case iFSPNr
                Case mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure")
                    'This function allows setting up the structure counter of the USI according to the module type. It is always executed, therefore no code below required / any value can be read back

                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' Six hex digits (characters 6 to 11) give a 24-bit register, so only bit
                    ' positions 0 to 23 exist. This branch reads only bits 20 and 21.
                    lData = CULng("&H" & Mid(sDataToBeDecoded, 6, 6))

                    ' Only the label text is set here. The FSP121 branch colours the same label
                    ' from a different reply, so its text and its colour can come from different
                    ' readbacks.
                    If mod_Functions_CheckIfSpecificBitIsSet(lData, 20) = True Then
                        Frm_MFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller enabled"
                    Else
                        Frm_MFU.lbl_ControllerConfiguration_ControllerLock.Text = "Controller locked"
                    End If

                    ' Bit 21 selects remote or local operation. It sets the status label colour
                    ' and text, and it always puts the two local set-value labels and the remote
                    ' set-value label in opposite visibility states.
                    If mod_Functions_CheckIfSpecificBitIsSet(lData, 21) = True Then
                        Frm_MFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = cColorLightGreen
                        Frm_MFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Remote operation"
                        Frm_MFU.lbl_LocalSetValue_1.Visible = False
                        Frm_MFU.lbl_LocalSetValue_2.Visible = False
                        Frm_MFU.lbl_RemoteSetValue.Visible = True
                    Else
                        Frm_MFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.BackColor = cColorLightCoral
                        Frm_MFU.lbl_ControllerConfigurationRemoteLocalPSUStatus.Text = "Local operation"
                        Frm_MFU.lbl_LocalSetValue_1.Visible = True
                        Frm_MFU.lbl_LocalSetValue_2.Visible = True
                        Frm_MFU.lbl_RemoteSetValue.Visible = False
                    End If

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP020_ActualValue_A")
                    ' Actual values go to shared globals, not to the form. Appending "00" to the
                    ' six-digit field shifts it left by eight bits. For example, "123456" becomes
                    ' &H12345600, so the field's top bit becomes bit 31 of the Integer passed to
                    ' the conversion.
                    FriendGlobal_dSystemActualValueA = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                Case mod_Convert_FSPStringIntoInteger("FSP021_ActualValue_B")
                    FriendGlobal_dSystemActualValueB = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

                Case mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A")
                    ' Set values are stored as text formatted to two decimals, so the text box
                    ' holds a rounded figure. A converted value of 1.23456, for example, shows as
                    ' "1.23".
                    Frm_MFU.tbo_ControllerSetValueA.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")
                Case mod_Convert_FSPStringIntoInteger("FSP031_SetValue_B")
                    Frm_MFU.tbo_ControllerSetValueB.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")
                Case mod_Convert_FSPStringIntoInteger("FSP032_SetValue_C")
                    Frm_MFU.tbo_ControllerSetValueC.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")
                Case mod_Convert_FSPStringIntoInteger("FSP033_SetValue_D")
                    Frm_MFU.tbo_ControllerSetValueD.Text = Format(mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00"))), "0.00")

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring") 'V 2.0 -> "0x010104 RTTTTU4321 RTTTTU4321 RTTTTU4321 RTTTTU4321 RTTTTU4321 RTTTTU4321 RTTTTU4321 RTTTTU4321" cAnalog_T8DecimalVoltage
                    ' Eight four-digit hex counts sit back to back from character 6 to character
                    ' 37. Each count is multiplied by 0.00030517578125, and the two 12 V rails are
                    ' also multiplied by 11. For example, a count of 0x1000 (4096) gives 1.25 V on
                    ' a plain rail and 13.75 V on a 12 V rail.
                    Frm_MFU.FriendClass_dModuleAnalogPowerNeg12_0V = Val("&H" & Mid(sDataToBeDecoded, 6, 4)) * 0.00030517578125 * 11
                    ' The PAD and digital rails use the same factor without the extra 11. Their
                    ' field order in the reply (negative 12 V, PAD1, positive 12 V, PAD2, then
                    ' 5.0, 3.3, 2.5 and 1.2 V) differs from the order of the logger channel names
                    ' below.
                    Frm_MFU.FriendClass_dModulePowerPad1 = Val("&H" & Mid(sDataToBeDecoded, 10, 4)) * 0.00030517578125
                    Frm_MFU.FriendClass_dModuleAnalogPowerPos12_0V = Val("&H" & Mid(sDataToBeDecoded, 14, 4)) * 0.00030517578125 * 11
                    Frm_MFU.FriendClass_dModulePowerPad2 = Val("&H" & Mid(sDataToBeDecoded, 18, 4)) * 0.00030517578125
                    Frm_MFU.FriendClass_dModuleDigitalPowerPos5_0V = Val("&H" & Mid(sDataToBeDecoded, 22, 4)) * 0.00030517578125
                    Frm_MFU.FriendClass_dModuleDigitalPowerPos3_3V = Val("&H" & Mid(sDataToBeDecoded, 26, 4)) * 0.00030517578125
                    Frm_MFU.FriendClass_dModuleDigitalPowerPos2_5V = Val("&H" & Mid(sDataToBeDecoded, 30, 4)) * 0.00030517578125
                    Frm_MFU.FriendClass_dModuleDigitalPowerPos1_2V = Val("&H" & Mid(sDataToBeDecoded, 34, 4)) * 0.00030517578125

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures") 'V 3.0 0x010105 RR 888776 PPII0F10 RR 888776 PPII0F10 RR 888776 PPII0F10 RR 888776 PPII0F10 RR 888776 PPII0F10 RR 888776 PPII0F10 RR 888776 PPII0F10 RR 888776 PPII0F10
                    ' Three one-byte hex fields from characters 8 to 13 are stored as unsigned raw
                    ' values with no scaling; characters 6 and 7 are skipped. For example, "2A"
                    ' becomes 42. The logger later shows these values with the format "00" and the
                    ' unit °C.
                    Frm_MFU.FriendClass_dEnvirementTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 8, 2))
                    Frm_MFU.FriendClass_dDCDCConverterTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 10, 2))
                    Frm_MFU.FriendClass_dRegulatorTemperatureValue = Val("&H" & Mid(sDataToBeDecoded, 12, 2))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP060_SlopeLimiter_C1")
                    ' Character 7 is one hex digit carrying four flags. Bit 0 is the lock, bit 1
                    ' is the current-equal-inactive flag, bit 2 is expert mode and bit 3 is the
                    ' time unit of ramp A. Character 6 carries the unit flags of ramps E, D, C and
                    ' B in bits 3, 2, 1 and 0.
                    Frm_MFU.SlopeLimiterControl_C1.pbCurrentEqualSignalInactive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    Frm_MFU.SlopeLimiterControl_C1.pbLockValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    ' Each threshold is four hex digits padded with "0000", so the 16-bit field
                    ' fills the upper half of the 32-bit Integer. The fields at characters 8, 12,
                    ' 16 and 20 map to thresholds D, C, B and A, in reverse letter order.
                    Frm_MFU.SlopeLimiterControl_C1.pdThreshold_D = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    Frm_MFU.SlopeLimiterControl_C1.pdThreshold_C = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    Frm_MFU.SlopeLimiterControl_C1.pdThreshold_B = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    Frm_MFU.SlopeLimiterControl_C1.pdThreshold_A = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))

                    Dim lMFU_SE_Check_For_Rev01 As Integer = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))    'beim Rev01 Moduls ist das Control Register zu Beginn Null, sonst nicht, kann man damit testen. Wenn Null, dann keine Kontrolle da, bei Rev02 immer vorhanden

                    ' The expert-mode flag is stored on the control before the ramp decoding, and
                    ' the same bit then decides which ramp layout is read.
                    Frm_MFU.SlopeLimiterControl_C1.pbchk_ExpertMode = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)

                    ' In simple mode only ramp A (characters 48 to 53) is decoded. Ramps D, C and
                    ' B and their units are forced to zero, and E copies A's time and unit, so the
                    ' control sees a single rise time on A and E.
                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False Then
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_D = 0
                        Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_C = 0
                        Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_B = 0
                        Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
                        ' Ramp A always takes its unit flag from bit 3 of character 7, in both the
                        ' simple and expert branches.
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_E = Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_A
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1 Else Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                        Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_E = Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_A
                    Else
                        ' In expert mode five six-digit ramp counts sit at characters 24, 30, 36,
                        ' 42 and 48 for E, D, C, B and A. Each unit flag is passed to
                        ' CalcRampTimeParameters and also sets piRiseTimeUnit to 1 or 0, so the
                        ' shown time and its unit come from the same bit.
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) = True Then Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_E = 1 Else Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_E = 0
                        ' The extra "0" after "&H" only adds a leading zero, so the decoded count
                        ' is the same as in the other ramp lines.
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) = True Then Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_D = 1 Else Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_D = 0
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) = True Then Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_C = 1 Else Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_C = 0
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0) = True Then Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_B = 1 Else Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_B = 0
                        Frm_MFU.SlopeLimiterControl_C1.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 1 Else Frm_MFU.SlopeLimiterControl_C1.piRiseTimeUnit_A = 0
                    End If
                    ' The output limits come from characters 54 to 59 (max) and 60 to 65 (min), so
                    ' a slope limiter reply must reach at least character 65 for this branch.
                    Frm_MFU.SlopeLimiterControl_C1.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    Frm_MFU.SlopeLimiterControl_C1.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP061_DifferenceCalculatorMultiplier")
                    ' Three four-digit hex multiplier values are stored as plain integers in
                    ' reverse control order: control 3 at character 6, control 2 at 10 and control
                    ' 1 at 14. For example, "0004" selects 4.
                    Frm_MFU.DifferenceMultiplierControl1.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 14, 4)))
                    Frm_MFU.DifferenceMultiplierControl2.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 10, 4)))
                    Frm_MFU.DifferenceMultiplierControl3.piMultiplierSelectedValue = CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 4)))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP063_MSP")
                    'Nothing to do

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP064_USIxHS_Multiplexer")
                    ' Each selector index is one hex digit, so it ranges from 0 to 15; for
                    ' example, "A" gives index 10. The six word selectors use characters 6 to 11,
                    ' with the highest-numbered control first.
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl6.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl5.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

                    ' The ten USI-to-system selectors use characters 12 to 21, again running from
                    ' control 10 down to control 01.
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 12, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 13, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 14, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 15, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 16, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 17, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 18, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 19, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 20, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 21, 1))

                    ' The ten data-to-USI selectors use characters 22 to 31 in the same descending
                    ' order, which makes 26 consecutive single-digit fields in this reply.
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl10.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 22, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl09.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 23, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl08.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 24, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl07.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 25, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl06.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 26, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl05.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 27, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl04.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 28, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl03.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 29, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl02.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 30, 1))
                    Frm_MFU.UserControl_MFUUSIHighSpeedConfiguration.DataToUSIMuxControl01.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 31, 1))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP065_FrontLemoMultiplexer")
                    ' Only characters 7 and 9 are used, and character 8 is skipped. Trigger output
                    ' 2 is read before trigger output 1.
                    Frm_MFU.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))
                    Frm_MFU.UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP070_Controller_InputSourceSelectionMultiplexer")
                    ' Bits 0 to 3 of character 7 set the inversion flags of SetValue1,
                    ' ActualValue1, SetValue2 and ActualValue2. The selector indices at characters
                    ' 8 to 11 run in the opposite order, from ActualValue2 to SetValue1.
                    Frm_MFU.MuxControlSetValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Frm_MFU.MuxControlActualValue1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    Frm_MFU.MuxControlSetValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    Frm_MFU.MuxControlActualValue2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)
                    Frm_MFU.MuxControlActualValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    Frm_MFU.MuxControlSetValue2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    Frm_MFU.MuxControlActualValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    Frm_MFU.MuxControlSetValue1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP071_Controller1_SetValue")
                    ' The live value is stored before chk_ExpandControl_DoWork is called, so that
                    ' call runs after the new value is in place. The data logger loop below reads
                    ' the same pdValueToBeShownInLiveView property back. Every other live-view
                    ' branch follows this store-then-call order.
                    Frm_MFU.MuxControlSetValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.MuxControlSetValue1.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP072_Controller1_ActualValue")
                    Frm_MFU.MuxControlActualValue1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.MuxControlActualValue1.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits")
                    ' Controller limits use two padded six-digit fields, the maximum at characters
                    ' 6 to 11 and the minimum at 12 to 17.
                    Frm_MFU.PiControllerControl1.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl1.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings")
                    ' Bit 0 of character 7 sets the slow I-controller flag, and the three gains
                    ' follow in eight-digit fields.
                    Frm_MFU.PiControllerControl1.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Dim dPiControllerValue As Double
                    dPiControllerValue = 100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 1048576)
                    If dPiControllerValue < 0 Then dPiControllerValue = 0
                    Frm_MFU.PiControllerControl1.pdIValue = dPiControllerValue
                    ' P2 (characters 16 to 23) and P1 (24 to 31) are read with CUInt as unsigned
                    ' values and divided by 2^20. The result ranges from 0 to just under 4096; for
                    ' example, 0x00080000 gives 0.5.
                    Frm_MFU.PiControllerControl1.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 1048576
                    Frm_MFU.PiControllerControl1.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 1048576

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits")
                    ' The I-part disable comparator reads its off threshold first (characters 6 to
                    ' 11) and its on threshold second (12 to 17), both as padded six-digit fields.
                    ' Every comparator limit branch below uses this same off-then-on layout.
                    Frm_MFU.PiControllerControl1.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl1.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP076_Controller1_SetValueDeviation")
                    Frm_MFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP077_Controller1_PI_Output")
                    'V 3.0 -> "0x010144TTTTU4321 PPPPU4321 IIIIU4321[ PI_SLOW_ACTIVE / PI_ACTIVE ]"
                    Frm_MFU.PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    Frm_MFU.PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    Frm_MFU.PiControllerControl1.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP078_Controller1_P2_Part_ComparatorLimit")
                    Frm_MFU.PiControllerControl1.pdP2PartComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl1.pdP2PartComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP079_SlopeLimiterValues_C1")
                    Frm_MFU.SlopeLimiterControl_C1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.SlopeLimiterControl_C1.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP080_SlopeLimiter_C2")
                    ' Slope limiter C2 uses exactly the same reply layout and ramp rules as C1, so
                    ' any layout change must be made in both branches.
                    Frm_MFU.SlopeLimiterControl_C2.pbCurrentEqualSignalInactive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    Frm_MFU.SlopeLimiterControl_C2.pbLockValue = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Frm_MFU.SlopeLimiterControl_C2.pdThreshold_D = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 4) & "0000")))
                    Frm_MFU.SlopeLimiterControl_C2.pdThreshold_C = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 4) & "0000")))
                    Frm_MFU.SlopeLimiterControl_C2.pdThreshold_B = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 16, 4) & "0000")))
                    Frm_MFU.SlopeLimiterControl_C2.pdThreshold_A = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 20, 4) & "0000")))

                    Dim lMFU_SE_Check_For_Rev01 As Integer = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))    'beim Rev01 Moduls ist das Control Register zu Beginn Null, sonst nicht, kann man damit testen. Wenn Null, dann keine Kontrolle da, bei Rev02 immer vorhanden

                    Frm_MFU.SlopeLimiterControl_C2.pbchk_ExpertMode = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)

                    If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2) = False Then
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_D = 0
                        Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_C = 0
                        Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_B = 0
                        Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
                        ' In simple mode ramp E mirrors ramp A here too, so both show one rise
                        ' time.
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_E = Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_A
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 1 Else Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
                        Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_E = Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_A
                    Else
                        ' The expert layout is the same as for C1: E, D, C, B and A at characters
                        ' 24 to 53, with unit bits in character 6, except ramp A, whose unit bit
                        ' is bit 3 of character 7.
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_E = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 24, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 3) = True Then Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_E = 1 Else Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_E = 0
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_D = CalcRampTimeParameters(CInt("&H0" & Mid(sDataToBeDecoded, 30, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 2) = True Then Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_D = 1 Else Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_D = 0
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_C = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 36, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 1) = True Then Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_C = 1 Else Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_C = 0
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_B = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 42, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 6, 1)), 0) = True Then Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_B = 1 Else Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_B = 0
                        Frm_MFU.SlopeLimiterControl_C2.pdRampRiseTime_A = CalcRampTimeParameters(CInt("&H" & Mid(sDataToBeDecoded, 48, 6)), mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3))
                        If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3) = True Then Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 1 Else Frm_MFU.SlopeLimiterControl_C2.piRiseTimeUnit_A = 0
                    End If
                    Frm_MFU.SlopeLimiterControl_C2.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 54, 6) & "00")))
                    Frm_MFU.SlopeLimiterControl_C2.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 60, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP081_Controller2_SetValue")
                    ' The live value is stored first and the control's method is called
                    ' afterwards, the same pattern as for controller 1.
                    Frm_MFU.MuxControlSetValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.MuxControlSetValue2.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP082_Controller2_ActualValue")
                    Frm_MFU.MuxControlActualValue2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.MuxControlActualValue2.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP083_Controller2_Limits")
                    Frm_MFU.PiControllerControl2.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl2.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP084_Controller2_PI_Settings")
                    ' Controller 2 gains use the same field positions, 2^20 divisor, 100000 I-gain
                    ' scaling and negative clamp as controller 1.
                    Frm_MFU.PiControllerControl2.pbIControllerSlowActive = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Dim dPiControllerValue As Double
                    dPiControllerValue = 100000 * (Val("&H" & Mid(sDataToBeDecoded, 8, 8)) / 1048576)
                    If dPiControllerValue < 0 Then dPiControllerValue = 0
                    Frm_MFU.PiControllerControl2.pdIValue = dPiControllerValue
                    Frm_MFU.PiControllerControl2.pdP2Value = CUInt("&H" & Mid(sDataToBeDecoded, 16, 8)) / 1048576
                    Frm_MFU.PiControllerControl2.pdP1Value = CUInt("&H" & Mid(sDataToBeDecoded, 24, 8)) / 1048576

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP085_Controller2_I_Part_ComparatorLimits")
                    Frm_MFU.PiControllerControl2.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl2.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP086_Controller2_SetValueDeviation")
                    Frm_MFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.DifferenceMultiplierControl2.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP087_Controller2_PI_Output")
                    'V 3.0 -> "0x010157TTTTU4321 PPPPU4321 IIIIU4321[ PI_SLOW_ACTIVE / PI_ACTIVE ]"
                    Frm_MFU.PiControllerControl2.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl2.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))
                    Frm_MFU.PiControllerControl2.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 18, 6) & "00")))
                    Frm_MFU.PiControllerControl2.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP088_Controller2_P2_Part_ComparatorLimit")
                    Frm_MFU.PiControllerControl2.pdP2PartComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl2.pdP2PartComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP089_SlopeLimiterValues_C2")
                    Frm_MFU.SlopeLimiterControl_C2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.SlopeLimiterControl_C2.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP090_AdderSourceSelectionMultiplexer")
                    ' Only bits 0 and 1 of character 7 are used, setting the inversion of summands
                    ' 1 and 2. Their selector indices sit at characters 8 and 9.
                    Frm_MFU.muxc_Adder1Summand1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Frm_MFU.muxc_Adder1Summand2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    Frm_MFU.muxc_Adder1Summand1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    Frm_MFU.muxc_Adder1Summand2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP091_AdderLimits")
                    ' The adder limits use the common padded layout, the maximum at characters 6
                    ' to 11 and the minimum at 12 to 17.
                    Frm_MFU.mmc_Adder.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.mmc_Adder.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP092_AdderSumOut")
                    ' The adder sum is stored for live view and is also the source of the
                    ' AdderSumOut logger channel.
                    Frm_MFU.mmc_Adder.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.mmc_Adder.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP095_ComparatorControl")
                    ' Four hex digits give a 16-bit register. Bits 2, 4, 6, 9, 13, 14 and 15 are
                    ' not read by this branch.
                    lData = CULng("&H" & Mid(sDataToBeDecoded, 6, 4))

                    ' Each flag is a single bit test. For example, "0C01" (0x0C01) sets bits 11,
                    ' 10 and 0. That makes controller 1's static output, the energy-recovery
                    ' comparator and controller 1's I-part disable comparator active, and all
                    ' other flags listed here false.
                    Frm_MFU.PiControllerControl2.pbStaticValueOutActive = (mod_Functions_CheckIfSpecificBitIsSet(lData, 12))
                    Frm_MFU.PiControllerControl1.pbStaticValueOutActive = (mod_Functions_CheckIfSpecificBitIsSet(lData, 11))
                    Frm_MFU.ERLControl.pbchk_ComparatorActivated = (mod_Functions_CheckIfSpecificBitIsSet(lData, 10))
                    Frm_MFU.PiControllerControl2.pbP2PartComparatorActive = (mod_Functions_CheckIfSpecificBitIsSet(lData, 8))
                    Frm_MFU.PiControllerControl2.pbIPartDisableComparatorActive = (mod_Functions_CheckIfSpecificBitIsSet(lData, 7))
                    Frm_MFU.DegaussTreshholdComparatorControl.pbchk_ComparatorActivated = (mod_Functions_CheckIfSpecificBitIsSet(lData, 5))
                    Frm_MFU.V5V6ComparatorControl.pbchk_ComparatorActivated = (mod_Functions_CheckIfSpecificBitIsSet(lData, 3))
                    Frm_MFU.PiControllerControl1.pbP2PartComparatorActive = (mod_Functions_CheckIfSpecificBitIsSet(lData, 1))
                    Frm_MFU.PiControllerControl1.pbIPartDisableComparatorActive = (mod_Functions_CheckIfSpecificBitIsSet(lData, 0))

'********************************************************************************************************************************************************************************************
                'Name: FSP97_SelValue2CompP2Comp ->  Set Value 2 / Deviation 2 into Control 2 P-Part Enable Comp = V6 -> 
                Case mod_Convert_FSPStringIntoInteger("FSP097_SelValue2CompP2Comp")
                    ' Character 6 selects the comparator input for controller 2 and character 7
                    ' for controller 1, the reverse of the numbering.
                    Frm_MFU.PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 6, 1))
                    Frm_MFU.PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 7, 1))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP100_V5_ComparatorLimits")
                    ' The V5/V6 comparator thresholds use the common padded six-digit off and on
                    ' fields.
                    Frm_MFU.V5V6ComparatorControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.V5V6ComparatorControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP101_Degauss_ComparatorLimit")
                    Frm_MFU.DegaussTreshholdComparatorControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.DegaussTreshholdComparatorControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP102_PWM_FDrive_ComparatorLimits")
                    ' The static-value output comparator of controller 1 is fed from this reply,
                    ' and FSP103 feeds controller 2 with the same layout.
                    Frm_MFU.PiControllerControl1.pdStaticValueOutComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl1.pdStaticValueOutComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP103_PWM_FDrive2_ComparatorLimits")
                    Frm_MFU.PiControllerControl2.pdStaticValueOutComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.PiControllerControl2.pdStaticValueOutComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP105_IGBT_AlternateSetValue")
                    ' Only one padded six-digit field (characters 6 to 11) is read, as the
                    ' external value of the static-value control.
                    Frm_MFU.UStaticValueControl.pdExternalValue = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP106_EnergyRecoverLimitation_CurrentDriveValue")
                    ' The energy-recovery limitation reuses the comparator off and on threshold
                    ' layout, and FSP095 bit 10 switches the same control on.
                    Frm_MFU.ERLControl.pdComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.ERLControl.pdComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00")))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP108_LevelDetector_Configuartion")
                    ' The delay is a raw hex byte at characters 6 and 7 with no scaling; for
                    ' example, "0A" gives 10. The level threshold is the padded six-digit field at
                    ' 8 to 13, and bit 0 of character 14 enables the detector.
                    Frm_MFU.LevelDetectorControl.pdtbo_DelayForLDOutput1_in_s = Val("&H" & Mid(sDataToBeDecoded, 6, 2))
                    Frm_MFU.LevelDetectorControl.pdtbo_LevelThreshold = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 8, 6) & "00")))
                    Frm_MFU.LevelDetectorControl.pbLevelDetectorActivated = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 14, 1)), 0)

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP109_CurrentComparator_MultipliedDeviation")
                    ' The multiplied deviation of the third difference multiplier is shown live
                    ' here. Its multiplier value comes from the first field of FSP061.
                    Frm_MFU.DifferenceMultiplierControl3.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 6, 6) & "00")))
                    Frm_MFU.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP110_DACxSourceSelectionMultiplexer")
                    ' Bits 0 to 3 of character 7 invert DAC4 down to DAC1, and characters 8 to 11
                    ' hold their selector indices in the same DAC4-first order.
                    Frm_MFU.MuxControlDAC4.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 0)
                    Frm_MFU.MuxControlDAC3.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 1)
                    Frm_MFU.MuxControlDAC2.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 2)
                    Frm_MFU.MuxControlDAC1.pbInvertedOutput = mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 7, 1)), 3)
                    Frm_MFU.MuxControlDAC4.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 8, 1))
                    Frm_MFU.MuxControlDAC3.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 9, 1))
                    Frm_MFU.MuxControlDAC2.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 10, 1))
                    Frm_MFU.MuxControlDAC1.piMuxSelectedIndex = CInt("&H" & Mid(sDataToBeDecoded, 11, 1))

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP111_DACGain_Offset")
                    ' Gain is the unsigned six-digit field divided by 2^22 and shown with four
                    ' decimals; for example, 0x400000 gives "1.0000" and 0x200000 gives "0.5000".
                    ' The offset beside it uses the padded signed conversion. The pairs run from
                    ' characters 6 and 12 for DAC4 to 42 and 48 for DAC1.
                    Frm_MFU.tbo_DACGain_4.Text = (Val("&H" & Mid(sDataToBeDecoded, 6, 6)) / 4194304).ToString("0.0000")
                    Frm_MFU.tbo_DACOffset_4.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 12, 6) & "00"))).ToString("0.0000")
                    Frm_MFU.tbo_DACGain_3.Text = (Val("&H" & Mid(sDataToBeDecoded, 18, 6)) / 4194304).ToString("0.0000")
                    Frm_MFU.tbo_DACOffset_3.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 24, 6) & "00"))).ToString("0.0000")
                    Frm_MFU.tbo_DACGain_2.Text = (Val("&H" & Mid(sDataToBeDecoded, 30, 6)) / 4194304).ToString("0.0000")
                    Frm_MFU.tbo_DACOffset_2.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 36, 6) & "00"))).ToString("0.0000")
                    Frm_MFU.tbo_DACGain_1.Text = (Val("&H" & Mid(sDataToBeDecoded, 42, 6)) / 4194304).ToString("0.0000")
                    Frm_MFU.tbo_DACOffset_1.Text = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sDataToBeDecoded, 48, 6) & "00"))).ToString("0.0000")

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP117_intScopeTriggerReadOut")
                    'Executed for every modul, but have to bee passed to intScope Usercontrol

                    Frm_MFU.UserControl_MFUintScope.intScope_Decode_FSP117_Reply(sDataToBeDecoded)

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP121_Controller_Status_Bits")
                    ' Status bits are applied only while the controller configuration tab is
                    ' selected. On any other tab the reply is dropped, and the indicators keep
                    ' their last colours until a reply arrives while that tab is shown.
                    Select Case Frm_MFU.TabControl.SelectedTab.Name
                        Case Frm_MFU.TabControllerConfiguration.Name
                            Dim lockColor As Color
                            ' Bit 3 of character 10 chooses lime green when set and light coral
                            ' when clear, and one colour is applied to the whole group of lock
                            ' labels so they always agree.
                            lockColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 3), Color.LimeGreen, cColorLightCoral)
                            Frm_MFU.lbl_ControllerLock01.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock02.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock03.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock04.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock05.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock07.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock08.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock09.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock10.BackColor = lockColor
                            Frm_MFU.lbl_ControllerLock11.BackColor = lockColor
                            Frm_MFU.lbl_ControllerConfiguration_ControllerLock.BackColor = lockColor

                            ' Bit 3 of character 8 reflects the degaussing comparator. When set,
                            ' it gives frame colour code 1, a green label and the left-active
                            ' switch image; when clear, code 2, coral and the right-active image.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 8, 1)), 3) = True Then
                                Frm_MFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 1
                                Frm_MFU.lbl_DegaussingComparatorOutput.BackColor = Color.LimeGreen
                                Frm_MFU.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_LeftActive_29x25
                            Else
                                Frm_MFU.DegaussTreshholdComparatorControl.piControlFrameColorForLiveView = 2
                                Frm_MFU.lbl_DegaussingComparatorOutput.BackColor = cColorLightCoral
                                Frm_MFU.lbl_SwitchAdderSummand1Mux.Image = My.Resources.Switch_DU_RightActive_29x25
                            End If

                            ' The level detector indicators change only when the expert mode box
                            ' is ticked. Otherwise bit 0 of character 9 is ignored and those
                            ' labels and the summand switch image keep their previous state.
                            If Frm_MFU.chb_ControllerConfig_ExpertMode.Checked Then
                                If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 0) = True Then
                                    Frm_MFU.LevelDetectorControl.piControlFrameColorForLiveView = 1
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_1.BackColor = Color.LimeGreen
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_2.BackColor = Color.LimeGreen
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_3.BackColor = Color.LimeGreen
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_4.BackColor = Color.LimeGreen
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_5.BackColor = Color.LimeGreen
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_6.BackColor = Color.LimeGreen
                                    Frm_MFU.lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_LeftActive_29x25
                                Else
                                    Frm_MFU.LevelDetectorControl.piControlFrameColorForLiveView = 2
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_1.BackColor = cColorLightCoral
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_2.BackColor = cColorLightCoral
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_3.BackColor = cColorLightCoral
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_4.BackColor = cColorLightCoral
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_5.BackColor = cColorLightCoral
                                    Frm_MFU.lbl_CurrentLevelDetectorOutput_6.BackColor = cColorLightCoral
                                    Frm_MFU.lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25
                                End If
                            End If

                            ' Bit 1 of character 9 drives the V5/V6 comparator frame, with 1 for
                            ' set and 2 for clear, the same coding as the other frames.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 9, 1)), 1) = True Then
                                Frm_MFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 1
                            Else
                                Frm_MFU.V5V6ComparatorControl.piControlFrameColorForLiveView = 2
                            End If

                            ' Bit 2 of character 10 drives both slope limiter frames together, so
                            ' C1 and C2 always show the same live state.
                            If mod_Functions_CheckIfSpecificBitIsSet(CULng("&H" & Mid(sDataToBeDecoded, 10, 1)), 2) = True Then
                                Frm_MFU.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 1
                                Frm_MFU.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 1
                            Else
                                Frm_MFU.SlopeLimiterControl_C1.piControlFrameColorForLiveView = 2
                                Frm_MFU.SlopeLimiterControl_C2.piControlFrameColorForLiveView = 2
                            End If
                    End Select

'********************************************************************************************************************************************************************************************
                Case mod_Convert_FSPStringIntoInteger("FSP230_SW_intScopeHeaderReadOut")
                    'Executed for every modul, but have to bee passed to intScope Usercontrol
                    Frm_MFU.UserControl_MFUintScope.intScope_Decode_FSP230_Reply(sDataToBeDecoded)

                Case mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")
                    'Nothing to do -> Implemets already in parent Class

                Case mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")
                    ' The high-speed stream reply is forwarded undecoded, whole string included,
                    ' to the event module.
                    mod_Events_ForwardReadFSPData(sDataToBeDecoded)

                Case mod_Convert_FSPStringIntoInteger("FSP240_SW_RealTimeClock")
                    'decode: "H1101[MM][** **DD MM YY HH MM SS **] OK"
                    sStringToDecode = sDataToBeDecoded
                    ' These fields are read with Val on plain digits, not "&H", so they are
                    ' decimal; for example, "09" gives 9. Day, month, year, hour, minute and
                    ' second sit at characters 8, 10, 12, 14, 16 and 18.
                    iDay = Val(Mid(sStringToDecode, 8, 2))
                    iMonth = Val(Mid(sStringToDecode, 10, 2))
                    ' The year field has only two digits, so 2000 is added to form the full year.
                    iYear = 2000 + Val(Mid(sStringToDecode, 12, 2))
                    iHour = Val(Mid(sStringToDecode, 14, 2))
                    iMinute = Val(Mid(sStringToDecode, 16, 2))
                    iSecound = Val(Mid(sStringToDecode, 18, 2))
                    ' The Date constructor throws if any field is out of range, for example month
                    ' "00" or a day beyond the month's length, so a malformed clock reply stops
                    ' the routine before the logger loop.
                    Frm_MFU.FriendClass_dateMFURealtimeClock = New Date(iYear, iMonth, iDay, iHour, iMinute, iSecound)

                    ' The event is raised only after the new clock value is stored on the form, so
                    ' anything it triggers can read the updated time. It passes no sender and
                    ' empty event arguments.
                    mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)

                    ' Shows the time first, then the day and month without leading zeros and a
                    ' four-digit year, separated by dots.
                    Frm_MFU.MFULocalTime.Text = Format(Frm_MFU.FriendClass_dateMFURealtimeClock, "HH:mm:ss d.M.yyyy")

                Case mod_Convert_FSPStringIntoInteger("FSP245_SW_intScopeDataStreamReadOut")
                    'Executed for every modul, but have to bee passed to intScope Usercontrol
                    'decode: [formated] "0x01CF" = Data stream, controlled by the intScope
                    Frm_MFU.UserControl_MFUintScope.intScope_Decode_FSP245_Reply(sDataToBeDecoded)

                Case mod_Convert_FSPStringIntoInteger("FSP248_SW_ReadExtRAMData")
                    'decode [formated] = actual values, stored at 8 byte; [** DDDD DDDD jjjj jjjj]
                    Dim sSplitString As String

                    ' This keeps characters 6 to Len-1 and drops both the header and the final
                    ' character. For example, a 22-character reply leaves 16 characters, which is
                    ' two data words.
                    sDataToBeDecoded = Mid(sDataToBeDecoded, 6, Len(sDataToBeDecoded) - 6) '  Ram start data

                    ' Each pass consumes one eight-character word, and a trailing remainder
                    ' shorter than eight characters is discarded.
                    Do While Len(sDataToBeDecoded) >= 8
                        sSplitString = Left(sDataToBeDecoded, 8) ' Take first 8 char from Ram data
                        ' When exactly eight characters remain, Mid is asked for zero characters
                        ' and returns an empty string, which ends the loop.
                        sDataToBeDecoded = Mid(sDataToBeDecoded, 9, Len(sDataToBeDecoded) - 8) ' Take other data string
                        ' Each eight-digit word goes through Val and CInt as a 32-bit value and is
                        ' then scaled. The result is stored at the slot given by the shared read
                        ' counter.
                        FriendGlobal_dMFUExtMemoryDataReadArray(FriendGlobal_lMFUExtMemoryDataReadCounter) = mod_Convert_IntegerToDouble32BitScale(CInt(Val("&H" & Mid(sSplitString, 1, 8)))) 'to be provided when data are Interpreted in frmMDI
                        ' The counter is only ever incremented here and never reset, so successive
                        ' FSP248 replies append to the same array. Resetting it before a new
                        ' readout is left to other code.
                        FriendGlobal_lMFUExtMemoryDataReadCounter += 1
                    Loop
            End Select


            ' The logger update runs after every reply, whichever branch ran, and copies the
            ' form's latest stored values, some of which may come from earlier replies. It checks
            ' entries 1 to 20 of the global logger table.
            For iCounter As Integer = 1 To 20
                ' An entry is refreshed only if it is in use and its owner string is contained in
                ' this form's Name. And is not short-circuit, so both sides are evaluated for
                ' every entry.
                If ((FriendGlobal_strctDataLogger(iCounter).bDLChannelInUse) And (Frm_MFU.Name.Contains(FriendGlobal_strctDataLogger(iCounter).sDLChannelInUseByThisForm))) Then
                    ' Channel names must match exactly, including the trailing spaces in
                    ' "ActualValue B " and "Controller1 ActualValue ". A name that matches no case
                    ' leaves the entry's value, unit and format unchanged.
                    Select Case FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName

                        Case "+1,2V supply"
                            ' The supply channels copy the voltages decoded by FSP050, in volts
                            ' with two decimals.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModuleDigitalPowerPos1_2V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "+2,5V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModuleDigitalPowerPos2_5V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "+3,3V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModuleDigitalPowerPos3_3V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "+5,0V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModuleDigitalPowerPos5_0V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "+12,0V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModuleAnalogPowerPos12_0V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "-12,0V supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModuleAnalogPowerNeg12_0V
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "PAD1 supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModulePowerPad1
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "PAD2 supply"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dModulePowerPad2
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.00"
                        Case "Temperature environment"
                            ' The temperature channels copy the raw FSP053 byte values, in °C with
                            ' the format "00".
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dEnvirementTemperatureValue
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "00"
                        Case "Temperature DCDC conv."
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dDCDCConverterTemperatureValue
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "00"
                        Case "Temperature regulator"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.FriendClass_dRegulatorTemperatureValue
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "°C"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "00"
                        Case "ActualValue A"
                            ' The actual-value channels read the remote control user control's
                            ' properties, not the globals written by FSP020 and FSP021, and use
                            ' four decimals.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.UserControl_MFURemoteControl.pdPSUActualValueA
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "ActualValue B "
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.UserControl_MFURemoteControl.pdPSUActualValueB
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 SetValue"
                            ' The controller channels copy the live-view values and PI outputs
                            ' stored by the FSP071 to FSP087 branches, in volts with four
                            ' decimals.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.MuxControlSetValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 ActualValue "
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.MuxControlActualValue1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 SetValueDeviation"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 P_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.PiControllerControl1.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 I_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.PiControllerControl1.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller1 PI_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.PiControllerControl1.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValue"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.MuxControlSetValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 ActualValue"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.MuxControlActualValue2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 SetValueDeviation"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.DifferenceMultiplierControl2.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 P_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.PiControllerControl2.pdPI_Out_P_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 I_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.PiControllerControl2.pdPI_Out_I_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "Controller2 PI_Output"
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.PiControllerControl2.pdPI_Out_PI_Value
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                        Case "AdderSumOut"
                            ' The adder channel copies the live sum stored by FSP092.
                            FriendGlobal_strctDataLogger(iCounter).dDLCurrentChannelValue = Frm_MFU.mmc_Adder.pdValueToBeShownInLiveView
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelUnit = "V"
                            FriendGlobal_strctDataLogger(iCounter).sDLChannelValueFormat = "0.0000"
                    End Select
                End If
            Next
        End If


    End Sub

    ' Y = increasing amount
    ' X flank time (100 us = 21000, 200us = 10500 usw)
    Private Function CalcRampTimeParameters(ByVal Value As Integer, ByVal Scaling As Boolean) As Double
        ' Stays 0 when Value is 0, so a zero count returns 0 rather than dividing by zero.
        Dim ms As Double = 0

        If Value <> 0 Then
            ' 100000000 × 2.09808349609375E-05 equals 2098.08349609375, so the result is that
            ' constant divided by Value and is inversely proportional to the count. For example,
            ' 21000 gives about 0.0999 and 10500 gives about 0.1998.
            ms = 100000000 / Value * 2.09808349609375E-05
            ' With Scaling set, the result is multiplied by 1000; for example, 21000 then gives
            ' about 99.9. The callers set the matching piRiseTimeUnit from the same flag.
            If Scaling = True Then ms = ms * 1000
        End If

        Return ms

    End Function
End Module
End Namespace
