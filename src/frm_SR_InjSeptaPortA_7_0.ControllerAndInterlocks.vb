' Sets up and drives one module's configuration form: multiplexers, four PI controllers, a PWM
' generator, DAC channels, high-speed routing multiplexers and a 32-entry interlock list. User
' edits become "WR" requests queued through mod_Events_WriteIntoUSBSendBuffer, each addressed by
' strctModulePosition's USI and module numbers plus a named FSP register. Text boxes are
' range-checked and reformatted on Leave once bFormCompletelyLoaded is set, and the send buttons
' call those same handlers before converting text to hex. The interlock list control works as a
' cursor: code sets piInterlockBitIndex first, then reads or copies, so that order matters
' throughout. A timer queues "RD" polls for the visible tab only, and backs off as the send buffer
' fills.
Option Strict Off
Option Explicit On

Imports System.Math
Imports ACU_Controls
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports iTextSharp.text.html
Imports iTextSharp.text.xml


Namespace Power_Config_Advanced
Partial Friend Class frm_SR_InjSeptaPortA_7_0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts every controller-tab control into its starting state: collapsed, captioned, tooltipped
    ''' and with its fields marked as unchanged. It ends by toggling the live-view checkbox, so that
    ''' handler applies live-view flags and layout to all of them. Each control gets its tooltip
    ''' twice, once through psToolTip and once through the form's ToolTip_SR_InjSepta, so a text
    ''' change must be made in both places.
    ''' </summary>
    Private Sub InitAllControls()

        '-----------------
        '--- Multiplexers
        '-----------------

        ' Multiplexer SetValue C1
        MuxControlADC_SetVal_C1.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        ' Controls start collapsed. The collapsed layout takes effect when
        ' chk_ExpandControl_DoWork runs, which the live-view handler does for every control after
        ' the toggle at the end of this method.
        MuxControlADC_SetVal_C1.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        ' The eight ADC-select multiplexers hide the inverted-output checkbox. The SetValue,
        ' ActValue and PWM input multiplexers further down show it.
        MuxControlADC_SetVal_C1.pbInvertedOutputCheckBoxVisible = False
        ' psControlName is the caption drawn inside the control. It is set from this literal, not
        ' from the object name.
        MuxControlADC_SetVal_C1.psControlName = "ADC SetValue Contr.1"      ' Control Name
        MuxControlADC_SetVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer"
        ' Called after all properties are set, so the values assigned above count as the unchanged
        ' state rather than as pending user edits.
        MuxControlADC_SetVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer")      ' Add Tooltip

        ' Multiplexer SetValue C2
        MuxControlADC_SetVal_C2.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_SetVal_C2.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlADC_SetVal_C2.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_SetVal_C2.psControlName = "ADC SetValue Contr.2"      ' Control Name
        MuxControlADC_SetVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer"
        MuxControlADC_SetVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C2 multiplexer")      ' Add Tooltip

        ' Multiplexer SetValue C3
        MuxControlADC_SetVal_C3.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_SetVal_C3.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlADC_SetVal_C3.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_SetVal_C3.psControlName = "ADC SetValue Contr.3"      ' Control Name
        MuxControlADC_SetVal_C3.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C3 multiplexer"
        MuxControlADC_SetVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C3, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C3 multiplexer")      ' Add Tooltip

        ' Multiplexer SetValue C4
        MuxControlADC_SetVal_C4.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_SetVal_C4.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlADC_SetVal_C4.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_SetVal_C4.psControlName = "ADC SetValue Contr.2"      ' Control Name
        MuxControlADC_SetVal_C4.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C4 multiplexer"
        MuxControlADC_SetVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_SetVal_C4, "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C4 multiplexer")      ' Add Tooltip


        ' Multiplexer ActValue C1
        MuxControlADC_ActVal_C1.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_ActVal_C1.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlADC_ActVal_C1.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_ActVal_C1.psControlName = "ADC ActValue Contr.1"      ' Control Name
        MuxControlADC_ActVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer"
        MuxControlADC_ActVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C1, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C1 multiplexer")      ' Add Tooltip

        ' Multiplexer ActValue C2
        MuxControlADC_ActVal_C2.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_ActVal_C2.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlADC_ActVal_C2.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_ActVal_C2.psControlName = "ADC SetValue Contr.2"      ' Control Name
        MuxControlADC_ActVal_C2.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer"
        MuxControlADC_ActVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C2, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C2 multiplexer")      ' Add Tooltip

        ' Multiplexer ActValue C3
        MuxControlADC_ActVal_C3.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_ActVal_C3.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlADC_ActVal_C3.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_ActVal_C3.psControlName = "ADC ActValue Contr.3"      ' Control Name
        MuxControlADC_ActVal_C3.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C3 multiplexer"
        MuxControlADC_ActVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C3, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C3 multiplexer")      ' Add Tooltip

        ' Multiplexer ActValue C4
        MuxControlADC_ActVal_C4.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_ActVal_C4.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlADC_ActVal_C4.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_ActVal_C4.psControlName = "ADC SetValue Contr.4"      ' Control Name
        MuxControlADC_ActVal_C4.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C4 multiplexer"
        MuxControlADC_ActVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlADC_ActVal_C4, "This multiplexer selects one analog to digital converted signal as possible input of the ActValue C4 multiplexer")      ' Add Tooltip

        ' Multiplexer SetValue C1
        MuxControl_SetVal_C1.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_SetVal_C1.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        ' These SetValue and ActValue multiplexers let the user invert their output, unlike the
        ' ADC-select multiplexers that feed them.
        MuxControl_SetVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C1.psControlName = "SetValue Contr.1"      ' Control Name
        MuxControl_SetVal_C1.psToolTip = "This multiplexer selects one input as SetValue C1"
        MuxControl_SetVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C1, "This multiplexer selects one input as SetValue C1")      ' Add Tooltip

        ' Multiplexer SetValue C2
        MuxControl_SetVal_C2.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_SetVal_C2.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControl_SetVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C2.psControlName = "SetValue Contr.2"      ' Control Name
        MuxControl_SetVal_C2.psToolTip = "This multiplexer selects one input as SetValue C2"
        MuxControl_SetVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C2, "This multiplexer selects one input as SetValue C2")      ' Add Tooltip

        ' Multiplexer SetValue C3
        MuxControl_SetVal_C3.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_SetVal_C3.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControl_SetVal_C3.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C3.psControlName = "SetValue Contr.3"      ' Control Name
        MuxControl_SetVal_C3.psToolTip = "This multiplexer selects one input as SetValue C3"
        MuxControl_SetVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C3, "This multiplexer selects one input as SetValue C3")      ' Add Tooltip

        ' Multiplexer SetValue C4
        MuxControl_SetVal_C4.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_SetVal_C4.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControl_SetVal_C4.pbInvertedOutputCheckBoxVisible = True
        MuxControl_SetVal_C4.psControlName = "SetValue Contr.4"      ' Control Name
        MuxControl_SetVal_C4.psToolTip = "This multiplexer selects one input as SetValue C4"
        MuxControl_SetVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SetVal_C4, "This multiplexer selects one input as SetValue C4")      ' Add Tooltip

        ' Multiplexer ActValue C1
        MuxControl_ActVal_C1.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_ActVal_C1.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControl_ActVal_C1.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C1.psControlName = "ActValue Contr.1"      ' Control Name
        MuxControl_ActVal_C1.psToolTip = "This multiplexer selects one input as ActValue C1"
        MuxControl_ActVal_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C1, "This multiplexer selects one input as ActValue C1")      ' Add Tooltip

        ' Multiplexer ActValue C2
        MuxControl_ActVal_C2.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_ActVal_C2.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControl_ActVal_C2.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C2.psControlName = "ActValue Contr.2"      ' Control Name
        MuxControl_ActVal_C2.psToolTip = "This multiplexer selects one input as ActValue C2"
        MuxControl_ActVal_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C2, "This multiplexer selects one input as ActValue C2")      ' Add Tooltip

        ' Multiplexer ActValue C3
        MuxControl_ActVal_C3.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_ActVal_C3.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControl_ActVal_C3.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C3.psControlName = "ActValue Contr.3"      ' Control Name
        MuxControl_ActVal_C3.psToolTip = "This multiplexer selects one input as ActValue C3"
        MuxControl_ActVal_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C3, "This multiplexer selects one input as ActValue C3")      ' Add Tooltip

        ' Multiplexer ActValue C4
        MuxControl_ActVal_C4.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControl_ActVal_C4.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControl_ActVal_C4.pbInvertedOutputCheckBoxVisible = True
        MuxControl_ActVal_C4.psControlName = "ActValue Contr.4"      ' Control Name
        MuxControl_ActVal_C4.psToolTip = "This multiplexer selects one input as ActValue C4"
        MuxControl_ActVal_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_ActVal_C4, "This multiplexer selects one input as ActValue C4")  ' Add Tooltip

        '-------------------------
        '--- CONTROLLER
        '-------------------------
        ' ----------------
        ' --- Controller 1
        ' ----------------
        ' Pi Controller
        PiController_C1.pbchk_ExpandControl = False                                               ' Expand Button is unchecked
        ' For the PI controllers, pbExpandControlPossible plays the part that
        ' pbExpandControlButtonVisible plays for the multiplexers.
        PiController_C1.pbExpandControlPossible = True                                              'Expand Button is visible
        PiController_C1.psControlName = "PI Controller 1"                                        ' Control Name
        ' The static-value output comparator is switched off for all four controllers, and their
        ' expert-mode checkbox is hidden on the next line.
        PiController_C1.pbStaticValueOutComparatorEnable = False
        PiController_C1.pbchk_ExpertMode_Visible = False     'make invisible 
        PiController_C1.ChangeAllFieldBackColorsToUnchangedFieldContent()                        ' Change all fields to green, because they are unchanged and writen into device already 


        ' ----------------
        ' --- Controller 2
        ' ----------------
        ' Pi Controller
        PiController_C2.pbchk_ExpandControl = False                                               ' Expand Button is unchecked
        PiController_C2.pbExpandControlPossible = True                                              'Expand Button is visible
        PiController_C2.psControlName = "PI Controller 2"                                        ' Control Name
        PiController_C2.pbStaticValueOutComparatorEnable = False
        PiController_C2.pbchk_ExpertMode_Visible = False     'make invisible 

        ' Unlike the multiplexers, the PI controllers get no form tooltip and no psToolTip here.
        PiController_C2.ChangeAllFieldBackColorsToUnchangedFieldContent()                        ' Change all fields to green, because they are unchanged and writen into device already 

        ' ----------------
        ' --- Controller 3
        ' ----------------
        ' Pi Controller
        PiController_C3.pbchk_ExpandControl = False                                               ' Expand Button is unchecked
        PiController_C3.pbExpandControlPossible = True                                              'Expand Button is visible
        PiController_C3.psControlName = "PI Controller 3"                                        ' Control Name
        PiController_C3.pbStaticValueOutComparatorEnable = False
        PiController_C3.pbchk_ExpertMode_Visible = False     'make invisible 
        PiController_C3.ChangeAllFieldBackColorsToUnchangedFieldContent()                        ' Change all fields to green, because they are unchanged and writen into device already 


        ' ----------------
        ' --- Controller 4
        ' ----------------
        ' Pi Controller
        PiController_C4.pbchk_ExpandControl = False                                               ' Expand Button is unchecked
        PiController_C4.pbExpandControlPossible = True                                              'Expand Button is visible
        PiController_C4.psControlName = "PI Controller 4"                                        ' Control Name
        PiController_C4.pbStaticValueOutComparatorEnable = False
        PiController_C4.pbchk_ExpertMode_Visible = False     'make invisible 

        PiController_C4.ChangeAllFieldBackColorsToUnchangedFieldContent()                        ' Change all fields to green, because they are unchanged and writen into device already 


        ' Multiplexer SetPWM Value
        MuxControlSetPWM_0_Value.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlSetPWM_0_Value.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        ' The four PWM input multiplexers show the inverted-output checkbox, like the SetValue and
        ' ActValue multiplexers.
        MuxControlSetPWM_0_Value.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetPWM_0_Value.psControlName = "PWM Generator 0° Input"      ' Control Name
        MuxControlSetPWM_0_Value.psToolTip = "This multiplexer selects the PWM 0° Input signal"
        MuxControlSetPWM_0_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_0_Value, "This multiplexer selects the PWM 0° Input signal")      ' Add Tooltip

        ' Multiplexer SetPWM Value
        MuxControlSetPWM_90_Value.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlSetPWM_90_Value.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlSetPWM_90_Value.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetPWM_90_Value.psControlName = "PWM Generator 90° Input"      ' Control Name
        MuxControlSetPWM_90_Value.psToolTip = "This multiplexer selects the PWM 0° Input signal"
        MuxControlSetPWM_90_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_90_Value, "This multiplexer selects the PWM 90° Input signal")      ' Add Tooltip

        ' Multiplexer SetPWM Value
        MuxControlSetPWM_180_Value.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlSetPWM_180_Value.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlSetPWM_180_Value.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetPWM_180_Value.psControlName = "PWM Generator 180° Input"      ' Control Name
        MuxControlSetPWM_180_Value.psToolTip = "This multiplexer selects the PWM 180° Input signal"
        MuxControlSetPWM_180_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_180_Value, "This multiplexer selects the PWM 180° Input signal")      ' Add Tooltip

        ' Multiplexer SetPWM Value
        MuxControlSetPWM_270_Value.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlSetPWM_270_Value.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        MuxControlSetPWM_270_Value.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetPWM_270_Value.psControlName = "PWM Generator 270° Input"      ' Control Name
        MuxControlSetPWM_270_Value.psToolTip = "This multiplexer selects the PWM 270° Input signal"
        MuxControlSetPWM_270_Value.ChangeAllFieldBackColorsToUnchangedFieldContent()                                               ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(MuxControlSetPWM_270_Value, "This multiplexer selects the PWM 270° Input signal")      ' Add Tooltip

        '-------------------------
        '--- PWM Generator
        '-------------------------
        PWM_GeneratorInjSepta_7_2.pbchk_ExpandControl = False
        PWM_GeneratorInjSepta_7_2.psControlName = "Injection Septa PWM Generator"
        ' Mode index 4 is preselected before the fields are marked unchanged, so it counts as the
        ' value already in the device. Mode selection stays enabled for the user.
        PWM_GeneratorInjSepta_7_2.piModeSelectedIndex = 4
        PWM_GeneratorInjSepta_7_2.pbModeEnable = True
        PWM_GeneratorInjSepta_7_2.ChangeAllFieldBackColorsToUnchangedFieldContent()                        ' Change all fields to green, because they are unchanged and writen into device already 
        ' Only the PWM generator gets a form tooltip here. Its psControlName is set, but no
        ' psToolTip is.
        ToolTip_SR_InjSepta.SetToolTip(PWM_GeneratorInjSepta_7_2, "This PWM generator generates 4 firing signals chopper mode with 0°,90!,180°and 270°phase shifted")

        ' Setting True and then False makes CheckedChanged fire at least once, whatever the
        ' designer's initial state. If the box starts unchecked it fires twice; if it starts
        ' checked, only the False assignment fires. Either way the handler runs and leaves live
        ' view disabled.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the live-view flag on the 24 per-channel controls (six per channel for channels 1 to 4)
    ''' and on the four PWM input multiplexers, then re-runs the expand logic of all of them. The
    ''' enable and disable branches list the same controls and must be kept in step. The timer reads
    ''' the Checked state on its own to decide whether to poll the controller registers.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged

        If chk_ControllerLiveView.Checked = True Then
            ' The green and coral colours, with the matching text, are the only visible sign of
            ' the state; the same scheme is used for the environment live-view checkbox.
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"

            ' Format(n, "0") turns 1 to 4 into "1" to "4", so "MuxControlADC_SetVal_C" becomes
            ' "MuxControlADC_SetVal_C1" and so on. Controls(name) only searches direct children of
            ' TabControllerConfiguration and returns Nothing for an unknown key, so renaming such
            ' a control, or moving it into a panel, makes the property access throw a
            ' NullReferenceException.
            For iChannelNr As Integer = 1 To 4
                CType(TabControllerConfiguration.Controls("MuxControlADC_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControl_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControlADC_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControl_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                ' DifferenceMultiplierC1 to C4 are switched here and expanded below, but
                ' InitAllControls does not configure them.
                CType(TabControllerConfiguration.Controls("DifferenceMultiplierC" & Format(iChannelNr, "0")), ACU_Controls.DifferenceMultiplierControl).pbLiveViewEnabled = True
                ' CType throws InvalidCastException if a control of this name is not a
                ' PIControllerControl_7_1, so the type in the cast must follow the designer.
                CType(TabControllerConfiguration.Controls("PiController_C" & Format(iChannelNr, "0")), ACU_Controls.PIControllerControl_7_1).pbLiveViewEnabled = True
            Next iChannelNr

            ' MUX PWM
            MuxControlSetPWM_0_Value.pbLiveViewEnabled = True
            MuxControlSetPWM_90_Value.pbLiveViewEnabled = True
            MuxControlSetPWM_180_Value.pbLiveViewEnabled = True
            MuxControlSetPWM_270_Value.pbLiveViewEnabled = True
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"


            ' Mirrors the enable loop with False. A control added to one loop must also be added
            ' to the other.
            For iChannelNr As Integer = 1 To 4
                CType(TabControllerConfiguration.Controls("MuxControlADC_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("MuxControl_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("MuxControlADC_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("MuxControl_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("DifferenceMultiplierC" & Format(iChannelNr, "0")), ACU_Controls.DifferenceMultiplierControl).pbLiveViewEnabled = False
                CType(TabControllerConfiguration.Controls("PiController_C" & Format(iChannelNr, "0")), ACU_Controls.PIControllerControl_7_1).pbLiveViewEnabled = False
            Next iChannelNr

            ' MUX PWM
            MuxControlSetPWM_0_Value.pbLiveViewEnabled = False
            MuxControlSetPWM_90_Value.pbLiveViewEnabled = False
            MuxControlSetPWM_180_Value.pbLiveViewEnabled = False
            MuxControlSetPWM_270_Value.pbLiveViewEnabled = False
        End If

        ' --------------------------------------
        ' --- Call event for expanding control
        ' --------------------------------------
        For iChannelNr As Integer = 1 To 4
            ' Runs after the live-view flag has changed, for every control whether expanded or
            ' not, so each one lays itself out again with its new flag. The lookup carries the
            ' same NullReferenceException risk as the loops above.
            CType(TabControllerConfiguration.Controls("MuxControlADC_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("MuxControl_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("MuxControlADC_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("MuxControl_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("DifferenceMultiplierC" & Format(iChannelNr, "0")), ACU_Controls.DifferenceMultiplierControl).chk_ExpandControl_DoWork()
            CType(TabControllerConfiguration.Controls("PiController_C" & Format(iChannelNr, "0")), ACU_Controls.PIControllerControl_7_1).chk_ExpandControl_DoWork()
        Next iChannelNr

        ' --- Call event for expanding the PWM multiplexers
        MuxControlSetPWM_0_Value.chk_ExpandControl_DoWork()
        MuxControlSetPWM_90_Value.chk_ExpandControl_DoWork()
        MuxControlSetPWM_180_Value.chk_ExpandControl_DoWork()
        MuxControlSetPWM_270_Value.chk_ExpandControl_DoWork()

    End Sub

    ''' <summary>
    ''' Sends set value A. First it runs the Leave handler so the text is limited and formatted,
    ''' then it converts that text to a double and to a hex string with the same limits and scale
    ''' arguments used for the DAC offsets, and queues it for register FSP030_SetValue_A.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_SendSetValueA.Click
        ' The text box is passed as sender so the handler can take its name ("tbo_SetValueA"
        ' becomes "SetValueA"); e is never read there, so Nothing is enough. While
        ' bFormCompletelyLoaded is False the handler changes nothing, and the text is converted as
        ' typed.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing) ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#))
    End Sub

    ''' <summary>
    ''' Same sequence as set value A with tbo_SetValueB and register FSP031; C and D below use
    ''' FSP032 and FSP033. The four handlers differ only in text box and register name.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_SendSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)     ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#))
    End Sub

    Private Sub btn_WriteSetValueC_Click() Handles btn_SendSetValueC.Click
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)     ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#))
    End Sub

    Private Sub btn_WriteSetValueD_Click() Handles btn_SendSetValueD.Click
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)     ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#))
    End Sub

    ''' <summary>
    ''' Shared Leave handler for the four set-value boxes, also called directly by the send buttons.
    ''' It gets its label by dropping the first four characters of the control name, so every box
    ''' must keep a four-character prefix such as "tbo_".
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave, tbo_SetValueC.Leave, tbo_SetValueD.Leave
        Dim tbo_Sender As System.Windows.Forms.TextBox
        Dim sCharacterRemoved As String

        ' Convert sender to textbox for access to the textbox functions
        tbo_Sender = CType(sender, System.Windows.Forms.TextBox)
        ' Cut "tbo_" from the control name (First four digits)
        sCharacterRemoved = Microsoft.VisualBasic.Right(tbo_Sender.Name, Len(tbo_Sender.Name) - 4)

        ' Limit, Change color of field and add AU
        If bFormCompletelyLoaded Then
            ' Limits are 11.0 to -11.0 with unit "V" and format "0.00", the same range passed to
            ' the hex conversion in the send handlers. The label ("SetValueA") is used both in the
            ' message prefix and as the field name.
            tbo_Sender.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_Sender.Text, 11.0#, -11.0#, "The """ & sCharacterRemoved & """ must not", "V", "0.00", sCharacterRemoved, False)
        End If
    End Sub

    ''' <summary>
    ''' Queues the module's parameter writes through SendModuleParameters, passing False.
    ''' </summary>
    Private Sub btn_WriteParamToRAM_Click() Handles btn_WriteParamToRAM.Click
        ' -------------------------------------------------------------------------------------
        ' --- Calling Subroutine for generating and writing USB string to array ---------------
        ' -------------------------------------------------------------------------------------
        SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Queues two DAC writes. FSP063 carries a 2-hex-digit polarity byte followed by the four mux
    ''' selections, DAC4 first and DAC1 last. FSP064 carries, for channels 4 down to 1, a 6-digit
    ''' gain (text times 4194304, so a gain of 1.0 gives 4194304, "400000") followed by a 6-digit
    ''' offset converted like the set values. Six hex digits hold at most 16777215, which is just
    ''' under a gain of 4.0. Option Strict Off lets the Double product become a Long implicitly.
    ''' </summary>
    Private Sub WriteDAC_Settings()
        Dim iTemp As Int64

        iTemp = 0

        'generate DAC Input Polarity Values
        iTemp = mod_Functions.mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        ' DAC channel n sets bit n-1 when its output is inverted. With the bit weights used
        ' elsewhere in this form, DAC1 and DAC3 inverted give 1 + 4 = 5, sent as "05". Adding
        ' works like a bit-OR here because every call uses a different bit.
        iTemp = iTemp + mod_Functions.mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        iTemp = iTemp + mod_Functions.mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        ' The polarity value is formatted to two hex digits and placed before the mux fields. The
        ' mux fields follow in reverse channel order, so the device order must be kept if channels
        ' are added.
        iTemp = iTemp + mod_Functions.mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' -----------------------------------------------------------------------------------------------
        ' --- Generate USB string for writing to device
        ' -----------------------------------------------------------------------------------------------
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_USI_Slave_1_DACSourceSelectMux", _
         mod_Convert.mod_Convert_LongToHexString(iTemp, 2) & _
         MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
         MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
         MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
         MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        '  FSP064_USI_Slave_1_DACGain_Offset
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_USI_Slave_1_DACGain_Offset", _
                                               mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304, 6) & _
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#) & _
                                               mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304, 6) & _
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#) & _
                                               mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304, 6) & _
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#) & _
                                               mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304, 6) & _
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0#, -11.0#, 32, 0.000000005122274161577754#))
    End Sub

#Region "Environment data and interlock list"
    ''' <summary>
    ''' Keeps the interlock name prefix in step with the module name. USI and module numbers are
    ''' appended as hex with no separator; for example, name "Septa", USI 2 and module 11 give
    ''' "Septa 2B".
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Only the look of the checkbox changes here; the timer reads Checked on each tick to decide
    ''' whether to poll the environment registers.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim checkbox As CheckBox = CType(sender, CheckBox)
        If checkbox.Checked = True Then
            checkbox.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            checkbox.Text = "Live View Enabled"
        Else
            checkbox.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            checkbox.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Builds a multi-line text with the module serial number, the seven comparator module serial
    ''' numbers and the MDS information, and puts it on the clipboard.
    ''' </summary>
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim sClipboardText As String = ""
        sClipboardText = "SR_InjSepta Module S/N: " & lbl_SR_InjSeptaReadSN.Text & vbNewLine

        '##################################
        'Save Comparator Module S/N
        '##################################
        Dim i As Integer

        For i = 0 To 6
            ' Labels lbl_ComparatorModuleSN1 to 7 are found by name among the direct children of
            ' TabEnvironmentData. A missing or renamed label returns Nothing and the .Text access
            ' throws.
            sClipboardText = sClipboardText & "Comparator module " & Format((i + 1), "0") & " S/N: " & CType(TabEnvironmentData.Controls("lbl_ComparatorModuleSN" & Format((i + 1), "0")), Label).Text & vbNewLine
        Next

        ' The MDS text comes from the module position; the False argument is passed through
        ' unchanged.
        sClipboardText = sClipboardText & mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        ' The text always starts with the fixed serial-number prefix, so it is never empty, which
        ' Clipboard.SetText would reject.
        My.Computer.Clipboard.SetText(sClipboardText)
    End Sub

    ''' <summary>
    ''' The label is the control name without its first four characters, "FieldToleranceBand".
    ''' </summary>
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        Dim sOptionName As String = Microsoft.VisualBasic.Right(tbo_FieldToleranceBand.Name, Len(tbo_FieldToleranceBand.Name) - 4)

        ' Range 0 to 1000 mV with format "0", applied only after the form has finished loading.
        If bFormCompletelyLoaded Then tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & sOptionName & """ value must not", "mV", "0", sOptionName, False)
    End Sub

    ''' <summary>
    ''' Green means the configuration is added to the parameters and yellow means it is not. The
    ''' main form is told the new state for this module position on every change, including changes
    ''' made by code.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add SR_InjSepta configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add SR_InjSepta configuration to parameters"
        End If
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Fills the interlock list with exactly 32 entries for bits 0 to 31. Each entry is built by
    ''' setting the control's staging properties and then calling AddNewInterlockToAllLists. The
    ''' mask writers and the timer later read entries back by bit index.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' An upper bound of 32 gives 33 elements, 0 to 32. ReDim without Preserve drops any
        ' earlier contents. The blocks below add entries for bits 0 to 31.
        ReDim FriendClass_strctInterlockData(FriendClass_ciNumberOfModuleInterlocks)

        ' Hides the PSS, external-controller-lock, module-controller-lock and main-contactor bit
        ' selectors for this module.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False

        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' Four trip lines, matching the four Tripline1 to 4 connectable and connected properties
        ' set on every entry.
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The new interlock model is forced on and its checkbox hidden, so
        ' WriteFSP011_InterlockMasksConfiguration takes its three-mask branch unless the checked
        ' state is changed elsewhere.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        'Comparators base board
        Dim Index As Integer
        ' No bit index is set while the entries are added. The loop ranges and the later reads by
        ' bit index assume one entry per call, in this order: comparators 0 to 13, unused 14 and
        ' 15, optical 16 to 23, quench detection 24, electrical 25 to 28, USI_Slave3 29,
        ' USI_Slave1 30, spare 31. Moving or removing a block shifts every entry after it.
        For Index = 0 To 13
            ' Staging properties keep their values between entries, so each block sets them all
            ' again. pbInterlockComparatorValuePositive is set only in this loop; later entries
            ' inherit the value of the last comparator, index 13, which is False.
            InterlocklistControl.piInterlockType = 1
            ' Index 0 to 13 gives "Comparator 01" to "Comparator 14". Bits 2k and 2k+1 form one
            ' pair; the timer fills them from the positive and negative thresholds of comparator
            ' module k.
            InterlocklistControl.psInterlockName = "Comparator " & Format((Index + 1), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            ' Even bits are marked positive and odd bits negative, matching the timer's use of the
            ' positive threshold for even bits and the negative threshold for odd bits.
            If (((Index) Mod 2) = 0) Then
                'Even
                InterlocklistControl.pbInterlockComparatorValuePositive = True
            Else
                'Uneven
                InterlocklistControl.pbInterlockComparatorValuePositive = False
            End If
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Comparator bits can be connected to all four trip lines, start connected to all
            ' four, and the user may edit these connections.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' Both capture flags are True. The mask writer sets a mask bit when a capture flag is
            ' False, so these bits start cleared in both capture masks.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            ' Conditional enable is supported but off, so the third mask written by WriteFSP011
            ' starts with these bits cleared.
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            ' Adds the staged values as the next entry; its position, not Index, decides which bit
            ' it becomes.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Unused bits
        For Index = 14 To 15
            ' Type 0 with pbInterlockBitIsInUse False marks an unused bit. The name uses Index
            ' directly, giving "Unused Bit14" and "Unused Bit15".
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit" & Format((Index), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Unused bits cannot be connected to any trip line and their connections cannot be
            ' edited.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' With capture switched off, these bits are set in both capture masks sent to the
            ' device.
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Optical interlocks base board
        For Index = 16 To 23
            ' Optical interlocks use type 3. Index - 15 numbers them "Optical Interlock 01" to
            ' "08" for bits 16 to 23.
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " & Format((Index - 15), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Unlike the comparator bits, optical bits have a hardware disable jumper and start as
            ' armed by it, in both the set value and the actual value.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Quench Detection
        InterlocklistControl.piInterlockType = 3
        ' A single entry at bit 24 with the same type and settings as the optical interlocks.
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        'Electrical interlocks base board
        For Index = 25 To 28
            ' Electrical interlocks use type 2. Index - 24 numbers them "01" to "04" for bits 25
            ' to 28.
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & Format((Index - 24), "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'USI Slave3 HighSpeed
        InterlocklistControl.piInterlockType = 7
        ' Bit 29 has type 7, with no trip-line connection and both captures off. It still supports
        ' conditional enable and the digital filter.
        InterlocklistControl.psInterlockName = "USI_Slave3_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        'USI Slave1 HighSpeed
        InterlocklistControl.piInterlockType = 7
        ' Bit 30 is set up the same way as bit 29, for USI slave 1.
        InterlocklistControl.psInterlockName = "USI_Slave1_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        'Unused fast optical bit (used as spare bit)
        InterlocklistControl.piInterlockType = 0
        ' Bit 31 is a spare with the same settings as bits 14 and 15, named explicitly "Unused
        ' Bit31" because it is not in a loop.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        ' The 32nd entry. The entry count must match FriendClass_ciNumberOfModuleInterlocks,
        ' because the writers and the timer read every index up to it minus one.
        InterlocklistControl.AddNewInterlockToAllLists()

    End Sub

    ''' <summary>
    ''' The masks are queued before the digital filter settings. Each write re-reads all 32 entries
    ''' from the list.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' Both writers read the list entries again; the list is not cached, so edits made in the
        ' list just before the click are included.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' This builds the 32-bit disabled-filter mask and the delay code from cbo_DigFilterDelay, then
    ''' queues both in one write.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        ' Int64 is used because bit 31 alone is more than Integer.MaxValue.
        Dim localValue As Int64 = 0
        ' Delay code sent after the mask; it is derived from the delay combo's index below.
        Dim localC As Long
        Dim Index As Integer

        ' Cursor pattern: set piInterlockBitIndex, then ReadInterlockDataFromInterlockList loads
        ' that entry into the staging properties. After the loop the index is left at the last
        ' bit.
        For Index = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = Index
            'Get interlock data and write it into the associated array
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' The flag is inverted, so this index's bit follows a disabled digital filter.
            localValue = localValue + mod_Functions_GenerateBitValue(Index, Not (InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
        Next

        ' Index 0 gives 0 and index n gives 10^(n-1): index 1 gives 1, index 2 gives 10, index 4
        ' gives 1000. Four hex digits hold up to 65535, so index 5 (10000, "2710") is the largest
        ' that fits.
        Select Case cbo_DigFilterDelay.SelectedIndex
            Case 0
                localC = 0
            Case Else
                ' 10 ^ x is a Double, and Option Strict Off converts it to Long implicitly. With
                ' no selection (index -1) the result is 0.01, which becomes 0, the same as index
                ' 0.
                localC = 10 ^ (cbo_DigFilterDelay.SelectedIndex - 1)
        End Select

        ' The payload is the 32-bit mask as 8 hex digits followed by the delay as 4 hex digits,
        ' 12 characters in all.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_InputFilterDelay_USI_Slave_1", mod_Convert_LongToHexString(localValue, 8) & mod_Convert_LongToHexString(localC, 4))
    End Sub

    ''' <summary>
    ''' This builds three 32-bit masks from all list entries, then queues them in one write.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' The three masks are Int64 because bit 31 alone exceeds Integer.MaxValue, and each gets
        ' one bit per list entry.
        Dim lOpticalInterlockMaskValue As Int64 = 0
        Dim lPendingInterlockMaskValue As Int64 = 0
        Dim lMemorizedInterlockMaskValue As Int64 = 0
        Dim Index As Integer

        For Index = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = Index
            'Get interlock data and write it into the associated array
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Bit n of lOpticalInterlockMaskValue is set when entry n does not capture pending
            ' interlocks, and bit n of lPendingInterlockMaskValue when it does not capture
            ' memorized ones. With the defaults from InitInterlockListControl, bits 14, 15, 29, 30
            ' and 31 are set in both, giving "E000C000".
            lOpticalInterlockMaskValue = lOpticalInterlockMaskValue + mod_Functions_GenerateBitValue(Index, Not (InterlocklistControl.pbCapturePendingInterlock))
            lPendingInterlockMaskValue = lPendingInterlockMaskValue + mod_Functions_GenerateBitValue(Index, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
            ' This mask is the only one with positive logic: bit n is set when entry n is
            ' conditionally enabled. With the defaults it is "00000000".
            lMemorizedInterlockMaskValue = lMemorizedInterlockMaskValue + mod_Functions_GenerateBitValue(Index, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next

        'Write into the modules RAM
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            ' The new-model frame holds three 8-digit fields in the order lMemorized, lPending,
            ' lOptical, 24 hex digits in all. The other branch sends only lPending and lOptical,
            ' 16 digits. Eight hex digits carry exactly the 32 bits 0 to 31.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lMemorizedInterlockMaskValue, 8) & mod_Convert_LongToHexString(lPendingInterlockMaskValue, 8) & mod_Convert_LongToHexString(lOpticalInterlockMaskValue, 8))
        Else
            ' Older frame: the same register name with only two 8-digit masks.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lPendingInterlockMaskValue, 8) & mod_Convert_LongToHexString(lOpticalInterlockMaskValue, 8))
        End If
    End Sub

    ''' <summary>
    ''' Runs when the list raises UpdateInterlockList and copies the displayed names of the even
    ''' bits 0 to 12, the first bit of each comparator pair, into the seven channel labels. It
    ''' leaves piInterlockBitIndex at 12, so code that reads the list afterwards must set its own
    ''' index.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        InterlocklistControl.piInterlockBitIndex = 0
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel1.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel2.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel3.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel5.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 10
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel6.Text = InterlocklistControl.psInterlockTFTDisplayedName
        InterlocklistControl.piInterlockBitIndex = 12
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_LabelChannel7.Text = InterlocklistControl.psInterlockTFTDisplayedName
    End Sub

#End Region

#Region "High-speed channels, DAC settings and live view"
    ''' <summary>
    ''' Sets up the eight high-speed multiplexers: two inputs, two ADC selectors and four USI send
    ''' halves. Unlike the DAC and controller multiplexers, these are not reset to the
    ''' unchanged-field colour here.
    ''' </summary>
    Private Sub SetHS_Buttons()
        'ToolTipp info: A empty ToolTipp text does not show the ToolTipp -> it denotes that there shall be no ToolTipp

#Region "Tooltipp Sektion - HS Mux "
#Region "super USI Clock"
        ' Inputs A and B are the two fields written together to FSP062 by WriteHighSpeedParam.
        MuxControl_HighspeedInput_A.pbExpandControlButtonVisible = True
        MuxControl_HighspeedInput_A.pbchk_ExpandControl = False
        MuxControl_HighspeedInput_A.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedInput_A.psControlName = "Incoming HS Data mux A"
        MuxControl_HighspeedInput_A.psToolTip = "This multiplexer selects the high speed incoming signal"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedInput_A, "This multiplexer selects the high speed incoming signal")

        MuxControl_HighspeedInput_B.pbExpandControlButtonVisible = True
        MuxControl_HighspeedInput_B.pbchk_ExpandControl = False
        MuxControl_HighspeedInput_B.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedInput_B.psControlName = "Incoming HS Data mux B"
        MuxControl_HighspeedInput_B.psToolTip = "This multiplexer selects the high speed incoming signal"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedInput_B, "This multiplexer selects the high speed incoming signal")
#End Region


#Region "ADC Related to HS Output Buffer"
        ' The ADC selectors A and B end the FSP061 payload, with B before A.
        MuxControl_HighspeedOutputADC_A.pbExpandControlButtonVisible = True
        MuxControl_HighspeedOutputADC_A.pbchk_ExpandControl = False
        MuxControl_HighspeedOutputADC_A.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedOutputADC_A.psControlName = "ADC Outgoing HS Data mux A"
        MuxControl_HighspeedOutputADC_A.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedOutputADC_A, "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux")

        MuxControl_HighspeedOutputADC_B.pbExpandControlButtonVisible = True
        MuxControl_HighspeedOutputADC_B.pbchk_ExpandControl = False
        MuxControl_HighspeedOutputADC_B.pbInvertedOutputCheckBoxVisible = False
        MuxControl_HighspeedOutputADC_B.psControlName = "ADC Outgoing HS Data mux B"
        MuxControl_HighspeedOutputADC_B.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_HighspeedOutputADC_B, "This multiplexer selects one analog to digital converted signal as possible input of the Outgoing HS Data mux")
#End Region

#Region "USI Slave Output SEND - HS "
        ' Each USI link has an upper and a lower multiplexer, and WriteHighSpeedParam sends the
        ' lower one before the upper one.
        MuxControl_SendingHS_USI1_Up.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI1_Up.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI1_Up.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI1_Up.psControlName = "HS USI 1 Up"
        MuxControl_SendingHS_USI1_Up.psToolTip = "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 1"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI1_Up, "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 1")

        MuxControl_SendingHS_USI1_Dw.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI1_Dw.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI1_Dw.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI1_Dw.psControlName = "HS USI 1 Dw"
        MuxControl_SendingHS_USI1_Dw.psToolTip = "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 1"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI1_Dw, "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 1")

        MuxControl_SendingHS_USI3_Up.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI3_Up.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI3_Up.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI3_Up.psControlName = "HS USI 3 Up"
        MuxControl_SendingHS_USI3_Up.psToolTip = "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 3"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI3_Up, "This multiplexer selects the upper 14 bits of the outgoing high speed data for the USI 3")

        MuxControl_SendingHS_USI3_Dw.pbExpandControlButtonVisible = True
        MuxControl_SendingHS_USI3_Dw.pbchk_ExpandControl = False
        MuxControl_SendingHS_USI3_Dw.pbInvertedOutputCheckBoxVisible = False
        MuxControl_SendingHS_USI3_Dw.psControlName = "HS USI 3 Dw"
        MuxControl_SendingHS_USI3_Dw.psToolTip = "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 3"
        ToolTip_SR_InjSepta.SetToolTip(MuxControl_SendingHS_USI3_Dw, "This multiplexer selects the lower 14 bits of the outgoing high speed data for the USI 3")
#End Region
#End Region
    End Sub

    ''' <summary>
    ''' Builds both high-speed payloads by joining each multiplexer's selected index as hex text,
    ''' with no separators, so only the position tells the fields apart. FSP061 order: USI3 Dw, USI3
    ''' Up, USI1 Dw, USI1 Up, ADC B, ADC A. Reordering the operands changes which field each
    ''' multiplexer lands in.
    ''' </summary>
    Private Sub WriteHighSpeedParam()
        ' sCommand, iUSINr, iModuleNr, sParName, sValue
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP061_USI_Slave_1_Backchannel_InputSourceSelectionMultiplexer", MuxControl_SendingHS_USI3_Dw.f_sMuxSelectedIndexAsHexValue + MuxControl_SendingHS_USI3_Up.f_sMuxSelectedIndexAsHexValue + MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue + _
                                          MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue + MuxControl_HighspeedOutputADC_B.f_sMuxSelectedIndexAsHexValue + MuxControl_HighspeedOutputADC_A.f_sMuxSelectedIndexAsHexValue)

        ' FSP062 carries input B followed by input A.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP062_USI_Slave_1_HighSpeed_InputSourceSelectionMultiplexer", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue + MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Queues only the two high-speed registers, not the DAC or interlock settings.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

    ''' <summary>
    ''' Passes this form's Name so the setup form can tell which module form made the request.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(sender As Object, e As EventArgs) Handles btn_DefineHS_DummyModuleUSI3.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Sets up the four DAC multiplexers the same way as the others and marks their fields
    ''' unchanged.
    ''' </summary>
    Private Sub SetModuleCfg_Buttons()

#Region "Test and develop auto resize and arragnge"
#Region "Test and develop auto resize and arragnge - Set DAC buttons"

        MuxControlDAC1.pbExpandControlButtonVisible = True
        MuxControlDAC1.pbchk_ExpandControl = False
        ' The inverted-output checkbox is hidden, yet WriteDAC_Settings still reads
        ' pbInvertedOutput of all four DAC multiplexers to build the polarity bits.
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC1.psControlName = "DAC ch1 mux"
        MuxControlDAC1.psToolTip = "This multiplexer selects DAC channel 1 input signal"
        MuxControlDAC1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC1, "This multiplexer selects DAC channel 1 input signal")

        MuxControlDAC2.pbExpandControlButtonVisible = True
        MuxControlDAC2.pbchk_ExpandControl = False
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC2.psControlName = "DAC ch2 mux"
        MuxControlDAC2.psToolTip = "This multiplexer selects DAC channel 2 input signal"
        MuxControlDAC2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC2, "This multiplexer selects DAC channel 2 input signal")

        MuxControlDAC3.pbExpandControlButtonVisible = True
        MuxControlDAC3.pbchk_ExpandControl = False
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC3.psControlName = "DAC ch3 mux"
        MuxControlDAC3.psToolTip = "This multiplexer selects DAC channel 3 input signal"
        MuxControlDAC3.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC3, "This multiplexer selects DAC channel 3 input signal")

        MuxControlDAC4.pbExpandControlButtonVisible = True
        MuxControlDAC4.pbchk_ExpandControl = False
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = False
        MuxControlDAC4.psControlName = "DAC ch4 mux"
        MuxControlDAC4.psToolTip = "This multiplexer selects DAC channel 4 input signal"
        MuxControlDAC4.ChangeAllFieldBackColorsToUnchangedFieldContent()
        ToolTip_SR_InjSepta.SetToolTip(MuxControlDAC4, "This multiplexer selects DAC channel 4 input signal")
#End Region
#End Region
    End Sub

    ''' <summary>
    ''' Shared Leave handler for the four DAC gain boxes. The limits come from the form fields
    ''' dMaxDACGainValue and dMinDACGainValue, and the format "0.0000" has no unit.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(sender As Object, e As EventArgs) Handles tbo_DACGain_1.Leave, _
                                                                                       tbo_DACGain_2.Leave, _
                                                                                       tbo_DACGain_3.Leave, _
                                                                                       tbo_DACGain_4.Leave
        'local triggered subroutine level declarations
        Dim ctl_ThisTextBox As TextBox
        Dim sString As String
        ctl_ThisTextBox = sender

        ' "tbo_DACGain_1" becomes "DACGain_1", used in the message "The DACGain_1 value must not"
        ' and as the field name "DAC DACGain_1".
        sString = Microsoft.VisualBasic.Right(ctl_ThisTextBox.Name, Len(ctl_ThisTextBox.Name) - 4)

        If bFormCompletelyLoaded Then
            ctl_ThisTextBox.Text = mod_Strings_CheckAndFormatValue(ctl_ThisTextBox.Text, dMaxDACGainValue, dMinDACGainValue, _
                                                                   "The " & sString & " value must not", "", "0.0000", "DAC " & sString, False)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme as the gain handler, with the offset limits dMaxDACOffsetValue and
    ''' dMinDACOffsetValue.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(sender As Object, e As EventArgs) Handles tbo_DACOffset_1.Leave, _
                                                                                         tbo_DACOffset_2.Leave, _
                                                                                         tbo_DACOffset_3.Leave, _
                                                                                         tbo_DACOffset_4.Leave
        'local triggered subroutine level declarations
        Dim ctl_ThisTextBox As TextBox

        Dim sString As String
        ctl_ThisTextBox = sender

        sString = Microsoft.VisualBasic.Right(ctl_ThisTextBox.Name, Len(ctl_ThisTextBox.Name) - 4)

        ' As with the other Leave handlers, nothing is checked before bFormCompletelyLoaded is
        ' True.
        If bFormCompletelyLoaded Then ctl_ThisTextBox.Text = mod_Strings_CheckAndFormatValue(ctl_ThisTextBox.Text, dMaxDACOffsetValue, dMinDACOffsetValue, _
                                                                   "The " & sString & " value must not", "", "0.0000", "DAC " & sString, False)
    End Sub

    ''' <summary>
    ''' Button handler that only queues the two DAC registers; WriteDAC_Settings reads the text
    ''' boxes as they are and does not run the Leave handlers first.
    ''' </summary>
    Private Sub SetDACConfiguartion() Handles btn_WriteDACConfiguartion.Click
        WriteDAC_Settings()
    End Sub

    ''' <summary>
    ''' Live-view poller. On each tick that passes its checks, it queues read requests for the
    ''' selected tab only; for the interlock tab it also pushes the latest actual values into the
    ''' list.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer100ms.Tick
        ' No polling while the USB device is closed, while flash programming is active, or while
        ' parameters are being written into the send buffer. VB's And evaluates all three
        ' operands.
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            ' Backs off in proportion to buffer load. The counter must climb to the fill
            ' percentage before a tick may run: at 0 % every tick runs, at 30 % thirty ticks are
            ' skipped and the 31st runs, then the counter restarts at 0.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then 'run timer if empty (empty =0)
                iSkipTimerExecutionCounter = 0
            Else
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                Exit Sub
            End If

            ' Also requires the form to be neither minimized nor inactive (GetActiveWindow must
            ' return this form's handle) and the connected module to match the defined one in the
            ' module-info attributes.
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) Then

                ' Only the visible tab's registers are polled; the other tabs send nothing, even
                ' if their live view is on.
                Select Case TabControl.SelectedTab.Name

                    Case TabEnvironmentData.Name
                        If chk_EnvironmentLiveView.Checked Then
                            ' Module status, serial number, supply monitoring, pots, comparators,
                            ' temperatures and the high-speed ADC value are queued on each
                            ' qualifying tick.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring_USI_Slave_1", "")

                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Value_USI_Slave_1", "")
                        End If

                    Case TabInterlockConfiguration.Name
                        If Me.WindowState <> FormWindowState.Minimized Then
                            ' For this tab the live-view switch belongs to the interlock list
                            ' control itself, not to a checkbox on the form.
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable_USI_Slave_1", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues_USI_Slave_1", "")

                                ' Interlock bits 0 to 31 are copied one at a time, so
                                ' FriendClass_strctInterlockData must hold at least 32 entries.
                                For iBitIndex As Integer = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
                                    ' The staged comparator value is only assigned for bits 0 to
                                    ' 12, and the property is not cleared between bits, so for
                                    ' bits 13 to 31 it still holds bit 12's value when the copy
                                    ' runs.
                                    Select Case iBitIndex
                                        Case 0, 2, 4, 6, 8, 10, 12 'bits over the comparators
                                            ' In VB, / is floating-point division, but even bits
                                            ' give whole numbers, so the implicit conversion to an
                                            ' array index loses nothing: bit 6 reads comparator 3.
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iBitIndex / 2).dPosAdjustedThresholdValue
                                        ' Odd bits 1 to 11 take the negative threshold of
                                        ' comparator (bit-1)/2, so bit 11 uses comparator 5. Seven
                                        ' comparator entries (0 to 6) are needed. Bits 13 to 31
                                        ' get no comparator value.
                                        Case 1, 3, 5, 7, 9, 11 'bits over the comparators
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule((iBitIndex - 1) / 2).dNegAdjustedThresholdValue
                                    End Select
                                    ' The pending, memorized and jumper states come from
                                    ' FriendClass_strctInterlockData; the values copied on this
                                    ' tick are those stored there when the tick runs, not the
                                    ' answers to the reads queued above.
                                    InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iBitIndex).bInterlockNotPending
                                    InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iBitIndex).bInterlockNotMemorized
                                    InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iBitIndex).bInterlockArmedByHWJumperActualValue

                                    ' The index is set after staging and before the copy; the copy
                                    ' uses it to choose the list row. The staging assignments
                                    ' above may come in any order.
                                    InterlocklistControl.piInterlockBitIndex = iBitIndex

                                    InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                Next iBitIndex
                                ' The list is refreshed once, after all 32 bits, not once per bit.
                                InterlocklistControl.RefreshInterlockList()
                            End If
                        End If

                    Case TabControllerConfiguration.Name
                        ' Queues the ADC mux compare values for channels 1 to 4 and the controller
                        ' value registers FSP079, FSP089, FSP099, FSP109 and FSP119.
                        If chk_ControllerLiveView.Checked Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP068_Mux_C_3_4_ADC_CompVal_DorF_USI_Slave_1", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Mux_C_1_2_ADC_CompVal_DorF_USI_Slave_1", "")

                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller1_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller2_Values", "")

                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_Controller_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_Controller3_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP119_Controller4_Values", "")

                        End If
                End Select
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Copies the serial numbers read from the comparator modules 1 to 7 into the expected module
    ''' ID boxes, as the labels show them; the decoder colours each label by comparing the two.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        Dim iLoopVar32 As Int32
        For iLoopVar32 = 0 To 6
            ' Both controls are looked up by name with numbers 1 to 7; a missing control gives
            ' Nothing and the cast or the .Text access throws. Setting Text raises TextChanged but
            ' not Leave, so Leave-time formatting of the target boxes does not run here.
            CType((TabEnvironmentData.Controls.Item("tbo_ComparatorSetModuleID" + (iLoopVar32 + 1).ToString("0"))), TextBox).Text = CType((TabEnvironmentData.Controls.Item("lbl_ComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), System.Windows.Forms.Label).Text
        Next
    End Sub

End Class
End Namespace
