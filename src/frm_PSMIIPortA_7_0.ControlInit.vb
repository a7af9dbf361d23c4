' Sets up the initial display state of the form's signal-routing and controller blocks and keeps
' three pieces of UI in step with user input. InitAllControls works through each multiplexer, PI
' controller, adder, limit, PWM, pilot and high-speed block in turn. Most blocks get a collapsed
' expand state, a caption and flags for which buttons and check boxes they show. The module name
' handler rebuilds the interlock name prefix from the typed name and the module's USI and module
' numbers held in strctModulePosition. The two check box handlers recolour and relabel their box,
' and the configuration box also reports its state to the main form.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Initialize Controls"
    ''' <summary>
    ''' Sets only display properties (captions, collapsed state and which buttons show) on the
    ''' designer-created controls, and reads nothing back. Running it again resets these properties
    ''' to the same values. Each block that gets a caption gets a unique one, so the captions can
    ''' tell the blocks apart.
    ''' </summary>
    Private Sub InitAllControls()
        'SetValue1
        With MuxControlSetValue1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Contr.1"
        End With
        'ActualValue
        With MuxControlActualValue1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Contr.1"
        End With
        'PiControllerControl1
        With PiControllerControl1
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .pbchk_ExpandControl = False
        End With
        'Difference Multiplier
        With DifferenceMultiplierControl1
            .pbchk_ExpandControl = False
        End With
        'AdderControl1
        With AdderControl1
            .pbchk_ExpandControl = False
            .psControlName = "Adder 1"
        End With
        'AdderControl2
        With AdderControl2
            .pbchk_ExpandControl = False
            .psControlName = "Adder 2"
        End With
        'MuxControlAdder1
        With MuxControlAdder1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 1"
        End With
        'MuxControlAdder2
        With MuxControlAdder2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 2"
        End With
        'MuxControlAdder3
        With MuxControlAdder3
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 2 In 1"
        End With
        'MuxControlAdder4
        With MuxControlAdder4
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 2 In 2"
        End With
        'LimitControllerActualValue
        With MuxControlLimitController1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Limit Controller Actual Value"
        End With
        'LimitControllerControl
        With LimitControllerControl1
            ' Unlike the PI blocks, the limit and pilot controllers get pbExpandControlPossible
            ' set to True on top of starting collapsed.
            .psControlName = "Limit Controller"
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
        End With
        'PWMControl_PF
        With PwmControl_PF
            .pbchk_ExpandControl = False
            .psControlName = "PWM Control"
            ' The mode index is set to the first entry before the mode selector is disabled, so
            ' the PWM block starts on mode 0 with that choice fixed here.
            .piModeSelectedIndex = 0
            .pbModeEnable = False
        End With
        'Pilot controller setvalue
        With MuxControlPilotControllerSetValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Pilot Controller U Setvalue"
        End With
        'Pilot controller Actual Value 1
        With MuxControlPilotControllerA
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Pilot Controller Actual Value 1"
        End With
        'Pilot controller Actual Value 2
        With MuxControlPilotControllerB
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Pilot Controller Actual Value 2"
        End With
        'Pilot controller Actual Value 3
        With MuxControlPilotControllerC
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Pilot Controller Actual Value 3"
        End With
        'Pilot controller Actual Value 4
        With MuxControlPilotControllerD
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Pilot Controller Actual Value 4"
        End With
        'pilot controller control
        With PilotControllerControl1
            .psControlName = "Pilot Controller"
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
        End With
        'Setvalue Parallelsupply Controller
        With MuxControlPESetValue1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue PS Contr."
        End With
        'Actualvalue Parallelsupply Controller
        With MuxControlPEActualValue2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue PS Contr."
        End With
        'PiControllerControl3
        With PiControllerControl3
            .psControlName = "Parallel Supply PI Controller"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .pbchk_ExpandControl = False
        End With
        '--------------------------------------------------------------
        '                   CONTROLLER 5
        '--------------------------------------------------------------
        With MuxControlController5SetValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Controller 5"
        End With
        'Actualvalue Controller5
        With MuxControlController5ActualValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Controller 5"
        End With
        'PiControllerControl5
        With PiControllerControl5
            .psControlName = "PI Controller 5"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .pbchk_ExpandControl = False
        End With
        'DifferenceMultiplierController5
        With DifferenceMultiplierController5
            .pbchk_ExpandControl = False
        End With
        'Adder1Controller5Control
        With Adder1Controller5Control
            .pbchk_ExpandControl = False
            .psControlName = "Controller 5 Adder 1"
        End With
        'Adder2Controller5Control
        With Adder2Controller5Control
            .pbchk_ExpandControl = False
            .psControlName = "Controller 5 Adder 2"
        End With
        'Mux Adder 1
        With MuxControlController5Adder1Mux1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.5 Adder 1 In 1"
        End With
        'Mux Adder 1
        With MuxControlController5Adder1Mux2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.5 Adder 1 In 2"
        End With
        'Mux Adder 2
        With MuxControlController5Adder2Mux1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.5 Adder 2 In 1"
        End With
        'Mux Adder 2
        With MuxControlController5Adder2Mux2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Contr.5 Adder 2 In 2"
        End With
        '--------------------------------------------------------------
        'MuxControlDAC1
        '--------------------------------------------------------------
        'MuxControlDAC1
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbExpandControlButtonVisible = False
        'HighspeedInputMuxControl1...4
        With HighspeedInputMuxControl1
            ' High-speed inputs hide both the expand button and the inverted-output check box,
            ' unlike the controller multiplexers above.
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
        'HighSpeedReturnChannelPreMuxOut1...4
        With HighSpeedReturnChannelPreMuxOut1
            ' The two return-channel pre-muxes and the two board-to-board ADC muxes are captioned
            ' as one series, ADC MUX A to D, although they are different controls.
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
        'BtB_ADCSlaveToMasterMuxControl1….4
        With BtB_ADCSlaveToMasterMuxControl1
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX C"
        End With
        With BtB_ADCSlaveToMasterMuxControl2
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC MUX D"
        End With
        'HighspeedOutputMuxControl1...4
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
            ' The third and fourth high-speed outputs are captioned USI 5 and USI 6, not USI 3 and
            ' 4.
            .psControlName = "Highspeed Out USI 5"
        End With
        With HighspeedOutputMuxControl4
            .pbExpandControlButtonVisible = False
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "Highspeed Out USI 6"
        End With
        'muxc_STFPTF_FiringSignalsCfg
        With muxc_STFPTF_FiringSignalsCfg
            ' This block keeps an expand button but shows no inverted-output check box.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "STF/PTF Firing Signals Cfg"
        End With

    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Rebuilds the interlock name prefix on every keystroke from the module name, a space and the
    ''' USI and module numbers as hex digits. "X0" pads to no minimum width, so the prefix uses as
    ''' many digits as each value needs. For example, name "PSM", USI 10 and module 3 give "PSM A3".
    ''' An empty name still yields a prefix that starts with the space.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub
#End Region

#Region "CheckedChanged Events"
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' The check box's colour and text always show its current state: green with the "Add"
        ' wording when checked, yellow with the "Do not add" wording when not.
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add PSMII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add PSMII configuration to parameters"
        End If
        ' Runs in both branches, so the main form is told the new state with this module's USI and
        ' module numbers whenever the box changes. It passes the state and position and gives no
        ' change details.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Because it works through sender, one handler can serve several live view check boxes.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        ' DirectCast throws InvalidCastException if a handler is ever hooked to something other
        ' than a CheckBox, rather than returning Nothing the way TryCast would.
        Dim chk_EnvLiveView As CheckBox = DirectCast(sender, CheckBox)
        If chk_EnvLiveView.Checked = True Then
            chk_EnvLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_EnvLiveView.Text = "Live View Enabled"
        Else
            ' The unchecked state uses coral here, while the configuration check box uses yellow.
            chk_EnvLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_EnvLiveView.Text = "Live View Disabled"
        End If
    End Sub
#End Region

End Class
End Namespace
