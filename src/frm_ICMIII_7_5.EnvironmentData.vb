' Event handlers for the environment-data tab of a module configuration form, keyed to one module
' by strctModulePosition's USI and module numbers. A live-view checkbox switches its own colour
' and caption, and when switched off it resets every measurement and status label to a neutral
' placeholder. Text boxes are validated on Leave by passing their text and numeric bounds to
' mod_Strings_CheckAndFormatValue and writing back the returned text. Buttons copy read serial
' numbers into the expected-value boxes or onto the clipboard, and queue reads of the on-board ADC
' user offset and gain into the USB send buffer.
Option Explicit On

Imports System

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    '-----------------------------------------------------------------------------------------
    ' Handles the "Live View" of the environment
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim iCounter As Integer
        Dim chk_Object As CheckBox

        ' The sender is always chk_EnvironmentLiveView, the only control this handler is wired to.
        chk_Object = sender
        If chk_Object.Checked = True Then
            chk_Object.BackColor = ProjectWideConstants.cColorLightGreen
            chk_Object.Text = "Live View Enabled"
        Else
            chk_Object.BackColor = ProjectWideConstants.cColorLightCoral
            chk_Object.Text = "Live View Disabled"
            ' Channels 1 to 5 have positive thresholds and direct and filtered values, but the
            ' negative-threshold and compensated-averaged labels exist only for channels 1 to 4,
            ' hence the inner guard. Labels are found by name among the tab page's Controls, so
            ' names must match exactly, e.g. iCounter 3 formats as "3" and gives
            ' "lbl_ComparatorModuleDirectMeasValue3".
            For iCounter = 1 To 5
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & iCounter.ToString("0")), Label).Text = "- - -"
                ' Measured values reset to grey, while threshold set values reset to white,
                ' keeping the two kinds visually distinct.
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & iCounter.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & iCounter.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & iCounter.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                If iCounter < 5 Then
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & iCounter.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & iCounter.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & iCounter.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & iCounter.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & iCounter.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & iCounter.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                End If
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & iCounter.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & iCounter.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & iCounter.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & iCounter.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
            Next iCounter
            lbl_ExtensionModuleReadSN.Text = "- - -"
            lbl_ExtensionModuleReadSN.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ICMReadSN.Text = "- - -"
            lbl_ICMReadSN.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PowerSupplyStatus.Text = "- - -"
            lbl_PowerSupplyStatus.BackColor = Color.FromArgb(224, 224, 224)
            lbl_NoInterlock.Text = "- - -"
            lbl_NoInterlock.BackColor = Color.FromArgb(224, 224, 224)
            lbl_CheckSum.Text = "- - -"
            lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ControllerEnable.Text = "- - -"
            lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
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
            ' Unlike the status labels above, which get the "- - -" placeholder, the
            ' supply-voltage labels are cleared to empty text and only greyed.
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
        End If
    End Sub

    '-----------------------------------------------------------------------------------------
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        Dim strVariableName As String

        ' Drops the first four characters of the control name to form the label used in messages,
        ' e.g. "tbo_FieldToleranceBand" becomes "FieldToleranceBand".
        strVariableName = mod_Functions.mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)
        ' Leave events that fire before the form has finished loading leave the text untouched.
        If bFormCompletelyLoaded Then
            ' Accepts whole millivolt values between 0 and 1000, formatted with "0".
            tbo_FieldToleranceBand.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & strVariableName & """ value must not", "mV", "0", strVariableName, False)
        End If
    End Sub

    '-----------------------------------------------------------------------------------------
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        ' Copies whatever the labels currently show, so with live view disabled the "- - -"
        ' placeholder is what lands in the expected serial-number boxes.
        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedICM_SN.Text = lbl_ICMReadSN.Text
    End Sub

    '-----------------------------------------------------------------------------------------
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim strCollectedString As String

        strCollectedString = String.Empty
        ' Builds a CRLF-separated block, e.g. "ICM Module S/N: <read ICM>", then "Ext Module S/N:
        ' <read ext>", then an "MDS ---------" line followed by the MDS text generated for this
        ' module's USI and module number.
        strCollectedString = "ICM Module S/N: " & lbl_ICMReadSN.Text & ControlChars.CrLf
        strCollectedString = strCollectedString & "Ext Module S/N: " & lbl_ExtensionModuleReadSN.Text & ControlChars.CrLf
        strCollectedString = strCollectedString & "MDS --------- " & ControlChars.CrLf
        strCollectedString = strCollectedString & mod_Functions.mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)
        ' Replaces the clipboard contents with the collected text.
        My.Computer.Clipboard.SetText(strCollectedString)
    End Sub

    '-----------------------------------------------------------------------------------------
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Green with an "Add" caption when checked, yellow with a "Do not add" caption when
        ' unchecked.
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If
        ' Tells the main form the new state so it can recolour the direct-access menu item for
        ' this same USI and module position.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    '-----------------------------------------------------------------------------------------
    Private Sub btn_WriteOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteOnBoardADCUserOffsetGain.Click
        ' The whole write is delegated to WriteICMOnBoardADC_Cfg.
        WriteICMOnBoardADC_Cfg()
    End Sub

    ''' <summary>
    ''' Queues two "RD" requests, offset first and then gain, each with an empty value argument, for
    ''' this module's USI and module number.
    ''' </summary>
    Private Sub btn_ReadOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadOnBoardADCUserOffsetGain.Click
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", "")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", "")
    End Sub

    ''' <summary>
    ''' Shared by the four offset boxes; the sender identifies which channel box lost focus.
    ''' </summary>
    Private Sub tbo_OnBoardADC_UserOffsetCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserOffsetCH1.Leave, tbo_OnBoardADC_UserOffsetCH2.Leave, tbo_OnBoardADC_UserOffsetCH3.Leave, tbo_OnBoardADC_UserOffsetCH4.Leave
        Dim tbo_TextBox As TextBox
        Dim strVariableName As String

        tbo_TextBox = sender
        ' Strips the "tbo_" prefix for the message text, e.g. "tbo_OnBoardADC_UserOffsetCH2"
        ' becomes "OnBoardADC_UserOffsetCH2".
        strVariableName = mod_Functions.mod_Functions_StringRight(tbo_TextBox.Name, tbo_TextBox.Name.Length - 4)
        ' Offsets are bounded by -5.5 and 5.5, have no unit and use four decimals. Unlike the
        ' tolerance-band handler, this one does not check bFormCompletelyLoaded.
        tbo_TextBox.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_TextBox.Text, 5.5, -5.5, "The """ & strVariableName & """ must not", "", "0.0000", strVariableName, False)
    End Sub
    '-----------------------------------------------------------------------------------------
    Private Sub tbo_OnBoardADC_UserGainCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserGainCH1.Leave, tbo_OnBoardADC_UserGainCH2.Leave, tbo_OnBoardADC_UserGainCH3.Leave, tbo_OnBoardADC_UserGainCH4.Leave
        Dim tbo_TextBox As TextBox
        Dim strVariableName As String

        tbo_TextBox = sender
        strVariableName = mod_Functions.mod_Functions_StringRight(tbo_TextBox.Name, tbo_TextBox.Name.Length - 4)
        ' Gains are bounded by 0 and 3.9, with four decimals and no unit, so negative gains fall
        ' outside the accepted range.
        tbo_TextBox.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_TextBox.Text, 3.9, 0, "The """ & strVariableName & """ must not", "", "0.0000", strVariableName, False)
    End Sub
End Class
End Namespace
