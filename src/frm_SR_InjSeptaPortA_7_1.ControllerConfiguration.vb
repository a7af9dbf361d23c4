' Lets the user configure and send the controller section of this module: the set-value and
' actual-value multiplexers, the PI controllers, the PWM input multiplexers and the DAC outputs.
' InitAllControls gives each custom control its name, tooltip and expand state, then toggles the
' live-view checkbox so its handler pushes one consistent live-view and expand state to every
' control. The write handlers first run a text box through the same check used when focus leaves
' it, then convert the text to hex and queue a "WR" command addressed by
' strctModulePosition.iUSINr and iModuleNr. WriteDAC_Settings packs the inversion flags, mux
' selections, gains and offsets of all four DAC channels into two such commands.
Imports Microsoft.VisualBasic.Strings

Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports System.Math

Namespace Power_Config_Advanced
Partial Friend Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "Control initialisations"
    ''' <summary>
    ''' Runs once to prepare the controller tab. Every block starts collapsed (pbchk_ExpandControl =
    ''' False) and calls ChangeAllFieldBackColorsToUnchangedFieldContent only after its other
    ''' properties are set. The same text is written to the control's own psToolTip and to the
    ''' form's ToolTip_SR_InjSepta, so a later wording change has to be made in both places.
    ''' </summary>
    Private Sub InitAllControls()
        ' The eight ADC pre-selection multiplexers (SetVal and ActVal, channels 1 to 4) hide the
        ' inverted-output checkbox. Only the main SetValue, ActValue and PWM multiplexers further
        ' down show it.
        With MuxControlADC_SetVal_C1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC SetValue Contr.1"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer")

        End With

        With MuxControlADC_SetVal_C2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC SetValue Contr.2"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer")
        End With

        With MuxControlADC_SetVal_C3
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC SetValue Contr.3"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C3 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C3, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C3 multiplexer")
        End With

        With MuxControlADC_SetVal_C4
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC SetValue Contr.2"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C4 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C4, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C4 multiplexer")
        End With

        With MuxControlADC_ActVal_C1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC ActValue Contr.1"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer")
        End With

        With MuxControlADC_ActVal_C2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC SetValue Contr.2"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer")
        End With

        With MuxControlADC_ActVal_C3
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC ActValue Contr.3"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C3 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C3, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C3 multiplexer")
        End With

        With MuxControlADC_ActVal_C4
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "ADC SetValue Contr.4"
            .psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C4 multiplexer"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C4, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C4 multiplexer")
        End With

        ' From here on the multiplexers set pbInvertedOutputCheckBoxVisible to True, so the user
        ' can invert the selected signal. That flag is what differs from the ADC blocks above.
        With MuxControl_SetVal_C1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "SetValue Contr.1"
            .psToolTip = "This multiplexer selects one input as SetValue C1"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C1, "This multiplexer selects one input as SetValue C1")
        End With

        With MuxControl_SetVal_C2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "SetValue Contr.2"
            .psToolTip = "This multiplexer selects one input as SetValue C2"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C2, "This multiplexer selects one input as SetValue C2")
        End With

        With MuxControl_SetVal_C3
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "SetValue Contr.3"
            .psToolTip = "This multiplexer selects one input as SetValue C3"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C3, "This multiplexer selects one input as SetValue C3")
        End With

        With MuxControl_SetVal_C4
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "SetValue Contr.4"
            .psToolTip = "This multiplexer selects one input as SetValue C4"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C4, "This multiplexer selects one input as SetValue C4")
        End With

        With MuxControl_ActVal_C1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "ActValue Contr.1"
            .psToolTip = "This multiplexer selects one input as ActValue C1"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C1, "This multiplexer selects one input as ActValue C1")
        End With

        With MuxControl_ActVal_C2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "ActValue Contr.2"
            .psToolTip = "This multiplexer selects one input as ActValue C2"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C2, "This multiplexer selects one input as ActValue C2")
        End With

        With MuxControl_ActVal_C3
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "ActValue Contr.3"
            .psToolTip = "This multiplexer selects one input as ActValue C3"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C3, "This multiplexer selects one input as ActValue C3")
        End With

        With MuxControl_ActVal_C4
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "ActValue Contr.4"
            .psToolTip = "This multiplexer selects one input as ActValue C4"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C4, "This multiplexer selects one input as ActValue C4")

        End With

        ' The four PI controllers are configured without a tooltip call. They also turn off the
        ' static value-out comparator and hide the expert-mode checkbox, while still allowing
        ' expansion through pbExpandControlPossible.
        With PiController_C1
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With
        With PiController_C2
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 2"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With
        With PiController_C3
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 3"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With
        With PiController_C4
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 4"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        ' The four PWM input multiplexers live outside the C1..C4 naming scheme. The live-view
        ' handler therefore addresses them by their field names instead of looking them up by name
        ' in TabControllerConfiguration.
        With MuxControlSetPWM_0_Value
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "PWM Generator 0° Input"
            .psToolTip = "This multiplexer selects the PWM 0° Input signal"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_0_Value, "This multiplexer selects the PWM 0° Input signal")
        End With

        With MuxControlSetPWM_90_Value
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "PWM Generator 90° Input"
            .psToolTip = "This multiplexer selects the PWM 0° Input signal"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_90_Value, "This multiplexer selects the PWM 90° Input signal")
        End With

        With MuxControlSetPWM_180_Value
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "PWM Generator 180° Input"
            .psToolTip = "This multiplexer selects the PWM 180° Input signal"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_180_Value, "This multiplexer selects the PWM 180° Input signal")
        End With

        With MuxControlSetPWM_270_Value
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "PWM Generator 270° Input"
            .psToolTip = "This multiplexer selects the PWM 270° Input signal"
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_270_Value, "This multiplexer selects the PWM 270° Input signal")
        End With

        ' The PWM generator gets its mode index before pbModeEnable is set to True, so the mode
        ' control is enabled with a selection already in place.
        With PWM_GeneratorInjSepta_7_2
            .pbchk_ExpandControl = False
            .psControlName = "Injection Septa PWM Generator"
            .piModeSelectedIndex = 4
            .pbModeEnable = True
            .ChangeAllFieldBackColorsToUnchangedFieldContent()
            Me.ToolTip_SR_InjSepta.SetToolTip(PWM_GeneratorInjSepta_7_2, "This PWM generator generates 4 firing signals chopper mode with 0°,90!,180°and 270°phase shifted")
        End With

        ' Setting the box to True and then to False makes CheckedChanged fire at least once
        ' whatever state the designer left it in. If it starts False, the handler runs twice; if
        ' it starts True, it runs once. Either way the form ends with live view disabled on every
        ' control and the coral "Disabled" caption shown.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False

    End Sub
