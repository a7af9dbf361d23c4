' Event handlers for the environment-data tab of the ICMIII module form. The live-view toggle
' clears every readout label when switched off. Leave handlers pass text-box input through
' mod_Strings_CheckAndFormatValue with fixed bounds and formats. Buttons copy the read serial
' numbers into the expected fields or to the clipboard, queue read requests, or start the ADC
' write. Every module-addressed call uses the shared strctModulePosition (USI number and module
' number), so commands and UI updates go to the module this form is showing.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "'Controls' Events"
    ''' <summary>
    ''' Only the unchecked branch touches the readouts. It resets each live value to a neutral
    ''' placeholder so stale measurements are not left on screen. Each label is found by name in
    ''' tabpg_EnvironmentData.Controls, whose string indexer searches only that page's direct
    ''' children and returns Nothing for an unknown name. Every generated name must therefore exist
    ''' directly on the tab page, or the following .Text access throws a NullReferenceException.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged

        If DirectCast(sender, CheckBox).Checked Then
            DirectCast(sender, CheckBox).BackColor = ProjectWideConstants.cColorLightGreen
            DirectCast(sender, CheckBox).Text = "Live View Enabled"
        Else
            DirectCast(sender, CheckBox).BackColor = ProjectWideConstants.cColorLightCoral
            DirectCast(sender, CheckBox).Text = "Live View Disabled"
            ' Positive-threshold, direct and filtered labels exist for indices 1 to 5, but the
            ' negative-threshold and compensated-averaged labels only go up to 4. For example, i =
            ' 5 builds "lbl_ComparatorModuleMeasPosThresholdValue5" and skips the If block.
            For i As Integer = 1 To 5
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & i.ToString("0")), Label).Text = "- - -"
                ' Measured-value labels get grey (224,224,224), while set-value labels get white
                ' (255,255,255).
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & i.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & i.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & i.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
                If i < 5 Then
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & i.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & i.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & i.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & i.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & i.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & i.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                End If
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & i.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & i.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & i.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & i.ToString("0")), Label).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            Next i
            lbl_ExtensionModuleReadSN.Text = "- - -"
            lbl_ExtensionModuleReadSN.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ICMReadSN.Text = "- - -"
            lbl_ICMReadSN.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_PowerSupplyStatus.Text = "- - -"
            lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_NoInterlock.Text = "- - -"
            lbl_NoInterlock.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_CheckSum.Text = "- - -"
            lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ControllerEnable.Text = "- - -"
            lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ModuleReady.Text = "- - -"
            lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_USIInHighspeed.Text = "- - -"
            lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_MainContactorClosed.Text = "- - -"
            lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ExtControllerLock.Text = "- - -"
            lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_PSSActive.Text = "- - -"
            lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            ' The supply-rail labels are blanked to an empty string instead of the "- - -"
            ' placeholder the other readouts use, though they still get the same grey background.
            lbl_ModuleDigitalPowerPos1_2V.Text = ""
            lbl_ModuleDigitalPowerPos1_2V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos2_5V.Text = ""
            lbl_ModuleDigitalPowerPos2_5V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos3_3V.Text = ""
            lbl_ModuleDigitalPowerPos3_3V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos5_0V.Text = ""
            lbl_ModuleDigitalPowerPos5_0V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerPos12_0V.Text = ""
            lbl_ModuleAnalogPowerPos12_0V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerNeg12_0V.Text = ""
            lbl_ModuleAnalogPowerNeg12_0V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerPos2_75V.Text = ""
            lbl_ModuleAnalogPowerPos2_75V.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        End If
    End Sub
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        ' Takes the rightmost Length-4 characters to drop the "tbo_" prefix.
        ' "tbo_FieldToleranceBand" (22 chars) keeps 18 and gives "FieldToleranceBand", which is
        ' used in the message text.
        Dim strControlName As String = mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)
        ' Validation is skipped until bFormCompletelyLoaded is True. Leaving this box before the
        ' form has finished loading keeps whatever text it has. The call passes the bounds 1000.0
        ' and 0, the unit "mV" and the integer format "0".
        If bFormCompletelyLoaded = True Then
            tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000.0, 0, "The """ & strControlName & """ value must not", "mV", "0", strControlName, False)
        End If
    End Sub
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        ' The label texts are copied verbatim. With live view off they hold "- - -", and that
        ' placeholder is what ends up in the expected fields.
        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedICM_SN.Text = lbl_ICMReadSN.Text
    End Sub
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim str_ClipboardText As String = String.Empty

        ' The clipboard text has two serial-number lines and a separator line, followed by the MDS
        ' text generated for the current USI and module number.
        str_ClipboardText = "ICM Module S/N: " & lbl_ICMReadSN.Text & vbNewLine
        str_ClipboardText &= "Ext Module S/N: " & lbl_ExtensionModuleReadSN.Text & vbNewLine
        str_ClipboardText &= "MDS --------- " & vbNewLine
        str_ClipboardText &= mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        My.Computer.Clipboard.SetText(str_ClipboardText)
    End Sub
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If
        ' Besides restyling the check box, this passes the checked state to the main form so it
        ' can recolor the tool-strip item for this same USI and module.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    Private Sub btn_WriteOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteOnBoardADCUserOffsetGain.Click
        ' Delegates entirely to WriteICMOnBoardADC_Cfg. The per-channel boxes are only
        ' range-checked by the Leave handlers below.
        WriteICMOnBoardADC_Cfg()
    End Sub

    Private Sub btn_ReadOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadOnBoardADCUserOffsetGain.Click
        ' Calls mod_Events_WriteIntoUSBSendBuffer twice with command "RD" and an empty value
        ' argument, addressed to this module, requesting the offset first and then the gain. This
        ' handler does not update any text boxes itself.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", "")
    End Sub

    Private Sub tbo_OnBoardADC_UserGainCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserGainCH1.Leave, tbo_OnBoardADC_UserGainCH2.Leave, tbo_OnBoardADC_UserGainCH3.Leave, tbo_OnBoardADC_UserGainCH4.Leave
        ' One handler serves CH1 to CH4 through its Handles list, and sender identifies the box.
        ' For example, "tbo_OnBoardADC_UserGainCH3" becomes "OnBoardADC_UserGainCH3". The call
        ' passes the bounds 3.9 and 0 with the four-decimal format "0.0000" and no unit.
        Dim strControlName As String = mod_Functions_StringRight(CType(sender, TextBox).Name, CType(sender, TextBox).Name.Length - 4)
        CType(sender, TextBox).Text = mod_Strings_CheckAndFormatValue(CType(sender, TextBox).Text, 3.9, 0, "The """ & strControlName & """ must not", "", "0.0000", strControlName, False)
    End Sub

    Private Sub tbo_OnBoardADC_UserOffsetCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserOffsetCH1.Leave, tbo_OnBoardADC_UserOffsetCH2.Leave, tbo_OnBoardADC_UserOffsetCH3.Leave, tbo_OnBoardADC_UserOffsetCH4.Leave
        ' Same pattern as the gain handler, but with symmetric bounds of 5.5 and -5.5. Unlike the
        ' field tolerance box, neither ADC handler checks bFormCompletelyLoaded, so they also run
        ' during loading.
        Dim strControlName As String = mod_Functions_StringRight(CType(sender, TextBox).Name, CType(sender, TextBox).Name.Length - 4)
        CType(sender, TextBox).Text = mod_Strings_CheckAndFormatValue(CType(sender, TextBox).Text, 5.5, -5.5, "The """ & strControlName & """ must not", "", "0.0000", strControlName, False)
    End Sub

#End Region

End Class
End Namespace
