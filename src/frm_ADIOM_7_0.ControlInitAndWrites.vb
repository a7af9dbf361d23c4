' Sets up the form's multiplexer, PI controller and PWM child controls at startup, and packs their
' settings and the DAC gain and offset text boxes into hex strings queued for the module through
' mod_Events_WriteIntoUSBSendBuffer. Button click handlers start each write, and every write
' addresses the module given by strctModulePosition.iUSINr and iModuleNr. The DAC gain and offset
' boxes are checked and reformatted when focus leaves them, but only once bFormCompletelyLoaded is
' True, so values set during loading are left as they are.
Option Strict On
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Structs

Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives each child control its display name and starting layout: all start collapsed, most
    ''' show an expand button and an inverted-output check box.
    ''' </summary>
    Private Sub InitAllControls()
        'MuxControl initialisieren

        MuxControlSetValue1.pbExpandControlButtonVisible = True
        MuxControlSetValue1.pbchk_ExpandControl = False
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue1.psControlName = "Setvalue Contr.1"

        MuxControlSetValue2.pbExpandControlButtonVisible = True
        MuxControlSetValue2.pbchk_ExpandControl = False
        MuxControlSetValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue2.psControlName = "Setvalue Contr.2"

        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actualvalue Contr.1"

        MuxControlActualValue2.pbExpandControlButtonVisible = True
        MuxControlActualValue2.pbchk_ExpandControl = False
        MuxControlActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue2.psControlName = "Actualvalue Contr.2"


        'PiControllerControl initialisieren

        PiControllerControl1.pbchk_ExpandControl = False
        ' The PI controllers may be expanded, but their static-value output comparator is switched
        ' off and the expert-mode check box is hidden.
        PiControllerControl1.pbExpandControlPossible = True
        PiControllerControl1.psControlName = "PI Controller 1"
        PiControllerControl1.pbStaticValueOutComparatorEnable = False
        PiControllerControl1.pbchk_ExpertMode_Visible = False

        PiControllerControl2.pbchk_ExpandControl = False
        PiControllerControl2.pbExpandControlPossible = True
        PiControllerControl2.psControlName = "PI Controller 2"
        PiControllerControl2.pbStaticValueOutComparatorEnable = False
        PiControllerControl2.pbchk_ExpertMode_Visible = False

        'MuxControl initialisieren
        MuxControlAdder1.pbExpandControlButtonVisible = True
        ' The two adder inputs are set up like the set-value and actual-value multiplexers,
        ' differing only in their names.
        MuxControlAdder1.pbchk_ExpandControl = False
        MuxControlAdder1.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder1.psControlName = "Adder 1 In 1"

        MuxControlAdder2.pbExpandControlButtonVisible = True
        MuxControlAdder2.pbchk_ExpandControl = False
        MuxControlAdder2.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder2.psControlName = "Adder 1 In 2"

        'MuxControl initialisieren
        MuxControlPWM.pbExpandControlButtonVisible = True
        MuxControlPWM.pbchk_ExpandControl = False
        MuxControlPWM.pbInvertedOutputCheckBoxVisible = True
        MuxControlPWM.psControlName = "PWM In"

        'PWMControl initialisieren
        PwmControl1.pbchk_ExpandControl = False
        ' The PWM control only gets its collapsed state and its name; no expand or inversion flags
        ' are set here.
        PwmControl1.psControlName = "PWM Control"

        chk_EnvironmentLiveView.Checked = True
        ' Checking and then unchecking ensures the final assignment changes the value whatever the
        ' designer state was, so CheckedChanged always fires once with the box unchecked.
        chk_EnvironmentLiveView.Checked = False

        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        ' The DAC multiplexers keep their inversion check box but have no expand button.
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbExpandControlButtonVisible = False

    End Sub

    Private Sub btn_WriteConfigurationIntoModuleRAM_Click _
    (ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btn_WriteConfigurationIntoModuleRAM.Click
        ' The full module configuration is written through SendModuleParameters rather than by
        ' this form's individual write routines.
        Me.SendModuleParameters(False)
    End Sub

    Private Sub WriteUSIHighSpeedReturnChannelConfiguration()
        Dim iData As Long
        'Controlword for High-Speed Return Channel
        iData = mod_Functions_GenerateBitValue(0, Me.MuxControlSetValue1.pbInvertedOutput)
        iData = iData + mod_Functions_GenerateBitValue(1, Me.MuxControlActualValue1.pbInvertedOutput)

        ' The payload is four multiplexer index hex strings in fixed order: output mux 2, output
        ' mux 1, pre-mux out 2, pre-mux out 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
            "FSP113_BackChannel_InputSourceSelectionMultiplexer", _
            HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue() + HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue() + _
            HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue() + HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue())
    End Sub

    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click _
    (ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        ' Sends only the high-speed return channel multiplexer selection, not the rest of the
        ' module parameters.
        Me.WriteUSIHighSpeedReturnChannelConfiguration()
    End Sub

    ''' <summary>
    ''' Runs on its button's click and is also called directly from SendModuleParameters.
    ''' </summary>
    Friend Sub btn_WriteDACConfigurationIntoModuleRAM_Click() Handles btn_WriteDACConfigurationIntoModuleRAM.Click

        Dim iData As Long
        iData = 0 '00 00 0(DAC4 Inverted) (DAC3 Inverted) (DAC2 Inverted) (DAC1 Inverted)
        iData = mod_Functions_GenerateBitValue(0, Me.MuxControlDAC1.pbInvertedOutput)
        iData = iData + mod_Functions_GenerateBitValue(1, Me.MuxControlDAC2.pbInvertedOutput)
        iData = iData + mod_Functions_GenerateBitValue(2, Me.MuxControlDAC3.pbInvertedOutput)
        iData = iData + mod_Functions_GenerateBitValue(3, Me.MuxControlDAC4.pbInvertedOutput)

        ' The payload is the two-digit control byte followed by the DAC4, DAC3, DAC2 and DAC1 mux
        ' indices; following the bit layout above, DAC1 and DAC3 inverted gives the byte 05.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
            "FSP100_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(iData, 2) + _
            MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() + MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() + _
            MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() + MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())

        ' Each DAC contributes a six-digit gain and then an offset, from DAC4 down to DAC1. Gain
        ' is scaled by 2^22, so 1.0 becomes 4194304, which is "400000". The offset is converted
        ' within the range -11 to 11 with a step of 22/2^32, the full 22-unit span spread over
        ' 2^32 steps.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
            "FSP101_DACGain_Offset", _
            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * (2 ^ 22)), 6) & _
            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0, _
            -11.0, 32, (22.0 / (2 ^ 32))) & _
            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * (2 ^ 22)), 6) & _
            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0, _
            -11.0, 32, (22.0 / (2 ^ 32))) & _
            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * (2 ^ 22)), 6) & _
            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0, _
            -11.0, 32, (22.0 / (2 ^ 32))) & _
            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * (2 ^ 22)), 6) & _
            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0, _
            -11.0, 32, (22.0 / (2 ^ 32))))


    End Sub


    Private Sub tbo_DAC_x_Gain_TextBox_Leave _
    (ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tbo_DACGain_1.Leave, tbo_DACGain_2.Leave, tbo_DACGain_3.Leave, tbo_DACGain_4.Leave

        Dim tbo_Current_Textbox As TextBox = CType(sender, TextBox)
        ' Keeping the rightmost Length-4 characters drops the "tbo_" prefix, so tbo_DACGain_1
        ' yields DACGain_1 for the message text.
        Dim sDACName As String = mod_Functions_StringRight(tbo_Current_Textbox.Name, tbo_Current_Textbox.Name.Length - 4)
        ' This skips checks while the form is still loading, when the text boxes are filled by
        ' code rather than by the user.
        If bFormCompletelyLoaded = True Then
            With tbo_Current_Textbox
                ' The gain must lie between 0 and cdMaxDACGainValue and is rewritten with four
                ' decimals, for example "1" becomes "1.0000".
                .Text = mod_Strings_CheckAndFormatValue(.Text, cdMaxDACGainValue, 0, _
                "The " & sDACName & " value must not", "", "0.0000", "DAC " & sDACName, False)

            End With
        End If

    End Sub

    Private Sub tbo_DAC_x_Offset_TextBox_Leave _
    (ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_4.Leave

        Dim tbo_Current_Textbox As TextBox = CType(sender, TextBox)
        Dim sDACName As String = mod_Functions_StringRight(tbo_Current_Textbox.Name, tbo_Current_Textbox.Name.Length - 4)
        If bFormCompletelyLoaded = True Then
            With tbo_Current_Textbox
                ' The offset is bounded by cdMinDACOffsetValue below and 10.0 above and uses the
                ' same four-decimal format as the gain boxes.
                .Text = mod_Strings_CheckAndFormatValue(.Text, 10.0, cdMinDACOffsetValue, _
                "The " & sDACName & " value must not", "", "0.0000", "DAC " & sDACName, False)

            End With
        End If
    End Sub



End Class
End Namespace