#End Region
#Region "Control events"
#Region "Set LiveView of Controls"
    ''' <summary>
    ''' The handler takes no parameters, which VB accepts for the event. It is also called
    ''' indirectly from InitAllControls. The controller controls are found by building names such as
    ''' "MuxControl_SetVal_C" &amp; n, where Format(n, "0") gives "1" to "4". The lookup goes
    ''' through TabControllerConfiguration.Controls, so those controls must be direct children of
    ''' that container and of the cast type. A renamed or moved control makes the lookup return
    ''' Nothing and the property access throws.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        Dim n As Integer

        ' Both branches touch the same 28 controls: six named controls for each of the four
        ' channels plus the four PWM multiplexers. Each branch also sets the checkbox colour and
        ' caption. Any control added to one branch has to be added to the other as well.
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"

            For n = 1 To 4
                CType(TabControllerConfiguration.Controls("MuxControlADC_SetVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControl_SetVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControlADC_ActVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControl_ActVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                ' The difference multipliers are not configured in InitAllControls, but their live
                ' view is switched here together with the other per-channel controls.
                CType(TabControllerConfiguration.Controls("DifferenceMultiplierC" & Format(n, "0")), ACU_Controls.DifferenceMultiplierControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("PiController_C" & Format(n, "0")), ACU_Controls.PIControllerControl_7_1).pbLiveViewEnabled = True

            Next n

            MuxControlSetPWM_0_Value.pbLiveViewEnabled = True
            MuxControlSetPWM_90_Value.pbLiveViewEnabled = True
            MuxControlSetPWM_180_Value.pbLiveViewEnabled = True
            MuxControlSetPWM_270_Value.pbLiveViewEnabled = True

        Else
            chk_ControllerLiveView.BackColor = cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"


            ' Mirror of the enabled branch above, with every pbLiveViewEnabled set to False.
            For n = 1 To 4
                CType(TabControllerConfiguration.Controls("MuxControlADC_SetVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("MuxControl_SetVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("MuxControlADC_ActVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("MuxControl_ActVal_C" & Format(n, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("DifferenceMultiplierC" & Format(n, "0")), ACU_Controls.DifferenceMultiplierControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("PiController_C" & Format(n, "0")), ACU_Controls.PIControllerControl_7_1).pbLiveViewEnabled = False

            Next n
            MuxControlSetPWM_0_Value.pbLiveViewEnabled = False
            MuxControlSetPWM_90_Value.pbLiveViewEnabled = False
            MuxControlSetPWM_180_Value.pbLiveViewEnabled = False
            MuxControlSetPWM_270_Value.pbLiveViewEnabled = False
        End If

        ' This loop runs in both branches, after all pbLiveViewEnabled flags have been changed. So
        ' each control's expand routine is called with the new live-view setting already in place,
        ' covering the same six per-channel controls for channels 1 to 4.
        For n = 1 To 4
            CType(TabControllerConfiguration.Controls("MuxControlADC_SetVal_C" & Format(n, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("MuxControl_SetVal_C" & Format(n, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("MuxControlADC_ActVal_C" & Format(n, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("MuxControl_ActVal_C" & Format(n, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("DifferenceMultiplierC" & Format(n, "0")), ACU_Controls.DifferenceMultiplierControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("PiController_C" & Format(n, "0")), ACU_Controls.PIControllerControl_7_1).chk_ExpandControl_DoWork()
        Next
        ' The four PWM multiplexers get the same expand call as the per-channel controls,
        ' completing the 28 controls whose flags were changed above.
        MuxControlSetPWM_0_Value.chk_ExpandControl_DoWork()
        MuxControlSetPWM_90_Value.chk_ExpandControl_DoWork()
        MuxControlSetPWM_180_Value.chk_ExpandControl_DoWork()
        MuxControlSetPWM_270_Value.chk_ExpandControl_DoWork()

    End Sub
#End Region
#Region "write commands"
    ''' <summary>
    ''' The Leave handler is called first, passing the text box as sender and Nothing as e, so the
    ''' text is checked and reformatted before it is converted. Without this step, text typed
    ''' without leaving the box would be sent unchecked. The value is then parsed to a Double and
    ''' encoded by mod_Convert_DoubleToHexString with width 6, limits 11.0 and -11.0, 32 and the
    ''' same scale constant used for the DAC offsets. It is queued as a "WR" to register
    ''' "FSP030_SetValue_A".
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_SendSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence as A, for text box B and register FSP031.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_SendSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence as A, for text box C and register FSP032.
    ''' </summary>
    Private Sub btn_WriteSetValueC_Click() Handles btn_SendSetValueC.Click
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence as A, for text box D and register FSP033.
    ''' </summary>
    Private Sub btn_WriteSetValueD_Click() Handles btn_SendSetValueD.Click
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

