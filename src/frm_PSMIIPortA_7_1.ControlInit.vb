' Presets the form's child controls and keeps a few of them in step with user input.
' InitAllControls gives each block of controls a label and fixes which expand and inverted-output
' options it offers; most blocks start collapsed. The module-name handler rebuilds the interlock
' list's name prefix from the typed name and strctModulePosition. The two checkbox handlers switch
' each box's colour and caption by its checked state, and the configuration checkbox also passes
' its state to the main form's direct-access tool strip item for this USI and module.
Imports System.Math

Imports ZedGraph

Imports MessagingToolkit.QRCode.Codec

Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ' Modul Name

    Private Sub InitAllControls()
        'Presett Control
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        ' Every block in this method sets pbchk_ExpandControl to False, so the controls start
        ' collapsed. The only exception is the DAC group further down, which leaves the value it
        ' already has.
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        ' The psControlName strings are the only thing that tells apart controls of the same kind.
        ' For example, the four MuxControlAdder controls get the same three settings and differ
        ' only in their names.
        MuxControlSetValue1.psControlName = "Setvalue Contr.1"

        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actualvalue Contr.1"

        ' The PI controller blocks are identical apart from the name: comparator disabled,
        ' expert-mode checkbox hidden, collapsed. The same four lines repeat for
        ' PiControllerControl3 and PiControllerControl5, so a change meant for all PI controllers
        ' must be made in all three places.
        PiControllerControl1.psControlName = "PI Controller 1"
        PiControllerControl1.pbStaticValueOutComparatorEnable = False
        PiControllerControl1.pbchk_ExpertMode_Visible = False
        PiControllerControl1.pbchk_ExpandControl = False

        ' DifferenceMultiplierController5 in the controller 5 group carries the same setting for
        ' the same reason.
        DifferenceMultiplierControl1.pbchk_ExpandControl = False 'muss dissable sein, da sonst die Hhe bei expand control nicht stimmt


        ' The adders get only a collapsed state and a name. Their expand-button and
        ' inverted-output visibility are not touched here.
        AdderControl1.pbchk_ExpandControl = False
        AdderControl1.psControlName = "Adder 1"
        AdderControl2.pbchk_ExpandControl = False
        AdderControl2.psControlName = "Adder 2"


        ' By their names, MuxControlAdder1 and 2 are inputs 1 and 2 of Adder 1, and
        ' MuxControlAdder3 and 4 are inputs 1 and 2 of Adder 2. Only the labels express this
        ' pairing; nothing in this method connects the controls.
        MuxControlAdder1.pbExpandControlButtonVisible = True
        MuxControlAdder1.pbchk_ExpandControl = False
        MuxControlAdder1.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder1.psControlName = "Adder 1 In 1"

        MuxControlAdder2.pbExpandControlButtonVisible = True
        MuxControlAdder2.pbchk_ExpandControl = False
        MuxControlAdder2.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder2.psControlName = "Adder 1 In 2"

        MuxControlAdder3.pbExpandControlButtonVisible = True
        MuxControlAdder3.pbchk_ExpandControl = False
        MuxControlAdder3.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder3.psControlName = "Adder 2 In 1"

        MuxControlAdder4.pbExpandControlButtonVisible = True
        MuxControlAdder4.pbchk_ExpandControl = False
        MuxControlAdder4.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder4.psControlName = "Adder 2 In 2"

        MuxControlLimitController1.pbExpandControlButtonVisible = True
        MuxControlLimitController1.pbchk_ExpandControl = False
        MuxControlLimitController1.pbInvertedOutputCheckBoxVisible = True
        MuxControlLimitController1.psControlName = "Limit Controller Actual Value"

        ' Unlike the muxes, this control gets pbExpandControlPossible set to True rather than an
        ' expand-button visibility flag. PilotControllerControl1 below follows the same pattern.
        LimitControllerControl1.psControlName = "Limit Controller"
        LimitControllerControl1.pbchk_ExpandControl = False
        LimitControllerControl1.pbExpandControlPossible = True

        'PWM Control
        PwmControl_PF.pbchk_ExpandControl = False
        PwmControl_PF.psControlName = "PWM Control"
        ' The mode index is set to 0 before pbModeEnable is switched off, so the control ends up
        ' fixed on the first entry of its mode list.
        PwmControl_PF.piModeSelectedIndex = 0
        PwmControl_PF.pbModeEnable = False

        ' The pilot controller uses one set value input and four actual value inputs, labelled
        ' Actual Value 1 to 4 on the controls B, A, C and D in alphabetical order.
        MuxControlPilotControllerSetValue.pbExpandControlButtonVisible = True
        MuxControlPilotControllerSetValue.pbchk_ExpandControl = False
        MuxControlPilotControllerSetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerSetValue.psControlName = "Pilot Controller U Setvalue"

        MuxControlPilotControllerA.pbExpandControlButtonVisible = True
        MuxControlPilotControllerA.pbchk_ExpandControl = False
        MuxControlPilotControllerA.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerA.psControlName = "Pilot Controller Actual Value 1"

        MuxControlPilotControllerB.pbExpandControlButtonVisible = True
        MuxControlPilotControllerB.pbchk_ExpandControl = False
        MuxControlPilotControllerB.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerB.psControlName = "Pilot Controller Actual Value 2"

        MuxControlPilotControllerC.pbExpandControlButtonVisible = True
        MuxControlPilotControllerC.pbchk_ExpandControl = False
        MuxControlPilotControllerC.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerC.psControlName = "Pilot Controller Actual Value 3"

        MuxControlPilotControllerD.pbExpandControlButtonVisible = True
        MuxControlPilotControllerD.pbchk_ExpandControl = False
        MuxControlPilotControllerD.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerD.psControlName = "Pilot Controller Actual Value 4"

        PilotControllerControl1.psControlName = "Pilot Controller"
        PilotControllerControl1.pbchk_ExpandControl = False
        PilotControllerControl1.pbExpandControlPossible = True

        ' Parallel supply group: a set value input, an actual value input and a PI controller.
        ' They get the same settings as the controller 1 group, but the names use "PS Contr."
        ' instead.
        MuxControlPESetValue1.pbExpandControlButtonVisible = True
        MuxControlPESetValue1.pbchk_ExpandControl = False
        MuxControlPESetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlPESetValue1.psControlName = "Setvalue PS Contr."

        MuxControlPEActualValue2.pbExpandControlButtonVisible = True
        MuxControlPEActualValue2.pbchk_ExpandControl = False
        MuxControlPEActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlPEActualValue2.psControlName = "Actualvalue PS Contr."

        PiControllerControl3.psControlName = "Parallel Supply PI Controller"
        PiControllerControl3.pbStaticValueOutComparatorEnable = False
        PiControllerControl3.pbchk_ExpertMode_Visible = False
        PiControllerControl3.pbchk_ExpandControl = False

        'Setvalue Mux and Actualvalue Mux for controller 5

        MuxControlController5SetValue.pbExpandControlButtonVisible = True
        MuxControlController5SetValue.pbchk_ExpandControl = False
        MuxControlController5SetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5SetValue.psControlName = "Setvalue Controller 5"

        MuxControlController5ActualValue.pbExpandControlButtonVisible = True
        MuxControlController5ActualValue.pbchk_ExpandControl = False
        MuxControlController5ActualValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5ActualValue.psControlName = "Actualvalue Controller 5"

        ' PI Controller 5
        PiControllerControl5.psControlName = "PI Controller 5"
        PiControllerControl5.pbStaticValueOutComparatorEnable = False
        PiControllerControl5.pbchk_ExpertMode_Visible = False
        PiControllerControl5.pbchk_ExpandControl = False

        'Difference Multiplier 5
        DifferenceMultiplierController5.pbchk_ExpandControl = False 'muss dissable sein, da sonst die Hhe bei expand control nicht stimmt

        'Adder 1 and Adder 2 of Controller 5
        Adder1Controller5Control.pbchk_ExpandControl = False
        Adder1Controller5Control.psControlName = "Controller 5 Adder 1"

        Adder2Controller5Control.pbchk_ExpandControl = False
        Adder2Controller5Control.psControlName = "Controller 5 Adder 2"

        '4 Muxes for the Adders at Controller 5
        MuxControlController5Adder1Mux1.pbExpandControlButtonVisible = True
        MuxControlController5Adder1Mux1.pbchk_ExpandControl = False
        MuxControlController5Adder1Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder1Mux1.psControlName = "Contr.5 Adder 1 In 1"

        MuxControlController5Adder1Mux2.pbExpandControlButtonVisible = True
        MuxControlController5Adder1Mux2.pbchk_ExpandControl = False
        MuxControlController5Adder1Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder1Mux2.psControlName = "Contr.5 Adder 1 In 2"

        MuxControlController5Adder2Mux1.pbExpandControlButtonVisible = True
        MuxControlController5Adder2Mux1.pbchk_ExpandControl = False
        MuxControlController5Adder2Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder2Mux1.psControlName = "Contr.5 Adder 2 In 1"

        MuxControlController5Adder2Mux2.pbExpandControlButtonVisible = True
        MuxControlController5Adder2Mux2.pbchk_ExpandControl = False
        MuxControlController5Adder2Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder2Mux2.psControlName = "Contr.5 Adder 2 In 2"

        'Developer
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC1.pbExpandControlButtonVisible = False ' nicht ausklappbar
        MuxControlDAC2.pbExpandControlButtonVisible = False ' nicht ausklappbar
        MuxControlDAC3.pbExpandControlButtonVisible = False ' nicht ausklappbar
        MuxControlDAC4.pbExpandControlButtonVisible = False ' nicht ausklappbar

        'Highet Speed Links for One Modul
        HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl1.pbchk_ExpandControl = False
        HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl1.psControlName = "Highspeed Input A"

        HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl2.pbchk_ExpandControl = False
        HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl2.psControlName = "Highspeed Input B"

        HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl3.pbchk_ExpandControl = False
        HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl3.psControlName = "Highspeed Input C"

        HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl4.pbchk_ExpandControl = False
        HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl4.psControlName = "Highspeed Input D"

        HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        HighSpeedReturnChannelPreMuxOut1.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        ' The labels "ADC MUX A" to "D" span two differently named control pairs:
        ' HighSpeedReturnChannelPreMuxOut1 and 2 take A and B, and BtB_ADCSlaveToMasterMuxControl1
        ' and 2 take C and D.
        HighSpeedReturnChannelPreMuxOut1.psControlName = "ADC MUX A"

        HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        HighSpeedReturnChannelPreMuxOut2.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        HighSpeedReturnChannelPreMuxOut2.psControlName = "ADC MUX B"

        BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl1.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCSlaveToMasterMuxControl1.psControlName = "ADC MUX C"

        BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl2.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCSlaveToMasterMuxControl2.psControlName = "ADC MUX D"

        HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl1.pbchk_ExpandControl = False
        HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        ' The output labels run USI 1, 2, 5, 6 while the control names run 1 to 4. Anyone matching
        ' a label to a control must go by this mapping, not by the numbers.
        HighspeedOutputMuxControl1.psControlName = "Highspeed Out USI 1"

        HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl2.pbchk_ExpandControl = False
        HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl2.psControlName = "Highspeed Out USI 2"

        HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl3.pbchk_ExpandControl = False
        HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl3.psControlName = "Highspeed Out USI 5"

        HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl4.pbchk_ExpandControl = False
        HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl4.psControlName = "Highspeed Out USI 6"

        'MUX for the Configuration of FireControl
        muxc_STFPTF_FiringSignalsCfg.pbExpandControlButtonVisible = True
        muxc_STFPTF_FiringSignalsCfg.pbchk_ExpandControl = False
        muxc_STFPTF_FiringSignalsCfg.pbInvertedOutputCheckBoxVisible = False
        muxc_STFPTF_FiringSignalsCfg.psControlName = "STF/PTF Firing Signals Cfg"
    End Sub

    ''' <summary>
    ''' The prefix is rebuilt on every text change and only here. It therefore reflects
    ''' strctModulePosition as it stood at the last edit of the name.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        'Change the Interlock Prefix When Modul Name Changes
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Checked gives a light green background and the "Add" caption; unchecked gives light
        ' yellow and the "Do not add" caption. Both come from ProjectWideConstants.
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add PSMII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add PSMII configuration to parameters"
        End If
        ' This call runs in both branches, so the main form's tool strip item for this USI and
        ' module always receives the current checked state, including when it is cleared.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        ' The handler works through sender cast to CheckBox rather than the field name. It is
        ' wired only to chk_EnvironmentLiveView's event, where sender is that same checkbox.
        With CType(sender, System.Windows.Forms.CheckBox)
            ' Enabled shows light green; disabled shows light coral.
            If .Checked = True Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If
        End With
    End Sub

End Class
End Namespace
