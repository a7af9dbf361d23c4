' Sets up one module's configuration form and turns its control settings into write requests for
' the module. Every write goes through mod_Events_WriteIntoUSBSendBuffer as "WR" plus a parameter
' name and a hex payload, addressed by the USI and module numbers in strctModulePosition.
' InitAllControls applies fixed display settings to the multiplexer, adder, PI and other user
' controls, and WriteHighSpeedParam, WriteDAC_Settings and the interlock writers read those same
' controls back to build their payloads. Event handlers recolour and relabel check boxes, validate
' text boxes when focus leaves them, and ask for confirmation before the rescan and reset
' commands.
Imports System.Math
Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_0

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies fixed captions and display flags to the form's user controls; it reads no module
    ''' data, so the parameters written later still depend on each control's own selections.
    ''' </summary>
    Private Sub InitAllControls()
        ' The four controller set/actual value multiplexers start collapsed, with the expand
        ' button and the inverted-output check box shown.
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

        ' Both PI controllers hide expert mode and turn off the static value output comparator.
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

        ' The difference multipliers only get their collapsed state here; their captions come from
        ' elsewhere.
        With DifferenceMultiplierController1
            .pbchk_ExpandControl = False
        End With

        With DifferenceMultiplierController2
            .pbchk_ExpandControl = False
        End With

        ' The timing, adder and adder input multiplexer blocks below follow the same pattern per
        ' controller: adders start collapsed with a name, and their input multiplexers also show
        ' the expand button and the inverted-output check box.
        With TimingVoltageControl
            .pbchk_ExpandControl = False
            .psControlName = "Timing Offset"
        End With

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

        ' Turns off the sync edge multiplexer on the static converter control and names it.
        With StaticConverterControl1
            .psControlName = "Static Converter Control"
            .pbchk_ExpandControl = False
            .pbSyncEdgeMux = False
        End With

        ' Sets the state and caption that SourceThreePhaseSync_CheckedChanged uses for an
        ' unchecked box, so the caption is right even when Checked was already False and no change
        ' event fires.
        With chk_SourceThreePhaseSync
            .Checked = False
            .Text = "External Three-Phase-Sync"
            .BackColor = ProjectWideConstants.cColorLightGreen
        End With

        ' Selects the new interlock model and shows the main contactor, PSS and external
        ' controller lock bit selectors. These are the three bit numbers that
        ' WriteFSP064_InterlockSelectMUX later reads back; the module controller lock selector
        ' stays hidden.
        With InterlocklistControl
            .pbchk_NewInterlockModel_Checked = True
            .pbchk_NewInterlockModel_Visible = True

            .pbcbo_PSSInterlockBit_Visible = True
            .pbcbo_MainContactorInterlockBit_Visible = True
            .pbcbo_ExternalControllerLockInterlockBit_Visible = True
            .pbcbo_ModuleControllerLockInterlockBit_Visible = False
            ' Allows one trip line in the interlock list.
            .piMaxNumberOfTripLines = 1
        End With

        ' The DAC multiplexers show the inverted-output check box because WriteDAC_Settings packs
        ' those four flags into the FSP110 payload.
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

        ' These blocks hide the expand button on the same four DAC multiplexers; together with the
        ' blocks above, each DAC multiplexer ends with the inversion box shown and no expand
        ' button.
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

        ' The high-speed input, return channel and output multiplexers hide both the expand button
        ' and the inversion box, because WriteHighSpeedParam sends only their selected index.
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

        ' The two return channel pre-multiplexers are the last two fields of the FSP113 payload.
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

        ' The board-to-board slave-to-master multiplexers feed FSP115. Their captions repeat those
        ' of the master-to-slave set below, so only the group tells them apart.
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

        ' The master-to-slave multiplexers feed FSP116 in the same field order as the
        ' slave-to-master group.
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
    ''' Sends three interlock bit numbers as one FSP064 value. The payload has two hex digits each,
    ''' in this order: main contactor, PSS, external controller lock. Each number first goes through
    ''' mod_Functions_CheckSmallerZero.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        ' The order of the three two-digit fields is the layout the module receives, so swapping
        ' the concatenation order would assign the bits to the wrong functions.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP064_InterlockSelectMUX", _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                         mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Walks all 32 interlock list entries and builds three 32-bit masks from their flags, then
    ''' sends them together. The accumulators start at zero because they are local Long variables.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim liDoNotCaptureInterlock As Long
        Dim liCaptureMemorizedInterlock As Long
        Dim liInterlockConditionallyEnabled As Long


        ' Visits each index from 0 to 31 exactly once, so each bit position contributes to each
        ' mask only once.
        For liIndex As Integer = 0 To 31
            InterlocklistControl.piInterlockBitIndex = liIndex
            ' The index must be set before the read, so that the capture and enable flags used in
            ' the next three lines belong to entry liIndex and not to the previous one.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The first two masks take the negated capture flags: an entry with pending capture
            ' off adds its bit to liDoNotCaptureInterlock.
            liDoNotCaptureInterlock = liDoNotCaptureInterlock + mod_Functions_GenerateBitValue(liIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            liCaptureMemorizedInterlock = liCaptureMemorizedInterlock + mod_Functions_GenerateBitValue(liIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' The conditional enable mask takes the flag as it is.
            liInterlockConditionallyEnabled = liInterlockConditionallyEnabled + mod_Functions_GenerateBitValue(liIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next


        ' Payload order is conditionally-enabled mask, then the memorized mask, then the
        ' do-not-capture mask, each as eight hex digits, for 24 characters in total.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, _
                                         strctModulePosition.iModuleNr, _
                                         "FSP011_ModuleInterlocksMask_n", _
                                         mod_Convert_LongToHexString(liInterlockConditionallyEnabled, 8) & _
                                         mod_Convert_LongToHexString(liCaptureMemorizedInterlock, 8) & _
                                         mod_Convert_LongToHexString(liDoNotCaptureInterlock, 8))

    End Sub

    ''' <summary>
    ''' Sends the whole parameter set with SendModuleParameters(False). It is Friend, so code
    ''' outside this form can trigger the same write as the button.
    ''' </summary>
    Friend Sub btn_WriteParametersIntoRAM_Click() Handles btn_WriteParametersIntoRAM.Click
        SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Changes the check box caption and colour, then updates the matching module entry in the main
    ''' form's direct-access tool strip so that its colour and first tooltip line show the same
    ''' choice.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, _
                                                               ByVal e As System.EventArgs) _
                    Handles chk_AddConfigurationToParameters.CheckedChanged

        Dim lsInternalUnitStringConfiguration As String

        With chk_AddConfigurationToParameters
            If chk_AddConfigurationToParameters.Checked Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Add SCMIII configuration to parameters"
            Else
                .BackColor = ProjectWideConstants.cColorLightYellow
                .Text = "Do not add SCMIII configuration to parameters"
            End If
        End With

        ' Searches every item of frm_Main.ToolStripForModuleDirectAccess for the entry whose name
        ' encodes this form's USI and module numbers.
        For Each ctrMenuControl As ToolStripItem In frm_Main.ToolStripForModuleDirectAccess.Items

            ' Items whose name contains "Seperator" are skipped before any parsing, since the name
            ' parsing below needs a number, a space and a digit.
            If InStr(ctrMenuControl.Name, "Seperator") = 0 Then
                ' The item name must start with the USI number, a space and then the module
                ' number. Both USI numbers are formatted with two digits before comparing. Only
                ' the single character after the space is read as the module number. For example,
                ' the name "3 2 ..." matches USI 3, module 2.
                If Format(Convert.ToInt32(Strings.Left(ctrMenuControl.Name, InStr(ctrMenuControl.Name, " ") - 1)), "00") = Format(strctModulePosition.iUSINr, "00") And Convert.ToInt32(Mid(ctrMenuControl.Name, InStr(ctrMenuControl.Name, " ") + 1, 1)) = strctModulePosition.iModuleNr Then

                    'Copy the configuration to the tooltip
                    lsInternalUnitStringConfiguration = Strings.Right(ctrMenuControl.ToolTipText, Len(ctrMenuControl.ToolTipText) - InStr(ctrMenuControl.ToolTipText, vbLf))
                    ' The new tooltip is one status line plus vbNewLine plus the kept text. The
                    ' next toggle cuts at that line feed again, so the status line is replaced and
                    ' never stacked.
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
    ''' Shared Leave handler for four time text boxes: the reclosing and controller-enable blocking
    ''' times, the capacitor bank charging time and wait time 2.
    ''' </summary>
    Private Sub WaitTime1Value_Leave(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                        Handles tbo_BlockingTimeForReclosing.Leave, _
                                tbo_BlockingTimeBeforeControllerEnables.Leave, _
                                tbo_ChargingTimeForTheCapacitorBank.Leave, _
                                tbo_WaitTime2Value.Leave
        Dim ltboSender As TextBox = DirectCast(sender, TextBox)

        ' Runs the typed value through mod_Strings_CheckAndFormatValue with 15.0 as upper bound
        ' and 0.0 as lower bound, the same max-then-min order used by the DAC handlers, and with
        ' unit "Sec." and format "0". The returned string replaces the text.
        ltboSender.Text = mod_Strings_CheckAndFormatValue(ltboSender.Text, 15.0#, 0.0#, "The Time must not", _
                                                            "Sec.", "0", "Value check failed", False)

    End Sub

    ''' <summary>
    ''' A checked box means internal sync (coral); an unchecked box means external sync (green),
    ''' matching the initial state set in InitAllControls.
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
    ''' A checked box defines external board input D14 as RESET (yellow); an unchecked box defines
    ''' it as TriplineOK (green).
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
    ''' Only changes the look of the live view check box; nothing is sent to the module here.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, _
                                                       ByVal e As System.EventArgs) _
                 Handles chk_EnvironmentLiveView.CheckedChanged
        ' Works on the sender, so the handler stays correct if more check boxes are added to its
        ' Handles list.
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
    ''' Asks for confirmation first; the rescan request is sent only when the user answers Yes.
    ''' </summary>
    Private Sub btn_StartUSIRescan_Click(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles btn_StartUSIRescan.Click

        If ShowMessage.ShowMessage.ShowMsg("Do you really want to rescan the USI ports?", ShowMessage.ShowMsgButtons.YesNo, "Start rescan", ShowMessage.ShowMsgImage.Question) = Windows.Forms.DialogResult.Yes Then
            ' The FSP234 write carries only the parameter name and the module address, with no
            ' data payload.
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                             strctModulePosition.iUSINr, _
                                             strctModulePosition.iModuleNr, _
                                             "FSP234_SW_MDS", _
                                             "")
        End If

    End Sub

    ''' <summary>
    ''' Sends four multiplexer parameters in a row: high-speed inputs (FSP114), back channel outputs
    ''' (FSP113), slave-to-master board links (FSP115) and master-to-slave board links (FSP116). In
    ''' each payload the highest-numbered control comes first and control 1 comes last. For example,
    ''' FSP114 is inputs D, C, B, A.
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

        ' Six fields: outputs USI 6, 5, 2 and 1, then return channel pre-multiplexers B and A.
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


        ' Four word fields (USI 6 low, USI 6 high, USI 5 low, USI 5 high) followed by ADC
        ' multiplexers B and A.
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

        ' Uses the same field order as FSP115 but reads the master-to-slave controls; keep the two
        ' groups in step when changing either one.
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
    ''' Manual trigger for the same write path that other code can call through the Friend
    ''' WriteHighSpeedParam.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()

    End Sub

    ''' <summary>
    ''' The confirmation lives only in this click handler. Code that calls
    ''' frm_SCMIIIPortA_7_0_ExecutePrepareForReset directly sends the command without asking.
    ''' </summary>
    Private Sub PrepareForReset_Click(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles btn_PrepareForReset.Click
        If ShowMessage.ShowMessage.ShowMsg("Are you sure you want to prepare the module for Reset", ShowMessage.ShowMsgButtons.YesNo, "Prepare for reset", ShowMessage.ShowMsgImage.Question) = Windows.Forms.DialogResult.Yes Then
            frm_SCMIIIPortA_7_0_ExecutePrepareForReset()
        End If

    End Sub
    ''' <summary>
    ''' Sends the fixed command payload "5000" to FSP010_ModuleCommands_Slave for this module.
    ''' </summary>
    Friend Sub frm_SCMIIIPortA_7_0_ExecutePrepareForReset()

        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
                                              strctModulePosition.iUSINr, _
                                              strctModulePosition.iModuleNr, _
                                              "FSP010_ModuleCommands_Slave", _
                                              "5000")

    End Sub


    ''' <summary>
    ''' Shared Leave handler for the four DAC gain boxes. It checks them against dMaxDACGainValue
    ''' and dMinDACGainValue and reformats them with four decimals.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles tbo_DACGain_4.Leave, _
                                             tbo_DACGain_3.Leave, _
                                             tbo_DACGain_2.Leave, _
                                             tbo_DACGain_1.Leave
        Dim ltxt_SENDER As TextBox

        ltxt_SENDER = DirectCast(sender, TextBox)

        ' Removes the first four characters of the control name. For example, "tbo_DACGain_3"
        ' becomes "DACGain_3", which is then used in the message prefix and in the caption "DAC
        ' DACGain_3".
        Dim lsName As String = Strings.Right(ltxt_SENDER.Name, Len(ltxt_SENDER.Name) - 4)

        ' Skips validation until bFormCompletelyLoaded is set, so text loaded into the boxes while
        ' the form is being built is not checked or rewritten.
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
    ''' Same pattern as the gain handler, but uses the offset bounds dMaxDACOffsetValue and
    ''' dMinDACOffsetValue.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles tbo_DACOffset_4.Leave, _
                                            tbo_DACOffset_3.Leave, _
                                            tbo_DACOffset_1.Leave, _
                                            tbo_DACOffset_2.Leave
        Dim ltxt_SENDER As TextBox

        ltxt_SENDER = DirectCast(sender, TextBox)

        ' The name is stripped the same way. For example, "tbo_DACOffset_1" gives "DACOffset_1".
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
    ''' Packs the four DAC inversion flags and source selections into FSP110, then all gains and
    ''' offsets into FSP111. Both payloads list DAC 4 first and DAC 1 last.
    ''' </summary>
    Friend Sub WriteDAC_Settings()
        Dim liInvertedDACs As Long

        ' Bits 0 to 3 hold the inversion flags of DAC 1 to DAC 4. The sum is sent as two hex
        ' digits at the front of the FSP110 payload.
        liInvertedDACs = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        liInvertedDACs = liInvertedDACs + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)


        ' After the inversion byte come the four source selections, DAC4 down to DAC1.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                       "FSP110_DACxSourceSelectionMultiplexer", _
                                        mod_Convert_LongToHexString(liInvertedDACs, 2) & _
                                        MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                        MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' For each DAC from 4 down to 1, the gain is sent as a fixed-point number with 22
        ' fractional bits. For example, a gain of 1.5 gives 1.5 × 4194304 = 6291456, which is
        ' 600000 in six hex digits. The offset is passed to mod_Convert_DoubleToHexString with
        ' limits +11 and −11, a bit width of 32, and a step of 22/(2^32−1), about 5.12e-9 per
        ' count.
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
    ''' Writes only the DAC settings; high-speed, interlock and other parameters have their own
    ''' write paths.
    ''' </summary>
    Private Sub btn_WriteModuleCfgTabParamIntoRAM_Click(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles btn_WriteModuleCfgTabParamIntoRAM.Click
        WriteDAC_Settings()
    End Sub

End Class
End Namespace