#End Region

#Region "SetValue must not have 0 value"
    ''' <summary>
    ''' Shared Leave handler for the four set-value text boxes, also called directly by the send
    ''' buttons. The CType to TextBox throws if it is ever called with another sender type. The e
    ''' argument is not read, so callers pass Nothing.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave, tbo_SetValueC.Leave, tbo_SetValueD.Leave
        Dim SetValue As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' Drops the first four characters of the control name. For example, "tbo_SetValueA" has 13
        ' characters, so Right(name, 9) gives "SetValueA". This text is used both in the message
        ' prefix and as a later argument, so a renamed text box changes what the user sees.
        Dim sSetValue As String = Microsoft.VisualBasic.Right(SetValue.Name, Len(SetValue.Name) - 4)
        ' Before the form is completely loaded, nothing is checked or rewritten. In that case a
        ' send button would encode whatever text the box holds unchanged.
        If bFormCompletelyLoaded = True Then

            ' The text is replaced by the result of mod_Strings_CheckAndFormatValue, which is
            ' given the 11.0 and -11.0 limits, the unit "V" and the "0.00" format. The send
            ' buttons then parse this returned text, not what the user typed.
            SetValue.Text = mod_Strings_CheckAndFormatValue(SetValue.Text, 11.0, -11.0, "The """ & sSetValue & """ must not", "V", "0.00", sSetValue, False)
        End If

    End Sub

#End Region
#Region "write config into RAM"
    ''' <summary>
    ''' Delegates to SendModuleParameters with False. The actual set of registers written is decided
    ''' there, not in this handler.
    ''' </summary>
    Private Sub btn_WriteParamToRAM_Click() Handles btn_WriteParamToRAM.Click
        SendModuleParameters(False)
    End Sub
#End Region

#Region "Write DAC configuration"
    ''' <summary>
    ''' Builds and queues two "WR" commands for the four DAC channels. In both payloads the fields
    ''' run from channel 4 down to channel 1, so the highest channel comes first in the hex string.
    ''' </summary>
    Private Sub WriteDAC_Settings()
        ' Long accumulator for the inversion flags. It starts at 0, so a DAC whose flag adds
        ' nothing leaves its bit clear.
        Dim lDialogBitGroup As Long = 0

        ' Each DAC gets its own bit position (DAC1 at 0 up to DAC4 at 3), and the results are
        ' added together. Because the positions differ, addition combines them without overlap,
        ' and the sum is written as two hex digits.
        lDialogBitGroup = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lDialogBitGroup += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lDialogBitGroup += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lDialogBitGroup += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' Payload for FSP063: two hex digits of inversion flags, then the mux selections of DAC4,
        ' DAC3, DAC2 and DAC1 as returned by f_sMuxSelectedIndexAsHexValue.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_USI_Slave_1_DACSourceSelectMux", mod_Convert_LongToHexString(lDialogBitGroup, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' Payload for FSP064: eight six-digit fields, a gain and an offset per channel from 4 down
        ' to 1. Each gain is parsed, multiplied by 4194304.0 and rounded by CLng. For example, 1.0
        ' gives 4194304, written as 400000, and 0.5 gives 2097152, written as 200000. Each offset
        ' is encoded like the set values: width 6, limits 11.0 and -11.0.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_USI_Slave_1_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304.0), 6) & _
                                                                                                                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304.0), 6) & _
                                                                                                                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304.0), 6) & _
                                                                                                                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                                                                                                                             mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304.0), 6) & _
                                                                                                                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
#End Region

#End Region
End Class
End Namespace
