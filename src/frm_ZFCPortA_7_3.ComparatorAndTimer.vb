' Drives the digital comparator tab of a module configuration form and the form's live-view
' polling. Threshold boxes are reset, range-checked on leave and highlighted when edited. Each
' comparator's enable checkbox greys its row. One write request packs all four comparators'
' settings into the USB send buffer. A timer queues read requests only for the selected tab, and
' only as often as the send buffer's fill level allows. Handlers test bFormCompletelyLoaded so
' that values set during form startup are neither validated nor marked as changed.
Imports NationalInstruments.NI4882

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Lower limit for every comparator threshold; the Leave handler pairs it with an upper limit
    ''' of 10 V.
    ''' </summary>
    Private Const cdComparatorXnMinTreshold As Double = -10 ' V

#Region "ComparatorThresholdSetValue_n"
    ''' <summary>
    ''' Puts every TextBox on the comparator tab back to "0.00" and every box and checkbox to white.
    ''' Setting Text raises TextChanged, which colours a box salmon only once bFormCompletelyLoaded
    ''' is set.
    ''' </summary>
    Private Sub ComparatorThresholdSetValue_n_Init() ' Value in Volts
        Dim ctrl As Control
        For Each ctrl In tab_DigitalComp.Controls
            If TypeOf (ctrl) Is TextBox Then
                ctrl.BackColor = Color.White ' Default Color for Input Boxes
                ' ToString("0.00") uses the current culture's decimal separator, so this matches
                ' the format the Leave handler writes back.
                ctrl.Text = (0).ToString("0.00") ' Force a format for a number to be displayed
            End If
            If TypeOf (ctrl) Is CheckBox Then
                ctrl.BackColor = Color.White ' Default Color for Input Boxes
            End If
        Next ctrl
    End Sub

    ''' <summary>
    ''' Runs when any of the eight threshold boxes loses focus. The entry is checked against the -10
    ''' to 10 V range and formatted with two decimals, and the returned text replaces the box
    ''' content.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValue_n_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValue4.Leave, tbo_ComparatorPosThresholdSetValue3.Leave, tbo_ComparatorPosThresholdSetValue2.Leave, tbo_ComparatorNegThresholdSetValue4.Leave, tbo_ComparatorNegThresholdSetValue3.Leave, tbo_ComparatorNegThresholdSetValue2.Leave, tbo_ComparatorNegThresholdSetValue1.Leave, tbo_ComparatorPosThresholdSetValue1.Leave
        Dim sCurrentBox As String
        Dim sUnit As String
        Dim tbo_CurrentBox As TextBox
        If bFormCompletelyLoaded Then ' required to not be executed when starting programme
            tbo_CurrentBox = CType(sender, TextBox)
            ' Taking the name's length minus four from the right drops the "tbo_" prefix, so
            ' tbo_ComparatorNegThresholdSetValue2 gives ComparatorNegThresholdSetValue2 for the
            ' message and its title.
            sCurrentBox = mod_Functions.mod_Functions_StringRight(tbo_CurrentBox.Name, tbo_CurrentBox.Name.Length - 4)
            sUnit = "V"
            tbo_CurrentBox.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_CurrentBox.Text, 10, cdComparatorXnMinTreshold, "The " + sCurrentBox + " value must not", sUnit, "0.00", "Comparator threshold settings - " + sCurrentBox, False) ' For module V
        End If
    End Sub

    ''' <summary>
    ''' Marks an edited threshold box salmon. The reformatting in the Leave handler also raises this
    ''' event, so a box stays marked until the init routine resets it.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValue_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValue4.TextChanged, tbo_ComparatorPosThresholdSetValue3.TextChanged, tbo_ComparatorPosThresholdSetValue2.TextChanged, tbo_ComparatorNegThresholdSetValue4.TextChanged, tbo_ComparatorNegThresholdSetValue3.TextChanged, tbo_ComparatorNegThresholdSetValue2.TextChanged, tbo_ComparatorNegThresholdSetValue1.TextChanged, tbo_ComparatorPosThresholdSetValue1.TextChanged
        Dim tbo_CurrentBox As TextBox
        If bFormCompletelyLoaded Then ' required to not be executed when starting programme
            tbo_CurrentBox = CType(sender, TextBox)
            tbo_CurrentBox.BackColor = Color.LightSalmon ' Backcolor for Changed Input Boxes
        End If
    End Sub

    ''' <summary>
    ''' Only the salmon marking waits for loading to finish. The row enabling below also runs during
    ''' startup, so rows follow checkbox states that are set programmatically.
    ''' </summary>
    Private Sub chk_ComparatorEnable_n_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ComparatorEnable4.CheckedChanged, chk_ComparatorEnable3.CheckedChanged, chk_ComparatorEnable2.CheckedChanged, chk_ComparatorEnable1.CheckedChanged
        'Enable = 1 , Disable = 0
        Dim chk_CurrentBox As CheckBox
        Dim sCurrentBoxNumber As String
        chk_CurrentBox = CType(sender, CheckBox)
        sCurrentBoxNumber = mod_Functions.mod_Functions_StringRight(chk_CurrentBox.Name, 1)
        If bFormCompletelyLoaded Then ' required to not be executed when starting programme
            chk_CurrentBox.BackColor = Color.LightSalmon
        End If
        ComparatorEnableDisable_n()
    End Sub

    ''' <summary>
    ''' Looks up each comparator's controls on tab_DigitalComp by a fixed name prefix plus the
    ''' number 1 to 4. Its two labels, both threshold boxes and both unit labels take the Enabled
    ''' state from that comparator's checkbox. A renamed control, or one not placed directly on the
    ''' tab, makes the lookup return Nothing, and the Enabled access then throws.
    ''' </summary>
    Private Sub ComparatorEnableDisable_n()
        Dim iResult As Integer = 1
        Do
            ' Enable or disable always label number, label description and Menu boxes
            CType(tab_DigitalComp.Controls("lbl_Comparator" & iResult), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iResult), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorName" & iResult), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iResult), CheckBox).Checked

            ' -- For Comparator threshold settings
            CType(tab_DigitalComp.Controls("tbo_ComparatorPosThresholdSetValue" & iResult), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iResult), CheckBox).Checked
            CType(tab_DigitalComp.Controls("tbo_ComparatorNegThresholdSetValue" & iResult), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iResult), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorPosThresholdSetValueV" & iResult), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iResult), CheckBox).Checked
            CType(tab_DigitalComp.Controls("lbl_ComparatorNegThresholdSetValueV" & iResult), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & iResult), CheckBox).Checked
            ' The loop handles iResult 1, 2, 3 and 4, and stops when the count reaches 5.
            iResult = iResult + 1 ' goes to the next Comparator
        Loop While iResult <= 4 ' Loop until this count has been reached

    End Sub

    ''' <summary>
    ''' Sends the comparator tab's current values when the button is clicked; no range check happens
    ''' here beyond what the Leave handler already did.
    ''' </summary>
    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click() Handles btn_WriteComparatorSettingsIntoModuleRAM.Click
        WriteFSP065_ComparatorSettingsIntoModuleRAM()
    End Sub

    ''' <summary>
    ''' Queues one "WR" request for FSP065 at this module's USI and module position. The payload
    ''' runs from comparator 4 down to 1. Each comparator adds its enable checkbox (bit index 0) as
    ''' two hex digits, then its negative and its positive threshold, both converted with the same
    ''' DoubleToHexString parameters. Thresholds are parsed from the box text, and a disabled
    ''' comparator's values are still sent.
    ''' </summary>
    Private Sub WriteFSP065_ComparatorSettingsIntoModuleRAM()
        ' Write Comparator settings into Module's RAM ---------------------------------------------
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_Generic_ADCs_ComparatorThresholds", mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable4.Checked), 2) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue4.Text), 4, 11, -11, 32, 5.122274161577754E-09) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue4.Text), 4, 11, -11, 32, 5.122274161577754E-09) + mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable3.Checked), 2) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue3.Text), 4, 11, -11, 32, 5.122274161577754E-09) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue3.Text), 4, 11, -11, 32, 5.122274161577754E-09) + mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable2.Checked), 2) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue2.Text), 4, 11, -11, 32, 5.122274161577754E-09) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue2.Text), 4, 11, -11, 32, 5.122274161577754E-09) + mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, chk_ComparatorEnable1.Checked), 2) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValue1.Text), 4, 11, -11, 32, 5.122274161577754E-09) + mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValue1.Text), 4, 11, -11, 32, 5.122274161577754E-09))

    End Sub
#End Region
#Region "Live view timer and load switch list"
    ''' <summary>
    ''' Live-view polling; nothing is queued while the device is closed, flash programming is active
    ''' or parameters are being written into the send buffer.
    ''' </summary>
    Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then

            ' The first time this form is the active window, the flag latches and FSP072 is
            ' written once. Later ticks skip this step.
            If Me.Handle = (GetActiveWindow) And bFormClickedForTheFirstTime = False Then
                bFormClickedForTheFirstTime = True
                WriteFSP072_Configure_ICJX_Chip()
            End If

            ' Throttles polling by buffer load: ticks are skipped until the counter reaches the
            ' fill percentage. At 30 percent, ticks with counter values 0 to 29 only increment it,
            ' and the tick that finds 30 polls and resets it. At 0 percent every tick polls.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                ' Polls only when the form is visible, active, and the module info for this
                ' position has attribute bit &H10000 set.
                If Me.WindowState <> FormWindowState.Minimized And Me.Handle = (GetActiveWindow) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then

                    ' Only the selected tab's live values are requested, which keeps the per-tick
                    ' traffic small.
                    Select Case tabctl_ZFCModule.SelectedTab.Name
                        Case TabEnvironment_data.Name
                            ' Recomputed on each polling tick while the environment tab is shown:
                            ' true when at least one SPI extension module is listed as being in
                            ' load switch mode.
                            If ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.Count > 0 Then
                                bMultiLoadMainPC = True
                            Else
                                bMultiLoadMainPC = False
                            End If


                            ' Queues eight status, supply, comparator, temperature and ADC reads
                            ' in one round.
                            If chk_EnvironmentLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_FieldActValueCompThrs", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_FieldActValueCompInputs", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_MainADC_AverageValue", "")
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_GenericADC_Values", "")
                            End If

                        Case tab_DigitalComp.Name


                            If chk_DigitalComparatorsLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_Generic_ADCs_ComparatorThresholds", "")
                            End If

                        Case TabInterlock_Configuration.Name

                            If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ZFCModuleInterlocks", "")
                            End If

                        Case TabController_Configuration.Name

                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_PI_Controller_Values", "")
                            End If


                    End Select

                End If

            Else
                iSkipTimerExecutionCounter += 1
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows the USI number, module number and SPI channel of each listed load-switch SPI
    ''' extension, in list order, in an info message. With an empty list the loop runs zero times
    ''' and only the heading line is shown.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim aaa As Integer
        Dim strTextForMsgBox As String = String.Empty

        aaa = ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.Count

        If aaa <> -1 Then

            Dim lstSortedList = From elem In ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode
                                Order By elem.iSPIChNr

            For x As Integer = 0 To aaa - 1
                strTextForMsgBox += "USI number :" & ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode(x).iUSINr &
                    vbCrLf & "Module Number :" & ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode(x).iModuleNr &
                    vbCrLf & "On SPI CH Nr. :" & ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode(x).iSPIChNr & vbCrLf & "--------------------------------" & vbCrLf
            Next

            ShowMessage.ShowMessage.ShowMsg("There are the following SPI IO Extensions configured as LoadSwitch:" + vbCrLf & strTextForMsgBox, ShowMessage.ShowMsgImage.Info)
        End If

    End Sub

#End Region

End Class
End Namespace
