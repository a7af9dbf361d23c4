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
    ''' Puts every selector, controller and the PWM generator into its start state: collapsed,
    ''' named, given tooltips, and with all fields shown as unchanged. It ends by toggling the
    ''' live-view checkbox, so that checkbox is always unchecked when this returns.
    ''' </summary>
    Private Sub InitAllControls()

        '-----------------
        '--- Multiplexers
        '-----------------

        ' Multiplexer SetValue C1
        MuxControlADC_SetVal_C1.pbExpandControlButtonVisible = True                                                   'Expand Button is visible
        MuxControlADC_SetVal_C1.pbchk_ExpandControl = False                                         'Expand Button is unchecked
        ' Only the ADC input multiplexers hide the inverted-output checkbox. The SetValue,
        ' ActValue and PWM input multiplexers further down set it visible.
        MuxControlADC_SetVal_C1.pbInvertedOutputCheckBoxVisible = False
        MuxControlADC_SetVal_C1.psControlName = "ADC SetValue Contr.1"      ' Control Name
        ' The tooltip text is held twice: once in psToolTip on the control and once in the form's
        ' ToolTip component. These are separate strings and must be edited together to stay alike.
        MuxControlADC_SetVal_C1.psToolTip = "This multiplexer selects one analog to digital converted signal as possible input of the SetValue C1 multiplexer"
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
        PiController_C1.pbExpandControlPossible = True                                              'Expand Button is visible
        PiController_C1.psControlName = "PI Controller 1"                                        ' Control Name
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
        PWM_GeneratorInjSepta_7_2.piModeSelectedIndex = 4
        PWM_GeneratorInjSepta_7_2.pbModeEnable = True
        PWM_GeneratorInjSepta_7_2.ChangeAllFieldBackColorsToUnchangedFieldContent()                        ' Change all fields to green, because they are unchanged and writen into device already 
        ToolTip_SR_InjSepta.SetToolTip(PWM_GeneratorInjSepta_7_2, "This PWM generator generates 4 firing signals chopper mode with 0°,90!,180°and 270°phase shifted")

        ' Setting True and then False leaves the checkbox unchecked whatever state the designer
        ' gave it. It also raises CheckedChanged at least once: twice if it started unchecked,
        ' once if it started checked. A single assignment to False would raise nothing when the
        ' box was already unchecked.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
    End Sub

    ''' <summary>
    ''' Applies the live-view checkbox state to the six per-channel controls of channels 1 to 4 and
    ''' to the four PWM input multiplexers. It then calls chk_ExpandControl_DoWork on each of them
    ''' in either case. The PWM multiplexers are referenced directly rather than looked up on
    ''' TabControllerConfiguration, so they need not be children of that tab.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged()

        ' Both branches must touch the same set of controls. A control added to only one branch
        ' would keep its previous live-view state when the checkbox changes the other way.
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"

            ' The ControlCollection key lookup searches only the direct children of
            ' TabControllerConfiguration, ignoring case. Names built here, such as
            ' "MuxControlADC_SetVal_C1" or "PiController_C4", must match real child controls. A
            ' renamed control, or one moved into another container, returns Nothing, and setting
            ' pbLiveViewEnabled on it then throws a NullReferenceException. Format(iChannelNr,
            ' "0") yields the plain digits 1 to 4.
            For iChannelNr As Integer = 1 To 4
                CType(TabControllerConfiguration.Controls("MuxControlADC_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControl_SetVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControlADC_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("MuxControl_ActVal_C" & Format(iChannelNr, "0")), ACU_Controls.MuxControl).pbLiveViewEnabled = True
                CType(TabControllerConfiguration.Controls("DifferenceMultiplierC" & Format(iChannelNr, "0")), ACU_Controls.DifferenceMultiplierControl).pbLiveViewEnabled = True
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


            ' Same name lookup and child-control rule as the enabling loop above; keep the two
            ' name lists identical.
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
            ' This loop runs for both checkbox states, after pbLiveViewEnabled has been set, and
            ' relies on the same name lookup. The DifferenceMultiplierC controls are touched only
            ' by this method, not by InitAllControls.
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
    ''' Clamps and reformats tbo_SetValueA through the shared leave handler before its text is
    ''' converted, so the value sent matches what the field then shows. That handler changes nothing
    ''' until bFormCompletelyLoaded is True. Before then the text is converted as typed.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click()
        ' The ±11.0 limits passed to the converter below are the same as those in
        ' tbo_SetValueX_Leave. Change both together, or the field and the value sent can disagree.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing) ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#))
    End Sub

    ''' <summary>
    ''' Same sequence as for A, written to FSP031_SetValue_B. The four set-value buttons differ only
    ''' in the textbox and the parameter name.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click()
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)     ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#))
    End Sub

    Private Sub btn_WriteSetValueC_Click()
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)     ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#))
    End Sub

    Private Sub btn_WriteSetValueD_Click()
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)     ' Limit and format value
        ' Call event for writing into send buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", _
                                                     mod_Convert.mod_Convert_DoubleToHexString( _
                                                         mod_Convert.mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#))
    End Sub

    ''' <summary>
    ''' Shared leave handler for tbo_SetValueA to tbo_SetValueD, also called directly by the write
    ''' buttons with e as Nothing. The sender must be a TextBox, or CType throws an
    ''' InvalidCastException. Its name must start with a four-character prefix such as "tbo_": for
    ''' "tbo_SetValueA" the label becomes "SetValueA". A name shorter than four characters gives
    ''' Right a negative length, and it throws an ArgumentException.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tbo_Sender As System.Windows.Forms.TextBox
        Dim sCharacterRemoved As String

        ' Convert sender to textbox for access to the textbox functions
        tbo_Sender = CType(sender, System.Windows.Forms.TextBox)
        ' Cut "tbo_" from the control name (First four digits)
        sCharacterRemoved = Microsoft.VisualBasic.Right(tbo_Sender.Name, Len(tbo_Sender.Name) - 4)

        ' Limit, Change color of field and add AU
        If bFormCompletelyLoaded Then
            ' Only after the form has completely loaded is the text limited to -11.0 to 11.0 and
            ' given the unit "V" and the "0.00" format. The label cut from the control name is
            ' built into the message prefix. During loading the text is left unchanged.
            tbo_Sender.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_Sender.Text, 11.0#, -11.0#, "The """ & sCharacterRemoved & """ must not", "V", "0.00", sCharacterRemoved, False)
        End If
    End Sub

    ''' <summary>
    ''' The button only forwards to SendModuleParameters with False; the strings are built there.
    ''' </summary>
    Private Sub btn_WriteParamToRAM_Click()
        ' -------------------------------------------------------------------------------------
        ' --- Calling Subroutine for generating and writing USB string to array ---------------
        ' -------------------------------------------------------------------------------------
        SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Writes two parameters for the four DAC outputs. FSP063 carries the polarity value followed
    ''' by the four mux selections. FSP064 carries a gain and an offset per channel. Both strings
    ''' are assembled from channel 4 down to channel 1, so DAC4 comes first in each, and reordering
    ''' the pieces moves settings to other channels. Each gain is multiplied by 4194304 (2^22)
    ''' before conversion: a gain of 1.0 becomes 4194304 and 0.5 becomes 2097152. Offsets use the
    ''' same ±11.0 limits and the same factor as the set values.
    ''' </summary>
    Private Sub WriteDAC_Settings()
        Dim iTemp As Int64

        iTemp = 0

        'generate DAC Input Polarity Values
        iTemp = mod_Functions.mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        ' The four results are added, not combined with Or. Each call therefore needs its own bit
        ' position, 0 to 3, for the sum to keep one flag per DAC.
        iTemp = iTemp + mod_Functions.mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        iTemp = iTemp + mod_Functions.mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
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
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#) & _
                                               mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304, 6) & _
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#) & _
                                               mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304, 6) & _
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#) & _
                                               mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304, 6) & _
                                               mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0#, -11.0#, FriendClass_ciNumberOfModuleInterlocks, 0.000000005122274161577754#))
    End Sub

End Class
End Namespace
