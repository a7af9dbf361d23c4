' Drives the live-view, threshold and serial-number controls of the module test form for the
' module at strctModulePosition. Live-view check boxes recolour themselves; turning one off resets
' its measurement labels to placeholders, or pushes the state into 18 child controls. Temperature
' and tolerance inputs are normalised by mod_Strings_CheckAndFormatValue, but only after
' bFormCompletelyLoaded is True. The write button packs the three temperature thresholds into a
' hex payload and queues a "WR" request through mod_Events_WriteIntoUSBSendBuffer. The read button
' queues an "RD" request with no payload, and other buttons copy read serial numbers into the
' expected fields or onto the clipboard.
Imports System.Windows.Forms

Imports System.Runtime.InteropServices.Marshal

Namespace Power_Config_Advanced
Partial Friend Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ' Form variables

    Private Sub chk_LiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged, chk_EnvironmentLiveView.CheckedChanged
        ' Shared by the water-flow and environment check boxes, so the sender is cast to find out
        ' which one changed; the cast assumes only CheckBox controls are wired to this handler.
        Dim chk_LiveView As CheckBox = sender

        If (chk_LiveView.Checked = True) Then
            chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_LiveView.Text = "Live View Enabled"
        Else
            chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_LiveView.Text = "Live View Disabled"
        End If

        ' Only turning off the environment live view clears labels; turning off water-flow live
        ' view changes only the colour and text of its check box.
        If (chk_LiveView.Name = "chk_EnvironmentLiveView") And (chk_LiveView.Checked = False) Then

            ' Display - - - activemeas comparator values if live view is deactivated
            For i = 1 To 5

                ' Labels are found by name, built from a prefix and the index, so "1" to "5" give
                ' names such as lbl_ComparatorModuleMeasPosThresholdValue3. The lookup searches
                ' only the direct children of tabpg_EnvironmentData, and a missing name returns
                ' Nothing, which makes the .Text access throw.
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & i.ToString("0")), Label).Text = "- - -"
                ' Measured-value labels get the grey background, while the set-value labels below
                ' go back to white.
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & i.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & i.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & i.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)

                ' There are five positive-threshold channels but only four negative ones, so index
                ' 5 skips the negative labels.
                If i < 5 Then

                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & i.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & i.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & i.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & i.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)

                End If

                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & i.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & i.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & i.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & i.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)

            Next

            ' Serial number and status flag labels go back to the same "- - -" placeholder on grey
            ' as the comparator labels.
            lbl_ExtensionModuleReadSN.Text = "- - -"
            lbl_ExtensionModuleReadSN.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ReadSN.Text = "- - -"
            lbl_ReadSN.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PowerSupplyStatus.Text = "- - -"
            lbl_PowerSupplyStatus.BackColor = Color.FromArgb(224, 224, 224)
            lbl_NoInterlock.Text = "- - -"
            lbl_NoInterlock.BackColor = Color.FromArgb(224, 224, 224)
            lbl_CheckSum.Text = "- - -"
            lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ControllerEnable.Text = "- - -"
            lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
            lbl_CrowbarFiringSig.Text = "- - -"
            lbl_CrowbarFiringSig.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleReady.Text = "- - -"
            lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224)
            lbl_USIInHighspeed.Text = "- - -"
            lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_MainContactorClosed.Text = "- - -"
            lbl_MainContactorClosed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ExtControllerLock.Text = "- - -"
            lbl_ExtControllerLock.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PSSActive.Text = "- - -"
            lbl_PSSActive.BackColor = Color.FromArgb(224, 224, 224)

            ' Supply-voltage labels, and the temperature labels after them, are blanked to an
            ' empty string rather than "- - -", but they get the same grey background.
            lbl_ModuleDigitalPowerPos1_2V.Text = ""
            lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos2_5V.Text = ""
            lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos3_3V.Text = ""
            lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos5_0V.Text = ""
            lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerPos12_0V.Text = ""
            lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerNeg12_0V.Text = ""
            lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerPos2_75V.Text = ""
            lbl_ModuleAnalogPowerPos2_75V.BackColor = Color.FromArgb(224, 224, 224)

            lbl_RegulatorTemperatureValue.Text = ""
            lbl_RegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_FPGATemperatureValue.Text = ""
            lbl_FPGATemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_EnvironmentTemperatureValue.Text = ""
            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

        End If
    End Sub

    ''' <summary>
    ''' Shared by the three temperature threshold boxes; each edit is re-checked and rewritten with
    ''' a "°C" suffix.
    ''' </summary>
    Private Sub tbo_xxxTemperatureValueThreshold_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_EnvironmentTemperatureValueThreshold.TextChanged, tbo_FPGATemperatureValueThreshold.TextChanged, tbo_RegulatorTemperatureValueThreshold.TextChanged

        Dim tbo_xxxTemperatureValueThreshold As System.Windows.Forms.TextBox
        Dim sControlNameWithoutTbo As String
        Dim sStringWithoutTbox As String
        Dim sResult As String

        tbo_xxxTemperatureValueThreshold = sender
        ' Drops the first four characters of the control name (the "tbo_" prefix), so
        ' tbo_FPGATemperatureValueThreshold yields "FPGATemperatureValueThreshold" for the message
        ' text and as an argument.
        sControlNameWithoutTbo = mod_Functions_StringRight(tbo_xxxTemperatureValueThreshold.Name, tbo_xxxTemperatureValueThreshold.Name.Length - 4)

        ' Removes every run of non-digit characters, so "85°C" becomes "85". A minus sign or
        ' decimal point is removed too, so "-5.5" becomes "55".
        sStringWithoutTbox = System.Text.RegularExpressions.Regex.Replace(tbo_xxxTemperatureValueThreshold.Text, "[^\d]+", String.Empty)

        ' Skips validation while the form is still loading, so initial Text assignments do not
        ' trigger checks or messages.
        If bFormCompletelyLoaded = True Then

            ' The limits 127 and 0, the unit "°C" and the format "00" are passed to the shared
            ' check routine together with a message fragment naming the control.
            sResult = mod_Strings_CheckAndFormatValue(sStringWithoutTbox, 127, 0, "The """ & sControlNameWithoutTbo & """ must not", "°C", "00", sControlNameWithoutTbo, False)

            ' Assigning Text raises TextChanged again on this same box; the digit filter strips
            ' the new "°C" suffix, so the second pass re-checks only the number.
            tbo_xxxTemperatureValueThreshold.Text = sResult & "°C"

        End If

    End Sub

    ''' <summary>
    ''' The add-configuration check box is enabled only after a threshold write has been queued.
    ''' </summary>
    Private Sub btn_WriteTemperatureThresholds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteTemperatureThresholds.Click

        Call WriteFSP054_ModuleTemperaturesComparationThresholds()
        chk_AddConfigurationToParameters.Enabled = True

    End Sub

    Private Sub WriteFSP054_ModuleTemperaturesComparationThresholds()

        Dim sEnvironmentData As String
        Dim sFPGAData As String
        Dim sRegulatorData As String

        ' Each threshold becomes a two-digit uppercase hex byte: "85°C" gives "85", then 85, then
        ' "55"; 127 gives "7F".
        sEnvironmentData = CInt(mod_Convert_StringToDouble(System.Text.RegularExpressions.Regex.Replace(tbo_EnvironmentTemperatureValueThreshold.Text, "[^\d]+", String.Empty))).ToString("X2")
        sFPGAData = CInt(mod_Convert_StringToDouble(System.Text.RegularExpressions.Regex.Replace(tbo_FPGATemperatureValueThreshold.Text, "[^\d]+", String.Empty))).ToString("X2")
        sRegulatorData = CInt(mod_Convert_StringToDouble(System.Text.RegularExpressions.Regex.Replace(tbo_RegulatorTemperatureValueThreshold.Text, "[^\d]+", String.Empty))).ToString("X2")

        ' The payload order is environment, FPGA, regulator: thresholds of 85, 100 and 70 send
        ' "556446". The request is addressed by USI number and module number.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", sEnvironmentData & sFPGAData & sRegulatorData)

    End Sub


    Private Sub btn_ReadTemperatureThresholds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadTemperatureThresholds.Click

        ' A read request uses the same register name as the write but sends an empty payload.
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", "")

    End Sub

    ''' <summary>
    ''' Has no parameters, which VB allows for event handlers, and is wired to a single check box.
    ''' Both branches set the same 18 child controls, so adding a control means adding it to each
    ''' list.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged

        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"

            MuxControlSetValueC1.pbLiveViewEnabled = True
            MuxControlActualValueC1.pbLiveViewEnabled = True
            MuxControlSetValueC2.pbLiveViewEnabled = True
            MuxControlActualValueC2.pbLiveViewEnabled = True
            MuxControlSetValueC3.pbLiveViewEnabled = True
            MuxControlActualValueC3.pbLiveViewEnabled = True
            DifferenceMultiplierControlC1.pbLiveViewEnabled = True
            DifferenceMultiplierControlC2.pbLiveViewEnabled = True
            DifferenceMultiplierControlC3.pbLiveViewEnabled = True
            PiControllerControl1.pbLiveViewEnabled = True
            PiControllerControl2.pbLiveViewEnabled = True
            PiControllerControl3.pbLiveViewEnabled = True
            MuxControlSetValuePWM1.pbLiveViewEnabled = True
            MuxControlSetValuePWM2.pbLiveViewEnabled = True
            MuxControlSetValuePWM3.pbLiveViewEnabled = True
            UdCorrectionControlC1.pbLiveViewEnabled = True
            UdCorrectionControlC2.pbLiveViewEnabled = True
            UdCorrectionControlC3.pbLiveViewEnabled = True

        Else

            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"

            MuxControlSetValueC1.pbLiveViewEnabled = False
            MuxControlActualValueC1.pbLiveViewEnabled = False
            MuxControlSetValueC2.pbLiveViewEnabled = False
            MuxControlActualValueC2.pbLiveViewEnabled = False
            MuxControlSetValueC3.pbLiveViewEnabled = False
            MuxControlActualValueC3.pbLiveViewEnabled = False
            DifferenceMultiplierControlC1.pbLiveViewEnabled = False
            DifferenceMultiplierControlC2.pbLiveViewEnabled = False
            DifferenceMultiplierControlC3.pbLiveViewEnabled = False
            PiControllerControl1.pbLiveViewEnabled = False
            PiControllerControl2.pbLiveViewEnabled = False
            PiControllerControl3.pbLiveViewEnabled = False
            MuxControlSetValuePWM1.pbLiveViewEnabled = False
            MuxControlSetValuePWM2.pbLiveViewEnabled = False
            MuxControlSetValuePWM3.pbLiveViewEnabled = False
            UdCorrectionControlC1.pbLiveViewEnabled = False
            UdCorrectionControlC2.pbLiveViewEnabled = False
            UdCorrectionControlC3.pbLiveViewEnabled = False

            ' When live view is off, these three scaled ADC labels would otherwise keep their last
            ' values, so they are reset to the placeholder.
            lbl_ActValueSPICH4ADCScaled2.Text = "- - -"
            lbl_ActValueSPICH4ADCScaled3.Text = "- - -"
            lbl_ActValueSPICH4ADCScaled4.Text = "- - -"

        End If

        ' Runs in both branches after every pbLiveViewEnabled flag has been set, so each child
        ' control runs this call with its new flag already in place.
        MuxControlSetValueC1.chk_ExpandControl_DoWork()
        MuxControlActualValueC1.chk_ExpandControl_DoWork()
        MuxControlSetValueC2.chk_ExpandControl_DoWork()
        MuxControlActualValueC2.chk_ExpandControl_DoWork()
        MuxControlSetValueC3.chk_ExpandControl_DoWork()
        MuxControlActualValueC3.chk_ExpandControl_DoWork()
        DifferenceMultiplierControlC1.chk_ExpandControl_DoWork()
        DifferenceMultiplierControlC2.chk_ExpandControl_DoWork()
        DifferenceMultiplierControlC3.chk_ExpandControl_DoWork()
        PiControllerControl1.chk_ExpandControl_DoWork()
        PiControllerControl2.chk_ExpandControl_DoWork()
        PiControllerControl3.chk_ExpandControl_DoWork()
        MuxControlSetValuePWM1.chk_ExpandControl_DoWork()
        MuxControlSetValuePWM2.chk_ExpandControl_DoWork()
        MuxControlSetValuePWM3.chk_ExpandControl_DoWork()
        UdCorrectionControlC1.chk_ExpandControl_DoWork()
        UdCorrectionControlC2.chk_ExpandControl_DoWork()
        UdCorrectionControlC3.chk_ExpandControl_DoWork()

    End Sub

    ''' <summary>
    ''' Validates on Leave rather than on each keystroke, so partial input is not reformatted while
    ''' the user types.
    ''' </summary>
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave

        Dim sControlNameWithoutTbo As String
        Dim sResult As String

        sControlNameWithoutTbo = mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)

        If bFormCompletelyLoaded = True Then

            ' The raw text is passed unfiltered, with limits 1000 and 0, the unit "mV" and the
            ' format "0". Unlike the temperature boxes, no unit suffix is added to the result.
            sResult = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & sControlNameWithoutTbo & """ value must not", "mV", "0", sControlNameWithoutTbo, False)

            tbo_FieldToleranceBand.Text = sResult

        End If

    End Sub

    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click

        ' Copies whatever the read labels show, so with environment live view off the expected
        ' fields receive "- - -".
        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedModule_SN.Text = lbl_ReadSN.Text

    End Sub

    ''' <summary>
    ''' Builds a text report for the clipboard: an "ICM Module S/N:" line and an "Ext Module S/N:"
    ''' line, each ending in CRLF, then an "MDS ---------" header followed by the module's MDS text.
    ''' </summary>
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click

        Dim sBuilder As String

        sBuilder = String.Empty

        ' Add the module serial numbers
        sBuilder = "ICM Module S/N: " & lbl_ReadSN.Text & vbCrLf
        sBuilder = sBuilder & "Ext Module S/N: " & lbl_ExtensionModuleReadSN.Text & vbCrLf

        ' Add the module MDS
        sBuilder = sBuilder & "MDS --------- " & vbCrLf
        ' The MDS text comes from the shared generator for this module's USI and module numbers.
        sBuilder = sBuilder & mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        ' Put text into Clipboard
        My.Computer.Clipboard.SetText(sBuilder)

    End Sub

    ''' <summary>
    ''' Checked means the configuration is added, shown in green; unchecked is shown in yellow
    ''' rather than the coral used by the live-view boxes.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged

        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If

        ' Mark the Tab header and the Tree item to remember user
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

End Class
End Namespace
