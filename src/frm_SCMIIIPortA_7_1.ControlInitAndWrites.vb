' Sets up and drives the configuration form of one module, which every write addresses through
' strctModulePosition (its USI number and module number). InitAllControls gives the embedded
' multiplexer, controller, adder and interlock controls their captions and collapsed state. The
' Write methods read those controls and text boxes, encode the values as hex strings and queue
' "WR" commands through mod_Events_WriteIntoUSBSendBuffer; the order of concatenation fixes each
' field's position in the payload. Event handlers keep check box captions and colours in step and
' range-check text boxes when focus leaves them. A timer queues "RD" requests for the visible tab
' and repaints its labels and interlock list.
Imports System.Math
Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives every embedded control its caption and starting view. Most controls are collapsed by
    ''' setting pbchk_ExpandControl to False. The multiplexers on the controller paths show both the
    ''' expand button and the inverted-output check box, while the high-speed and board-to-board
    ''' multiplexers show neither. Captions are display text only and several repeat across groups.
    ''' The write methods refer to the controls by field name, so a caption can change without
    ''' moving any payload field.
    ''' </summary>
    Private Sub InitAllControls()
        ' The set-value and actual-value multiplexers of both controllers get the same visibility
        ' settings and differ only in caption.
        With MuxControlController1SetValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Controller 1"
        End With

        With MuxControlController1ActualValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Controller 1"
        End With

        With MuxControlController2SetValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Controller 2"
        End With

        With MuxControlController2ActualValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Controller 2"
        End With

        ' Both PI controllers start with the static output comparator disabled and the expert-mode
        ' check box hidden.
        With PiController1Control
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .pbchk_ExpandControl = False
        End With
        With PiController2Control
            .psControlName = "PI Controller 2"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .pbchk_ExpandControl = False
        End With

        ' The difference multipliers keep their designer captions; only their collapsed state is
        ' set here.
        With DifferenceMultiplierController1
            .pbchk_ExpandControl = False
        End With

        With DifferenceMultiplierController2
            .pbchk_ExpandControl = False
        End With

        With TimingVoltageControl
            .pbchk_ExpandControl = False
            .psControlName = "Timing Offset"
        End With

        ' Each controller has two adders, and each adder has two input multiplexers. The adders
        ' and their input multiplexers are set up in turn, with captions naming controller, adder
        ' and input.
        With Adder1Controller1Control
            .pbchk_ExpandControl = False
            .psControlName = "Controller 1 Adder 1"
        End With
        With Adder2Controller1Control
            .pbchk_ExpandControl = False
            .psControlName = "Controller 1 Adder 2"
        End With
        With MuxControlController1Adder1Mux1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.1 Adder 1 In 1"
        End With
        With MuxControlController1Adder1Mux2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.1 Adder 1 In 2"
        End With

        With MuxControlController1Adder2Mux1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.1 Adder 2 In 1"
        End With
        With MuxControlController1Adder2Mux2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.1 Adder 2 In 2"
        End With

        With Adder1Controller2Control
            .pbchk_ExpandControl = False
            .psControlName = "Controller 2 Adder 1"
        End With
        With Adder2Controller2Control
            .pbchk_ExpandControl = False
            .psControlName = "Controller 2 Adder 2"
        End With

        With MuxControlController2Adder1Mux1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.2 Adder 1 In 1"
        End With
        With MuxControlController2Adder1Mux2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.2 Adder 1 In 2"
        End With

        With MuxControlController2Adder2Mux1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.2 Adder 2 In 1"
        End With
        With MuxControlController2Adder2Mux2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.2 Adder 2 In 2"
        End With

        ' pbSyncEdgeMux is switched off for the static converter control before the form is used.
        With StaticConverterControl1
            .psControlName = "Static Converter Control"
            .pbchk_ExpandControl = False
            .pbSyncEdgeMux = False
        End With

        ' Unchecked means external sync. Text and colour are set directly here because assigning
        ' False to a box that is already unchecked raises no CheckedChanged, so
        ' SourceThreePhaseSync_CheckedChanged would not label it.
        With chk_SourceThreePhaseSync
            .Checked = False
            .Text = "External Three-Phase-Sync"
            .BackColor = ProjectWideConstants.cColorLightGreen
        End With

        ' The interlock list uses the new interlock model. It shows the main contactor, PSS and
        ' external-controller-lock bit selectors, whose three bit numbers
        ' WriteFSP064_InterlockSelectMUX sends, and hides the module-controller-lock selector.
        With InterlocklistControl
            .pbchk_NewInterlockModel_Checked = True
            .pbchk_NewInterlockModel_Visible = True

            .pbcbo_PSSInterlockBit_Visible = True
            .pbcbo_MainContactorInterlockBit_Visible = True
            .pbcbo_ExternalControllerLockInterlockBit_Visible = True
            .pbcbo_ModuleControllerLockInterlockBit_Visible = False
            ' The list allows one trip line.
            .piMaxNumberOfTripLines = 1
        End With

        ' The four DAC multiplexers keep the inverted-output check box but get no expand button.
        ' WriteDAC_Settings packs the check box states into the first field of the FSP110 payload.
        With MuxControlDAC1
            .pbInvertedOutputCheckBoxVisible = True
        End With

        With MuxControlDAC2
            .pbInvertedOutputCheckBoxVisible = True
        End With

        With MuxControlDAC3
            .pbInvertedOutputCheckBoxVisible = True
        End With
        With MuxControlDAC4
            .pbInvertedOutputCheckBoxVisible = True
        End With

        ' The expand buttons of the four DAC multiplexers are hidden in a second pass over the
        ' same controls.
        With MuxControlDAC1
            .pbExpandControlButtonVisible = False
        End With

        With MuxControlDAC2
            .pbExpandControlButtonVisible = False
        End With

        With MuxControlDAC3
            .pbExpandControlButtonVisible = False
        End With
        With MuxControlDAC4
            .pbExpandControlButtonVisible = False
        End With

        ' The high-speed input, return-channel, output and board-to-board multiplexers are all set
        ' up alike: no expand button, collapsed, and no inverted-output check box.
        ' WriteHighSpeedParam sends their selected indices.
        With HighspeedInputMuxControl1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Input A"
        End With

        With HighspeedInputMuxControl2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Input B"

        End With

        With HighspeedInputMuxControl3
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Input C"
        End With

        With HighspeedInputMuxControl4
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Input D"
        End With

        ' The two return-channel pre-multiplexers form the last two fields of the FSP113 payload,
        ' after the four output multiplexers.
        With HighSpeedReturnChannelPreMuxOut1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX A"
        End With

        With HighSpeedReturnChannelPreMuxOut2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX B"
        End With

        ' Output multiplexers 3 and 4 carry the captions USI 5 and USI 6. The caption does not
        ' change which payload slot each control fills, because WriteHighSpeedParam uses the
        ' control numbers.
        With HighspeedOutputMuxControl1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Out USI 1"
        End With

        With HighspeedOutputMuxControl2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Out USI 2"
        End With

        With HighspeedOutputMuxControl3
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Out USI 5"
        End With

        With HighspeedOutputMuxControl4
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Out USI 6"
        End With

        ' The slave-to-master and master-to-slave groups each hold two ADC multiplexers and four
        ' word multiplexers, with the same captions in both directions.
        With BtB_ADCSlaveToMasterMuxControl1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX A"
        End With

        With BtB_ADCSlaveToMasterMuxControl2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX B"
        End With

        With BtB_SlaveToMasterMuxControl1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Highword USI 5"
        End With

        With BtB_SlaveToMasterMuxControl2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Lowword USI 5"
        End With

        With BtB_SlaveToMasterMuxControl3
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Highword USI 6"
        End With

        With BtB_SlaveToMasterMuxControl4
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Lowword USI 6"
        End With

        With BtB_ADCMasterToSlaveMuxControl1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX A"
        End With

        With BtB_ADCMasterToSlaveMuxControl2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX B"
        End With

        With BtB_MasterToSlaveMuxControl1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Highword USI 5"
        End With

        With BtB_MasterToSlaveMuxControl2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Lowword USI 5"
        End With

        With BtB_MasterToSlaveMuxControl3
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Highword USI 6"
        End With

        With BtB_MasterToSlaveMuxControl4
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "BtB Lowword USI 6"
        End With
    End Sub


    ''' <summary>
    ''' Queues the three interlock bit numbers chosen in the interlock list as one payload of six
    ''' hex digits, two per number: main contactor, then PSS, then external controller lock. Each
    ''' number passes through mod_Functions_CheckSmallerZero before it is formatted.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP064_InterlockSelectMUX", _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Builds three masks from the per-interlock flags held by the interlock list control and
    ''' queues them in one FSP011 write. The two capture masks are built from inverted flags, so a
    ''' set bit there marks an interlock whose capture is off. The conditional-enable mask takes its
    ''' flag unchanged.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' The three accumulators start at zero as VB locals do, and each loop pass adds only the
        ' contribution for bit liIndex.
        Dim liDoNotCaptureInterlock As Long
        Dim liCaptureMemorizedInterlock As Long
        Dim liInterlockConditionallyEnabled As Long


        ' Interlock bits 0 to 39 are read one at a time. The bit index must be set before
        ' ReadInterlockDataFromInterlockList, because the following flags come from whichever bit
        ' the list control currently points at.
        For liIndex As Integer = 0 To 39
            InterlocklistControl.piInterlockBitIndex = liIndex
            ' The flags used below come from the bit selected on the line above. The -1 argument
            ' is passed to the list control as it stands.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' Each interlock contributes only to its own bit position, so adding here works like
            ' setting that bit in the mask.
            liDoNotCaptureInterlock = liDoNotCaptureInterlock + mod_Functions_GenerateBitValue(liIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            liCaptureMemorizedInterlock = liCaptureMemorizedInterlock + mod_Functions_GenerateBitValue(liIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' Unlike the two capture masks above, this mask uses the flag without inversion.
            liInterlockConditionallyEnabled = liInterlockConditionallyEnabled + mod_Functions_GenerateBitValue(liIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next


        ' Each mask is sent as ten hex digits (40 bits, one per interlock of this version). The payload order is
        ' conditionally-enabled, then capture-memorized, then do-not-capture, which is the reverse
        ' of the order the masks are built in.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP011_ModuleInterlocksMask_n", _
                                         mod_Convert_LongToHexString(liInterlockConditionallyEnabled, 10) & _
                                         mod_Convert_LongToHexString(liCaptureMemorizedInterlock, 10) & _
                                         mod_Convert_LongToHexString(liDoNotCaptureInterlock, 10))

    End Sub

    ''' <summary>
    ''' Writes the module parameters into RAM by calling SendModuleParameters with False. Handles
    ''' binds the click event even though the method takes no event arguments, and being Friend it
    ''' can also be called from outside the form.
    ''' </summary>
    Friend Sub btn_WriteParametersIntoRAM_Click() Handles btn_WriteParametersIntoRAM.Click
        SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Updates the caption and colour of the check box. It also marks this module's entry in the
    ''' main form's direct-access tool strip, so the menu shows whether the module configuration
    ''' will be added to the parameters.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, _
                                                               ByVal e As System.EventArgs) _
                    Handles chk_AddConfigurationToParameters.CheckedChanged

        Dim lsInternalUnitStringConfiguration As String

        ' Checked is green with the "Add" caption; unchecked is yellow with the "Do not add"
        ' caption.
        With chk_AddConfigurationToParameters
            If chk_AddConfigurationToParameters.Checked Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Add SCMIII configuration to parameters"
            Else
                .BackColor = ProjectWideConstants.cColorLightYellow
                .Text = "Do not add SCMIII configuration to parameters"
            End If
        End With

        ' Each item of the main form's tool strip is tested against this module's position. Items
        ' whose name contains "Seperator" are skipped before their name is parsed.
        For Each ctrMenuControl As ToolStripItem In frm_Main.ToolStripForModuleDirectAccess.Items

            If InStr(ctrMenuControl.Name, "Seperator") = 0 Then
                ' An item name is read as the USI number before the first space, then a single
                ' digit right after that space as the module number. Both USI numbers are
                ' formatted with "00" before they are compared, so an item named "3 2…" or "03 2…"
                ' matches USI 3, module 2. Only one character is read for the module number.
                If Format(Convert.ToInt32(Strings.Left(ctrMenuControl.Name, InStr(ctrMenuControl.Name, " ") - 1)), "00") = Format(strctModulePosition.iUSINr, "00") And Convert.ToInt32(Mid(ctrMenuControl.Name, InStr(ctrMenuControl.Name, " ") + 1, 1)) = strctModulePosition.iModuleNr Then

                    'Copy the configuration to the tooltip
                    lsInternalUnitStringConfiguration = Strings.Right(ctrMenuControl.ToolTipText, Len(ctrMenuControl.ToolTipText) - InStr(ctrMenuControl.ToolTipText, vbLf))
                    ' The tooltip's first line is replaced by a status sentence and everything
                    ' after the first line feed is kept. For "old status" & vbLf & "cfg", "cfg" is
                    ' kept. With no line feed, InStr returns 0 and Right keeps the whole tooltip.
                    If chk_AddConfigurationToParameters.Checked = True Then
                        ctrMenuControl.BackColor = ProjectWideConstants.cColorLightGreen
                        ctrMenuControl.ToolTipText = "Module configuration is added to the parameters." & vbNewLine & lsInternalUnitStringConfiguration
                    Else
                        ctrMenuControl.BackColor = ProjectWideConstants.cColorLightCoral
                        ctrMenuControl.ToolTipText = "Module configuration is NOT added to the parameters." & vbNewLine & lsInternalUnitStringConfiguration
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shared Leave handler for the four time text boxes, so one range rule applies to all of them.
    ''' </summary>
    Private Sub WaitTime1Value_Leave(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                        Handles tbo_BlockingTimeForReclosing.Leave, _
                                tbo_BlockingTimeBeforeControllerEnables.Leave, _
                                tbo_ChargingTimeForTheCapacitorBank.Leave, _
                                tbo_WaitTime2Value.Leave
        Dim ltboSender As TextBox = DirectCast(sender, TextBox)

        ' The entry is passed with a maximum of 15.0, a minimum of 0.0, the unit "Sec." and the
        ' format "0", and the returned string replaces the text in the box.
        ltboSender.Text = mod_Strings_CheckAndFormatValue(ltboSender.Text, 15.0#, 0.0#, "The Time must not", _
                                                            "Sec.", "0", "Value check failed", False)

    End Sub

    ''' <summary>
    ''' Checked selects internal sync, shown in coral. Unchecked selects external sync, shown in
    ''' green, which matches the start state set in InitAllControls.
    ''' </summary>
    Private Sub SourceThreePhaseSync_CheckedChanged(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles chk_SourceThreePhaseSync.CheckedChanged
        If chk_SourceThreePhaseSync.Checked Then
            With chk_SourceThreePhaseSync
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Internal Three-Phase-Sync"
            End With
        Else
            With chk_SourceThreePhaseSync
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "External Three-Phase-Sync"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Checked defines Ext.Board D14 as RESET, shown in yellow; unchecked defines it as TriplineOK,
    ''' shown in green. Only the caption and colour change here.
    ''' </summary>
    Private Sub ExtBoardD14Mode_CheckedChanged(ByVal sender As Object, _
                                               ByVal e As System.EventArgs) Handles chk_ExtBoardD14Mode.CheckedChanged
        If chk_ExtBoardD14Mode.Checked Then
            With chk_ExtBoardD14Mode
                .BackColor = ProjectWideConstants.cColorLightYellow
                .Text = "Ext.Board D14 defined as RESET"
            End With
        Else
            With chk_ExtBoardD14Mode
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Ext.Board D14 defined as TriplineOK"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Caption and colour follow the box. Timer_Tick reads the box's Checked value to decide
    ''' whether to poll the environment values.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, _
                                                       ByVal e As System.EventArgs) _
                 Handles chk_EnvironmentLiveView.CheckedChanged
        With DirectCast(sender, CheckBox)
            If .Checked Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Queues FSP234 with an empty payload to this module after a Yes in the confirmation dialog.
    ''' Answering No sends nothing.
    ''' </summary>
    Private Sub btn_StartUSIRescan_Click(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles btn_StartUSIRescan.Click

        If ShowMessage.ShowMessage.ShowMsg("Do you really want to rescan the USI ports?", ShowMessage.ShowMsgButtons.YesNo, "Start rescan", ShowMessage.ShowMsgImage.Question) = Windows.Forms.DialogResult.Yes Then
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                             strctModulePosition.iUSINr, _
                                             strctModulePosition.iModuleNr, _
                                             "FSP234_SW_MDS", _
                                             "")
        End If

    End Sub

    ''' <summary>
    ''' Queues the four high-speed multiplexer writes in the order FSP114, FSP113, FSP115, FSP116.
    ''' Every payload lists the controls from the highest number down, so control 1's field comes
    ''' last. Each control returns its selected index as hex text, so the field widths are set by
    ''' those controls.
    ''' </summary>
    Friend Sub WriteHighSpeedParam()
        'External Analog Input Source Select

        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP114_Highspeed_SourceSelectionMultiplexer", _
                                         HighspeedInputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedInputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedInputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedInputMuxControl1.f_sMuxSelectedIndexAsHexValue)

        ' Output multiplexers 4 to 1 come first, then return-channel pre-multiplexers 2 and 1, six
        ' fields in all.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP113_Backchannel_SourceSelectionMultiplexer", _
                                         HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                         HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue & _
                                         HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue)


        ' Slave-to-master direction: word multiplexers 4 to 1, then ADC multiplexers 2 and 1.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                       strctModulePosition.iUSINr, _
                                       strctModulePosition.iModuleNr, _
                                       "FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer", _
                                       BtB_SlaveToMasterMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                       BtB_SlaveToMasterMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                       BtB_SlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                       BtB_SlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                       BtB_ADCSlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                       BtB_ADCSlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue)

        ' The master-to-slave direction uses the same field layout as FSP115, filled from the
        ' master-to-slave controls.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                   strctModulePosition.iUSINr, _
                                   strctModulePosition.iModuleNr, _
                                   "FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer", _
                                   BtB_MasterToSlaveMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                   BtB_MasterToSlaveMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                   BtB_MasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                   BtB_MasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                   BtB_ADCMasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                   BtB_ADCMasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue)

    End Sub

    ''' <summary>
    ''' Sends only the high-speed multiplexer settings; the DAC and comparator settings go through
    ''' btn_WriteModuleCfgTabParamIntoRAM_Click.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()

    End Sub

    ''' <summary>
    ''' The confirmation dialog guards the command. frm_SCMIIIPortA_7_1_ExecutePrepareForReset
    ''' queues the write; it is Friend, so other code can call it without the dialog.
    ''' </summary>
    Private Sub PrepareForReset_Click(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles btn_PrepareForReset.Click
        If ShowMessage.ShowMessage.ShowMsg("Are you sure you want to prepare the module for Reset", ShowMessage.ShowMsgButtons.YesNo, "Prepare for reset", ShowMessage.ShowMsgImage.Question) = Windows.Forms.DialogResult.Yes Then
            frm_SCMIIIPortA_7_1_ExecutePrepareForReset()
        End If

    End Sub
    Friend Sub frm_SCMIIIPortA_7_1_ExecutePrepareForReset()

        ' FSP010 with the fixed payload "5000" is the whole command; nothing on the form is read.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                              strctModulePosition.iUSINr, _
                                              strctModulePosition.iModuleNr, _
                                              "FSP010_ModuleCommands_Slave", _
                                              "5000")

    End Sub


    ''' <summary>
    ''' Shared Leave handler for the four DAC gain boxes. lsName drops the first four characters of
    ''' the control name, so tbo_DACGain_3 yields DACGain_3 for the prompt and message title.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles tbo_DACGain_4.Leave, _
                                             tbo_DACGain_3.Leave, _
                                             tbo_DACGain_2.Leave, _
                                             tbo_DACGain_1.Leave
        Dim ltxt_SENDER As TextBox

        ltxt_SENDER = DirectCast(sender, TextBox)

        Dim lsName As String = Strings.Right(ltxt_SENDER.Name, Len(ltxt_SENDER.Name) - 4)

        ' Checking is skipped until bFormCompletelyLoaded is set, so a Leave raised while the form
        ' is still loading does not test the text against dMinDACGainValue and dMaxDACGainValue.
        If bFormCompletelyLoaded Then
            ltxt_SENDER.Text = mod_Strings_CheckAndFormatValue(ltxt_SENDER.Text, _
                                                                        dMaxDACGainValue, _
                                                                        dMinDACGainValue, _
                                                                        "The " & lsName & " value must not", _
                                                                        "", _
                                                                        "0.0000", _
                                                                        "DAC " & lsName, _
                                                                        False)

        End If

    End Sub

    ''' <summary>
    ''' Follows the same scheme as the gain handler, using dMinDACOffsetValue, dMaxDACOffsetValue
    ''' and the "0.0000" format; tbo_DACOffset_1 yields the name DACOffset_1.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles tbo_DACOffset_4.Leave, _
                                            tbo_DACOffset_3.Leave, _
                                            tbo_DACOffset_1.Leave, _
                                            tbo_DACOffset_2.Leave
        Dim ltxt_SENDER As TextBox

        ltxt_SENDER = DirectCast(sender, TextBox)

        ' The name strip assumes the four-character prefix shared by all four offset boxes.
        Dim lsName As String = Strings.Right(ltxt_SENDER.Name, Len(ltxt_SENDER.Name) - 4)

        If bFormCompletelyLoaded Then
            ltxt_SENDER.Text = mod_Strings_CheckAndFormatValue(ltxt_SENDER.Text, _
                                                                        dMaxDACOffsetValue, _
                                                                        dMinDACOffsetValue, _
                                                                        "The " & lsName & " value must not", _
                                                                        "", _
                                                                        "0.0000", _
                                                                        "DAC " & lsName, _
                                                                        False)

        End If

    End Sub

    ''' <summary>
    ''' Queues two writes for the four DACs. FSP110 carries an inversion field followed by the
    ''' source multiplexer indices, and FSP111 carries gain and offset pairs. Both payloads list
    ''' DAC4 first and DAC1 last.
    ''' </summary>
    Friend Sub WriteDAC_Settings()
        Dim liInvertedDACs As Long

        ' Bits 0 to 3 hold the inverted-output flags of DAC1 to DAC4. The sum is sent as two hex
        ' digits ahead of the multiplexer indices.
        liInvertedDACs = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)


        ' After the two-digit inversion field come four multiplexer indices, DAC4 first, each as
        ' the hex text the control returns.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                       "FSP110_DACxSourceSelectionMultiplexer", _
                                        mod_Convert_LongToHexString(liInvertedDACs, 2) & _
                                        MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' Each DAC adds a six-digit gain field, equal to the entered gain times 2^22 converted by
        ' CLng. A gain of 1.0 gives 4194304, which is 400000 hex, and 0.5 gives 200000. The offset
        ' field comes from mod_Convert_DoubleToHexString, given limits of -11.0 and +11.0, 32 bits
        ' and a step of 22/(2^32-1): the 22-wide span split into 2^32-1 steps.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                        strctModulePosition.iUSINr, _
                                        strctModulePosition.iModuleNr, _
                                        "FSP111_DACGain_Offset", _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)) & _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)) & _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)) & _
                                        mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 2 ^ 22), 6) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, _
                                                                      11.0#, _
                                                                      -11.0#, _
                                                                      32, 22.0# / (2 ^ 32 - 1)))


    End Sub

    ''' <summary>
    ''' Writes the DAC source, inversion, gain and offset settings, then the signal comparator
    ''' settings.
    ''' </summary>
    Private Sub btn_WriteModuleCfgTabParamIntoRAM_Click(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles btn_WriteModuleCfgTabParamIntoRAM.Click
        ' The DAC settings are queued before the comparator settings, so the module receives them
        ' in that order.
        WriteDAC_Settings()
        WriteSignComp_Settings()
    End Sub

    ''' <summary>
    ''' Queues the signal comparator configuration in three writes: input selection, then the
    ''' difference multiplier, then the activation bit with the limits.
    ''' </summary>
    Friend Sub WriteSignComp_Settings()
        Dim dcAdditionalBitValue As Int64 = 0


        ' Here + joins two strings, so input 2's hex index comes first and input 1's last, the
        ' same highest-first order as the other multiplexer payloads.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                          "FSP104_USI_Slave_1_SignCompInputsSel", mux_SignCompInput2.f_sMuxSelectedIndexAsHexValue + mux_SignCompInput1.f_sMuxSelectedIndexAsHexValue())
        ' The multiplier is sent in its own FSP105 write, as hex text from DeltaMult_SignComp.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                        "FSP105_DifferenceCalculatorMultiplier_SigComp_USI_Slave_1", DeltaMult_SignComp.f_sMultiplierAsHexValue)

        ' Bit 0 of the settings field is the comparator-activated flag. The field is sent as two
        ' hex digits in front of the limit string that the comparator control builds.
        dcAdditionalBitValue = mod_Functions_GenerateBitValue(0, compCtrl_SignalsCompatator.pbchk_ComparatorActivated)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                        "FSP106_SigCompSettings_USI_Slave_1",
                                          mod_Convert_LongToHexString(dcAdditionalBitValue, 2) + compCtrl_SignalsCompatator.f_sFSPxxx_ComparatorLimits())
    End Sub


    ''' <summary>
    ''' Polls the module for the data shown on the selected tab and refreshes that tab. Nothing is
    ''' queued while the USB device is closed, while flash programming runs or while parameters are
    ''' being written into the send buffer, so no read request enters the buffer during those
    ''' transfers.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer100ms.Tick
        Dim iLoopCounter As Integer
        Dim iInterlockNumber As Integer

        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' Throttles polling by how full the send buffer is. Each skipped tick adds one to the
            ' counter, and polling resumes once the counter reaches the fill percentage. At 0
            ' percent every tick polls. At 30 percent the ticks counted 0 to 29 are skipped and
            ' the 31st polls.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0
                ' Requests are queued only when the form is not minimized, is the active window,
                ' and the module's attribute word has bit &H10000 set. Otherwise the tick passes
                ' without any request, and the counter has already been reset.
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then
                    ' The selected tab is matched by its Name, so only the visible tab's data are
                    ' requested.
                    Select Case Tab_Control_Select.SelectedTab.Name
                        Case TabEnvironmentData.Name
                            ' With live view off, the else branch blanks the labels to --- in
                            ' coral, so no old value stays on screen.
                            If chk_EnvironmentLiveView.Checked Then
                                ' Seven reads are queued. DecodeFSP001 and the label updates below
                                ' use the FriendClass fields as they stand; this method does not
                                ' set those fields itself.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", "")

                                ' DecodeFSP001 runs on each polled tick while live view is on,
                                ' before the labels are repainted.
                                DecodeFSP001()

                                ' Voltages are shown with two decimals and a V suffix.
                                lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") + "V"
                                lbl_ModuleDigitalPowerPos12_0V.Text = Format(FriendClass_dModuleDigitalPowerPos12_0V, "0.00") + "V"
                                lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") + "V"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") + "V"
                                lbl_ModuleAnalogPowerPos2_75V.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") + "V"

                                ' Each colour comes from mod_Functions_CheckValueSetColor with
                                ' that rail's own maximum and minimum, and coral and green are
                                ' passed in that order.
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleDigitalPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos12_0V, dMaxModuleDigitalPowerPos12_0V, dMinModuleDigitalPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                ' Temperatures are formatted with "00", so 7.4 is shown as 07°C.
                                lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") + "°C"
                                lbl_FPGATemperatureValue.Text = Format(FriendClass_dFPGATemperatureValue, "00") + "°C"
                                lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") + "°C"

                                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue, FriendClass_dMaxFPGATemperatureValue, FriendClass_dMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                                lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, FriendClass_dMaxRegulatorTemperatureValue, FriendClass_dMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                                ' The four high-speed ADC values are read from indices 1 to 4 of
                                ' FriendClass_dHS_ADC_Value.
                                lbl_HsADC1Value1.Text = Format(FriendClass_dHS_ADC_Value(1), "0.00") + "V"
                                lbl_HsADC1Value2.Text = Format(FriendClass_dHS_ADC_Value(2), "0.00") + "V"
                                lbl_HsADC2Value1.Text = Format(FriendClass_dHS_ADC_Value(3), "0.00") + "V"
                                lbl_HsADC2Value2.Text = Format(FriendClass_dHS_ADC_Value(4), "0.00") + "V"

                                ' Comparators 0 to 6 fill labels whose names end in 1 to 7. The
                                ' labels are looked up by name among the direct children of
                                ' TabEnvironmentData, so they must keep these names and stay
                                ' directly on that tab. These labels are painted green with no
                                ' range check.
                                For iLoopCounter = 0 To 6
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dPosAdjustedThresholdValue, "0.00") + "V"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dNegAdjustedThresholdValue, "0.00") + "V"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dDirectMeasuredValue, "0.00") + "V"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iLoopCounter).dFilteredMeasuredValue, "0.00") + "V"

                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                Next

                            Else

                                ' The blanked labels are the same set as in the live branch, so a
                                ' reading added to one branch needs a matching entry in the other.
                                lbl_ModuleDigitalPowerPos1_2V.Text = "---"
                                lbl_ModuleDigitalPowerPos2_5V.Text = "---"
                                lbl_ModuleDigitalPowerPos3_3V.Text = "---"
                                lbl_ModuleDigitalPowerPos5_0V.Text = "---"
                                lbl_ModuleDigitalPowerPos12_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos12_0V.Text = "---"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos2_75V.Text = "---"

                                lbl_ModuleDigitalPowerPos1_2V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleDigitalPowerPos12_0V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = ProjectWideConstants.cColorLightCoral

                                lbl_EnvironmentTemperatureValue.Text = "---"
                                lbl_FPGATemperatureValue.Text = "---"
                                lbl_RegulatorTemperatureValue.Text = "---"

                                lbl_EnvironmentTemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_FPGATemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral
                                lbl_RegulatorTemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral

                                ' Blanks the same seven comparator label rows as the live branch,
                                ' each to --- in coral.
                                For iLoopCounter = 0 To 6
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).Text = "---"

                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleDirectValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls.Item("lbl_ComparatorModuleFilterValue" + Format(iLoopCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                Next

                            End If
                        ' FSP079 and FSP089 are read only while the controller live-view box is
                        ' checked; no labels are updated here.
                        Case TabControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                            End If
                        ' Reads potentiometer values, interlock states and enables. It then copies
                        ' the stored status of each interlock into the list control and refreshes
                        ' the list once at the end.
                        Case TabInterlockConfiguration.Name
                            If Not Me.WindowState = FormWindowState.Minimized Then
                                If InterlocklistControl.pbchk_LiveView_Checked Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")

                                    ' The loop runs over every entry of FriendClass_strctInterlockData,
                                    ' 41 passes for the 40 interlocks InitInterlockListControl sets up.
                                    For iInterlockNumber = 0 To UBound(FriendClass_strctInterlockData)
                                        ' Interlocks 0 to 15 are paired with comparators. An even
                                        ' number n takes the positive threshold of comparator n/2,
                                        ' and an odd number n takes the negative threshold of
                                        ' comparator (n-1)/2, so interlock 5 shows comparator 2's
                                        ' negative threshold. Numbers from 16 up match no case,
                                        ' and the property keeps the value it was given on an
                                        ' earlier pass.
                                        Select Case iInterlockNumber
                                            Case 0, 2, 4, 6, 8, 10, 12, 14
                                                iLoopCounter = CInt(iInterlockNumber / 2)
                                                iLoopCounter = iLoopCounter
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iLoopCounter).dPosAdjustedThresholdValue
                                            Case 1, 3, 5, 7, 9, 11, 13, 15
                                                iLoopCounter = CInt((iInterlockNumber - 1) / 2)
                                                iLoopCounter = iLoopCounter
                                                InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iLoopCounter).dNegAdjustedThresholdValue
                                        End Select
                                        'get not pending status
                                        InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iInterlockNumber).bInterlockNotPending
                                        'get not memorized status
                                        InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iInterlockNumber).bInterlockNotMemorized
                                        'get armed status
                                        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iInterlockNumber).bInterlockArmedByHWJumperActualValue
                                        'set interlock bit index
                                        InterlocklistControl.piInterlockBitIndex = iInterlockNumber
                                        'set actual interlock values into interlock list
                                        InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                    Next iInterlockNumber
                                    'refresh list
                                    InterlocklistControl.RefreshInterlockList()
                                End If
                            End If
                        ' On the module configuration tab, the FSP109 signal comparator monitoring
                        ' read is gated by chk_ControllerLiveView, the same box that gates the
                        ' controller tab.
                        Case TabModuleConfiguration.Name
                            If chk_ControllerLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_SigCompMonitoring_USI_Slave_1", "")
                            End If
                    End Select
                End If
            Else
                ' Skipped ticks only count up; the counter goes back to zero on the tick that
                ' polls.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If
        End If
    End Sub


    ''' <summary>
    ''' Passes this form's Name to mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup,
    ''' which does all further work.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

End Class
End Namespace
