' Event handlers for the ICM primary controller form: they switch live view on the
' controller-chain sub-controls, check and reformat numeric text boxes when focus leaves them,
' copy the read serial numbers, update the main form's menu item for this module, and queue
' on-board ADC offset and gain reads and writes. The module address in strctModulePosition (USI
' number and module number) is shared state: it selects the target of every USB request, the MDS
' text and the main-form menu item. The pbLiveViewEnabled flags are all set first and only then is
' each control refreshed.
Imports Power_Config_Advanced.mod_Constants
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Mirrors the checkbox onto every sub-control's pbLiveViewEnabled flag and recolours the box
    ''' (light green when on, light coral when off). It then calls chk_ExpandControl_DoWork on each
    ''' control so that each one refreshes with the new flag.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chk_ControllerLiveView.CheckedChanged

        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            muxc_SetValueC1.pbLiveViewEnabled = True
            muxc_ADCSelectActualValueC1.pbLiveViewEnabled = True
            muxc_ActualValueC1.pbLiveViewEnabled = True
            muxc_SetValueC2.pbLiveViewEnabled = True
            muxc_ADCSelectActualValueC2.pbLiveViewEnabled = True
            muxc_ActualValueC2.pbLiveViewEnabled = True
            muxc_SetValueC3.pbLiveViewEnabled = True
            muxc_ADCSelectActualValueC3.pbLiveViewEnabled = True
            muxc_ActualValueC3.pbLiveViewEnabled = True
            dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = True
            dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = True
            dmc_DifferenceMultiplierControl3.pbLiveViewEnabled = True
            picc_PIController1.pbLiveViewEnabled = True
            picc_PIController2.pbLiveViewEnabled = True
            picc_PIController3.pbLiveViewEnabled = True
            muxc_Adder1Summand1.pbLiveViewEnabled = True
            muxc_Adder1Summand2.pbLiveViewEnabled = True
            muxc_Adder2Summand1.pbLiveViewEnabled = True
            muxc_Adder2Summand2.pbLiveViewEnabled = True
            mmc_Adder1.pbLiveViewEnabled = True
            mmc_Adder2.pbLiveViewEnabled = True
            udcc_UdCorrectionControl0.pbLiveViewEnabled = True
            muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = True
            muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = True
            muxc_PWMSetValue_0.pbLiveViewEnabled = True
            ' These two optional-signal selectors get False in both branches, so live view stays
            ' off for them whatever the checkbox says.
            muxc_ICM_D63_OptSigSel.pbLiveViewEnabled = False
            muxc_OptExtD14_OptSigSel.pbLiveViewEnabled = False
        Else
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
            muxc_SetValueC1.pbLiveViewEnabled = False
            muxc_ADCSelectActualValueC1.pbLiveViewEnabled = False
            muxc_ActualValueC1.pbLiveViewEnabled = False
            muxc_SetValueC2.pbLiveViewEnabled = False
            muxc_ADCSelectActualValueC2.pbLiveViewEnabled = False
            muxc_ActualValueC2.pbLiveViewEnabled = False
            muxc_SetValueC3.pbLiveViewEnabled = False
            muxc_ADCSelectActualValueC3.pbLiveViewEnabled = False
            muxc_ActualValueC3.pbLiveViewEnabled = False
            dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = False
            dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = False
            dmc_DifferenceMultiplierControl3.pbLiveViewEnabled = False
            picc_PIController1.pbLiveViewEnabled = False
            picc_PIController2.pbLiveViewEnabled = False
            picc_PIController3.pbLiveViewEnabled = False
            muxc_Adder1Summand1.pbLiveViewEnabled = False
            muxc_Adder1Summand2.pbLiveViewEnabled = False
            muxc_Adder2Summand1.pbLiveViewEnabled = False
            muxc_Adder2Summand2.pbLiveViewEnabled = False
            mmc_Adder1.pbLiveViewEnabled = False
            mmc_Adder2.pbLiveViewEnabled = False
            udcc_UdCorrectionControl0.pbLiveViewEnabled = False
            muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = False
            muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = False
            muxc_PWMSetValue_0.pbLiveViewEnabled = False
            muxc_ICM_D63_OptSigSel.pbLiveViewEnabled = False
            muxc_OptExtD14_OptSigSel.pbLiveViewEnabled = False
        End If

        ' Sets False again after the branch, so the two selectors leave this handler with live
        ' view off in every case.
        muxc_ICM_D63_OptSigSel.pbLiveViewEnabled = False
        muxc_OptExtD14_OptSigSel.pbLiveViewEnabled = False

        ' The refresh calls come only after all flags are set, so no control refreshes with a
        ' stale flag. The two selectors are refreshed too, so they redraw in the disabled state.
        muxc_SetValueC1.chk_ExpandControl_DoWork()
        muxc_ADCSelectActualValueC1.chk_ExpandControl_DoWork()
        muxc_ActualValueC1.chk_ExpandControl_DoWork()
        muxc_SetValueC2.chk_ExpandControl_DoWork()
        muxc_ADCSelectActualValueC2.chk_ExpandControl_DoWork()
        muxc_ActualValueC2.chk_ExpandControl_DoWork()
        muxc_SetValueC3.chk_ExpandControl_DoWork()
        muxc_ADCSelectActualValueC3.chk_ExpandControl_DoWork()
        muxc_ActualValueC3.chk_ExpandControl_DoWork()
        dmc_DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
        dmc_DifferenceMultiplierControl2.chk_ExpandControl_DoWork()
        dmc_DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
        picc_PIController1.chk_ExpandControl_DoWork()
        picc_PIController2.chk_ExpandControl_DoWork()
        picc_PIController3.chk_ExpandControl_DoWork()
        muxc_Adder1Summand1.chk_ExpandControl_DoWork()
        muxc_Adder1Summand2.chk_ExpandControl_DoWork()
        muxc_Adder2Summand1.chk_ExpandControl_DoWork()
        muxc_Adder2Summand2.chk_ExpandControl_DoWork()
        mmc_Adder1.chk_ExpandControl_DoWork()
        mmc_Adder2.chk_ExpandControl_DoWork()
        udcc_UdCorrectionControl0.chk_ExpandControl_DoWork()
        muxc_UdCorrection_0_CtrlValue.chk_ExpandControl_DoWork()
        muxc_UdCorrection_0_ActualValue.chk_ExpandControl_DoWork()
        muxc_PWMSetValue_0.chk_ExpandControl_DoWork()
        muxc_ICM_D63_OptSigSel.chk_ExpandControl_DoWork()
        muxc_OptExtD14_OptSigSel.chk_ExpandControl_DoWork()

    End Sub

    ''' <summary>
    ''' Validates the field tolerance band when focus leaves the box, using the box's name (minus
    ''' its prefix) as the label in messages.
    ''' </summary>
    Private Sub tbo_FieldToleranceBand_Leave() _
    Handles tbo_FieldToleranceBand.Leave

        ' Requests the rightmost Length − 4 characters. For "tbo_FieldToleranceBand" (22
        ' characters) that is 18, giving "FieldToleranceBand".
        Dim tbo_Name As String = mod_Functions.mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)

        ' Skipped until bFormCompletelyLoaded is set, so focus changes while the form is still
        ' filling do not rewrite the text. The bounds passed are 1000 and 0, with unit "mV" and
        ' format "0". The returned string replaces the entry.
        If bFormCompletelyLoaded Then tbo_FieldToleranceBand.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & tbo_Name & """ value must not", "mV", "0", tbo_Name, False)

    End Sub

    ''' <summary>
    ''' Overwrites both expected serial numbers with the values just read from the module, with no
    ''' check or confirmation.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click

        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedICM_SN.Text = lbl_ICMReadSN.Text

    End Sub

    ''' <summary>
    ''' Builds a plain-text summary: the two read serial numbers, each followed by CRLF, then an
    ''' "MDS" header line and the MDS info text for this module position.
    ''' </summary>
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() _
    Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click

        Dim sClipboardText As String = String.Empty

        sClipboardText = "ICM Module S/N: " & lbl_ICMReadSN.Text & vbCrLf
        sClipboardText = sClipboardText & "Ext Module S/N: " & lbl_ExtensionModuleReadSN.Text & vbCrLf
        sClipboardText &= "MDS --------- " & vbCrLf
        sClipboardText &= mod_Functions.mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        ' The text always contains the fixed labels, so it is never empty when handed to the
        ' clipboard.
        My.Computer.Clipboard.SetText(sClipboardText)

    End Sub

    ''' <summary>
    ''' Besides the colour and caption, this reports the new state to the main form for this
    ''' module's menu item, so the menu colour follows the checkbox.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chk_AddConfigurationToParameters.CheckedChanged

        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If

        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    ''' <summary>
    ''' Writing is handed to WriteICMOnBoardADC_Cfg, which uses the current offset and gain box
    ''' contents.
    ''' </summary>
    Private Sub btn_WriteOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_WriteOnBoardADCUserOffsetGain.Click

        WriteICMOnBoardADC_Cfg()

    End Sub

    ''' <summary>
    ''' Queues two read requests for this module: offset first, then gain. Each has an empty value
    ''' argument. The handler only fills the send buffer and does not wait for replies.
    ''' </summary>
    Private Sub btn_ReadOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_ReadOnBoardADCUserOffsetGain.Click

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", "")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", "")

    End Sub

    ''' <summary>
    ''' One handler serves all four channel gain boxes; sender is cast to a TextBox to find which
    ''' box lost focus.
    ''' </summary>
    Private Sub tbo_OnBoardADC_UserGainCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles tbo_OnBoardADC_UserGainCH1.Leave, tbo_OnBoardADC_UserGainCH2.Leave, tbo_OnBoardADC_UserGainCH3.Leave, tbo_OnBoardADC_UserGainCH4.Leave
        Dim tboUserGain As System.Windows.Forms.TextBox
        tboUserGain = DirectCast(sender, System.Windows.Forms.TextBox)

        ' The name minus its four-character prefix becomes the label, for example
        ' "OnBoardADC_UserGainCH1".
        Dim tbo_Name As String = mod_Functions.mod_Functions_StringRight(tboUserGain.Name, tboUserGain.Name.Length - 4)

        ' Gain bounds are 3.9 and 0, with no unit and format "0.0000". Unlike the tolerance band,
        ' there is no bFormCompletelyLoaded guard, so this also runs during loading.
        tboUserGain.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tboUserGain.Text, 3.9, 0, "The """ & tbo_Name & """ must not", "", "0.0000", tbo_Name, False)

    End Sub

    ''' <summary>
    ''' Same pattern as the gain handler, for the four channel offset boxes.
    ''' </summary>
    Private Sub tbo_OnBoardADC_UserOffsetCHx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles tbo_OnBoardADC_UserOffsetCH1.Leave, tbo_OnBoardADC_UserOffsetCH2.Leave, tbo_OnBoardADC_UserOffsetCH3.Leave, tbo_OnBoardADC_UserOffsetCH4.Leave
        Dim tboUserOffset As System.Windows.Forms.TextBox
        tboUserOffset = DirectCast(sender, System.Windows.Forms.TextBox)

        Dim tbo_Name As String = mod_Functions.mod_Functions_StringRight(tboUserOffset.Name, tboUserOffset.Name.Length - 4)

        ' Offset bounds are symmetric, 5.5 and −5.5, again formatted to four decimals with no
        ' unit.
        tboUserOffset.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tboUserOffset.Text, 5.5, -5.5, "The """ & tbo_Name & """ must not", "", "0.0000", tbo_Name, False)

    End Sub

End Class
End Namespace
