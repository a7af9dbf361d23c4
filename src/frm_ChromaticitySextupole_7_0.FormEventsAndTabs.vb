' Sets up and runs a configuration form for one module on one USI. On load it reads the USI and
' module numbers from the form's own name and stores them in strctModulePosition. Every later
' write command, the interlock name prefix and the main-form toolstrip colour use those two
' numbers, so that decoding has to run first. The load then fills the live-view checkboxes, a
' 128-entry interlock list, the power-stage labels and two return-channel multiplexer controls,
' attaches the event handlers and starts the timer. When the user closes the form it is only
' minimized, unless FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set; in that case the
' handlers are detached and the form really closes.
Namespace Power_Config_Advanced
Partial Friend Class frm_ChromaticitySextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Form specific eventhandler methods"

    ''' <summary>
    ''' The steps run in a fixed order: decode the position, run the init routines (the first of
    ''' them already sends the position to frm_Main), set the name prefix, attach the handlers and
    ''' start the timer.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '##################################################################################################
        'Code to get exact USI, Module and Channel number, do not alter unless you really know what you do!
        If Me.Name.Contains("USI No.:") Then
            ' Takes exactly the two characters after each marker and parses them as decimal. For
            ' example, a name ending "USI No.:03 ... Module No.:12" gives iUSINr 3 and iModuleNr
            ' 12. A one-digit number needs a leading zero. Too few characters or non-digit text
            ' makes the call throw instead of showing the error message.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' Only the "USI No.:" marker is checked before this line runs; the module marker is
            ' assumed to be present too.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' After this message loading still continues, and strctModulePosition keeps whatever
            ' values it already held. All later commands go to that position.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ResSex]", ShowMessage.ShowMsgImage.Error)
        End If
        '##################################################################################################

        Me.Text = Me.Name

        ' Must run after the decoding, because the checkbox handler it calls passes iUSINr and
        ' iModuleNr to frm_Main.
        Call EnvironmentData_Init()
        Call InterlockConfigurtion_Init()
        Call PowerStage_Init()
        Call USIHighSpeedReturnChannel_Init()

        ' Set module specific InterlockName_Prefix (not necessary but recommended)
        Call tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after every control has its items and initial state, so a
        ' forwarded read response that arrives now finds the labels and lists already set up.
        Call AddHandlers()

        ' The timer is started last, after the controls and handlers are in place.
        TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' Shown fires only on the first display, so bFormCompletelyLoaded goes from False to True once
    ''' and stays True while the form is minimized and restored.
    ''' </summary>
    Private Sub FormShownForTheFirstTime(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only the UserClosing branch changes anything. Close reasons without a case here, and the
    ''' three listed ones, close the form without calling RemoveHandlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel close, do not close the form, just minimize it. Only main should really close the form
        Select Case e.CloseReason
            ' No handler removal happens here; this form's handlers end only when the application
            ' exits.
            Case CloseReason.ApplicationExitCall
                ' Do nothing, let the application close the window
            Case CloseReason.TaskManagerClosing
                ' Do nothing, let the application close the window
            Case CloseReason.UserClosing
                ' Check if the exit command came from the form control
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancel close, do not close the form, just minimize it. Only main should really close the form
                    e.Cancel = True
                    ' With e.Cancel set the form object survives, and its handlers stay attached.
                    ' A minimized form therefore still receives forwarded data and timer ticks.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Really close the form, so remove the eventhandlers
                    Call RemoveHandlers()
                End If
                ' Reset the close delay for next time
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            ' The flag reset above only happens for UserClosing, so a shutdown leaves it
            ' unchanged.
            Case CloseReason.WindowsShutDown
                ' Do nothing, let the application close the window
        End Select
    End Sub

    ''' <summary>
    ''' The same delegate and the same _handler are used here as in RemoveHandlers, so a later
    ''' removal detaches exactly what was added. A handler added here but not removed there would
    ''' keep the form referenced after it closes.
    ''' </summary>
    Private Sub AddHandlers()
        ' Read responses raised on mod_Events are sent to EvaluateResponseOfReadFSPxx_Event on
        ' this form.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Called only just before a real close. Calling it without an earlier AddHandlers has no
    ''' effect for the RemoveHandler line.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
#End Region

#Region "Environment Values"
    ''' <summary>
    ''' Setting Checked to False raises CheckedChanged only if the value changes. The direct calls
    ''' after each assignment make sure the colour, the text and the blanked labels are applied even
    ''' when the box was already unchecked.
    ''' </summary>
    Private Sub EnvironmentData_Init()
        chk_EnvironmentLiveView.Checked = False
        Call chk_EnvironmentDataLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ActualValues_LiveView.Checked = False
        Call chk_EnvironmentDataLiveView_CheckedChanged(chk_ActualValues_LiveView, Nothing)

        ' Set default state for adding configuration to USI/Module parameters
        chk_AddConfigurationToParameters.Checked = True
        ' Called directly for the same reason. The default is checked, so right after loading
        ' frm_Main shows this module's toolstrip item with the "add configuration" colour.
        Call chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)
    End Sub

    ''' <summary>
    ''' Also called directly from the load, so the prefix is set even if the text never changes.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' Builds the prefix from the module name, a space, and both numbers in hexadecimal without
        ' padding. For example, "SX" with USI 3 and module 12 gives "SX 3C". USI 1 with module 2
        ' gives "SX 12".
        InterlocklistControlVII_7_1.psInterlockNamePreFix = tbo_ModuleName.Text.ToString() + " " + strctModulePosition.iUSINr.ToString("X0") + strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Checked means light green and "Add configuration to parameters"; unchecked means light
    ''' yellow and the opposite text. frm_Main is told the new state so it can recolour this
    ''' module's direct-access toolstrip item.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add configuration to parameters"
        End If
        ' pbchk_AddConfigurationToParameters reads the same Checked value, so anything that
        ' queries the interface sees the same state that frm_Main was given.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' One handler serves five checkboxes. It picks the labels to blank by comparing the sender's
    ''' Name with string literals, so renaming a checkbox in the designer silently stops its labels
    ''' from being reset.
    ''' </summary>
    Private Sub chk_EnvironmentDataLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ActualValues_LiveView.CheckedChanged, chk_EnvironmentLiveView.CheckedChanged, chk_FSP062_OffsetCorrectionGeneral_LiveView.CheckedChanged, chk_FSP063_VoltageDCLinkLowerHalf_LiveView.CheckedChanged, chk_FSP070_WaterFlowMeasurement_LiveView.CheckedChanged
        ' The cast assumes that the sender is always a CheckBox, which holds for the five handled
        ' events and for the direct calls from EnvironmentData_Init.
        Dim mysender As CheckBox = sender

        If mysender.Checked Then
            mysender.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            mysender.Text = "Live View Enabled"
        Else
            mysender.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            mysender.Text = "Live View Disabled"
        End If

        ' Blanking happens only on uncheck. Checking a box again leaves the "- - -" text in place
        ' until new data arrives.
        If mysender.Name = "chk_EnvironmentLiveView" And mysender.Checked = False Then
            Me.lbl_PowerStagePWMisInLimit.Text = "- - -" : Me.lbl_FanUnitIndicatesWarning.Text = "- - -" : Me.lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "- - -"
            ' Colours the status labels with the neutral grey ARGB (224,224,224), so no stale
            ' green or red state is left showing.
            Me.lbl_PowerStagePWMisInLimit.BackColor = Color.FromArgb(224, 224, 224) : Me.lbl_FanUnitIndicatesWarning.BackColor = Color.FromArgb(224, 224, 224) : Me.lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = Color.FromArgb(224, 224, 224)

            Me.lbl_USIInHighspeed.Text = "- - -" : Me.lbl_Interlocks.Text = "- - -" : Me.lbl_Warnings.Text = "- - -"
            Me.lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224) : Me.lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224) : Me.lbl_Warnings.BackColor = Color.FromArgb(224, 224, 224)

            Me.lbl_ModuleSerialNumber.Text = "- - -"
        End If

        ' Resets the four actual-value labels when their live view is switched off; their colours
        ' are not changed.
        If mysender.Name = "chk_ActualValues_LiveView" And mysender.Checked = False Then
            Me.lbl_FSP066_ActualValue_OutputCurrent.Text = "- - -" : Me.lbl_FSP067_ActualValue_OutputVoltage.Text = "- - -" : Me.lbl_FSP068_ActualValue_DCLinkVoltage.Text = "- - -" : Me.lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Text = "- - -"
        End If

        ' Each FSP-specific checkbox clears only its own labels, so turning off one live view
        ' leaves the others untouched.
        If mysender.Name = "chk_FSP062_OffsetCorrectionGeneral_LiveView" And mysender.Checked = False Then
            Me.lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Text = "- - -" : Me.lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Text = "- - -"
        End If

        If mysender.Name = "chk_FSP063_VoltageDCLinkLowerHalf_LiveView" And mysender.Checked = False Then
            Me.lbl_FSP063_VoltageDCLinkLowerHalf.Text = "- - -"
        End If

        If mysender.Name = "chk_FSP070_WaterFlowMeasurement_LiveView" And mysender.Checked = False Then
            Me.lbl_FSP070_WaterFlowMeasurement.Text = "- - -"
        End If
    End Sub
#End Region

#Region "Interlock Configuration"
    Private Sub InterlockConfigurtion_Init()
        Call InitInterlockListControl()
    End Sub

    ''' <summary>
    ''' Hides the four special interlock-bit selectors and the model checkbox, then fills the list
    ''' with one entry per interlock bit.
    ''' </summary>
    Private Sub InitInterlockListControl()
        InterlocklistControlVII_7_1.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_MainContactorInterlockBit_Visible = False

        InterlocklistControlVII_7_1.piMaxNumberOfTripLines = 1

        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Visible = False
        ' The model checkbox is forced to the new model and hidden, so the user cannot switch it;
        ' each entry below uses type 2 or 0 to match.
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Checked = True

        ' An entry's position in this list is its interlock bit number. There are 128 entries,
        ' bits 0 to 127, which matches the loop in plst_AllInterlockTexts and InterlockNotPending.
        ' Inserting or deleting a line shifts every later bit, so replace an "unused" placeholder
        ' instead.
        Dim ArrayOfInterlockNames As New List(Of String)
        ArrayOfInterlockNames.Add("Fast shut down button (FSD, EPO)")
        ArrayOfInterlockNames.Add("Doors open")
        ArrayOfInterlockNames.Add("Earth fault")
        ArrayOfInterlockNames.Add("AC phase fault ")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Load over temperature")
        ArrayOfInterlockNames.Add("Load water fault")
        ArrayOfInterlockNames.Add("AC inrush limiter fault")
        ArrayOfInterlockNames.Add("Voltage Current Measurement Board Error")
        ArrayOfInterlockNames.Add("Mains Relay Error")
        ArrayOfInterlockNames.Add("Pre-charging relay error")
        ArrayOfInterlockNames.Add("Primary over-current")
        ArrayOfInterlockNames.Add("Water Flow Error")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Output Over Current")
        ArrayOfInterlockNames.Add("Dif.btwn.DCCT val.(int. and ACU) ex.thr.")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Output Current Offset Error")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Overvoltage DC Link")
        ArrayOfInterlockNames.Add("Undervoltage DC Link")
        ArrayOfInterlockNames.Add("DC Link Symmetry Error")
        ArrayOfInterlockNames.Add("DC Link Discharge Error")
        ArrayOfInterlockNames.Add("Output Voltage Offset Error")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Over Temperature Power Stage 1")
        ArrayOfInterlockNames.Add("Over Temperature Power Stage 2")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Semicon. heat sink over temp. rectifier")
        ArrayOfInterlockNames.Add("Coils over temperature rectifier")
        ArrayOfInterlockNames.Add("Coils over temperature output")
        ArrayOfInterlockNames.Add("Transformer over-temperature")
        ArrayOfInterlockNames.Add("'Control Master' Over Temperature")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("'Measurement Extension' Over Temperature")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Quench Dump. Resistor 1 Over Temperature")
        ArrayOfInterlockNames.Add("Quench Dump. Resistor 2 Over Temperature")
        ArrayOfInterlockNames.Add("Quench Switch 1 Over Temperature")
        ArrayOfInterlockNames.Add("Quench Switch 2 Over Temperature")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V1/A")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V1/B")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V2/C")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V2/D")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V4/A")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V4/B")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V3/C")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V3/D")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V5/A")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V5/B")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V6/C")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V6/D")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V8/A")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V8/B")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V7/C")
        ArrayOfInterlockNames.Add("Driver Fault Power Stage V7/D")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A9/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A11/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A13/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A15/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A10/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A12/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A14/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Over Current A16/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error A9/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error A11/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error A13/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error a15/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error A10/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error A12/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error A14/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Offset Error A16/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A0/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A11/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A13/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A15/P")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A10/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A12/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A14/N")
        ArrayOfInterlockNames.Add("Power Stage Branch Balance Error A16/N")
        ArrayOfInterlockNames.Add("Optical High-Speed Lost Connection")
        ArrayOfInterlockNames.Add("Optical High-Speed Parity Fail")
        ArrayOfInterlockNames.Add("Optical High-Speed Package Alignment")
        ArrayOfInterlockNames.Add("Optical High-Speed Invalid Symbol")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("MCU Communication Error 'Control Master'")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("ADC X7 Error 'Control Master'")
        ArrayOfInterlockNames.Add("ADC X8 Error 'Control Master'")
        ArrayOfInterlockNames.Add("ADC X8 Error 'Measurement Ext'")
        ArrayOfInterlockNames.Add("RS422 'Meas.Ext' to 'Ctrl.Master' Err")
        ArrayOfInterlockNames.Add("Sync Err 'Ctrl.Master'-'Meas.Ext'")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Software Error MCU 'Control Master'")
        ArrayOfInterlockNames.Add("FRAM Parameter Error")
        ArrayOfInterlockNames.Add("Startup Error")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("Driver Fault Quench Switch 1")
        ArrayOfInterlockNames.Add("Driver Fault Quench Switch 2")
        ArrayOfInterlockNames.Add("Monitoring Quench Switch 1")
        ArrayOfInterlockNames.Add("Monitoring Quench Switch 2")
        ArrayOfInterlockNames.Add("Driver Fault Quench Thyristor")
        ArrayOfInterlockNames.Add("Quench Thyristor Ignition Error")
        ArrayOfInterlockNames.Add("Quench Thyristor Current Error")
        ArrayOfInterlockNames.Add("Quench Protection")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")
        ArrayOfInterlockNames.Add("unused")

        ' Every staged property is set again before each AddNewInterlockToInterlockList call, so
        ' no value is carried over from the previous entry.
        For iCounter As Integer = 0 To ArrayOfInterlockNames.Count - 1
            ' The test is an exact string match. Only the literal "unused" becomes an empty bit;
            ' names such as "AC phase fault " are kept as they are, trailing space included.
            If Not ArrayOfInterlockNames.Item(iCounter) = "unused" Then
                ' The two branches differ only in the interlock type (2 here, 0 below) and in
                ' pbInterlockBitIsInUse; all other settings are identical.
                InterlocklistControlVII_7_1.piInterlockType = 2                             'New Model
                InterlocklistControlVII_7_1.psInterlockName = ArrayOfInterlockNames.Item(iCounter)
                InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
                InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
                InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0                      '[MOhm]
                InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0                      '[μF]
                InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 0       '[V]
                InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0          'ING
                InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
                ' Both "not" flags start True, so a freshly built list reports no pending and no
                ' memorized interlock until real status is stored.
                InterlocklistControlVII_7_1.pbInterlockNotPending = True
                InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
                InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
                InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True
                InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
                InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
                InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False
                InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()
            Else
                ' Placeholder bits keep the text "unused" as their name and display name, so
                ' plst_AllInterlockTexts returns "unused" at these indexes.
                InterlocklistControlVII_7_1.piInterlockType = 0                             'EMPTY
                InterlocklistControlVII_7_1.psInterlockName = ArrayOfInterlockNames.Item(iCounter)
                InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
                InterlocklistControlVII_7_1.pbInterlockBitIsInUse = False
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
                InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0                      '[MOhm]
                InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0                      '[μF]
                InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 0       '[V]
                InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0          'ING
                InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
                InterlocklistControlVII_7_1.pbInterlockNotPending = True
                InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
                InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
                InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True
                InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
                InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
                InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False
                InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()
            End If
        Next
        ' Drawing happens once, after all 128 entries have been added.
        InterlocklistControlVII_7_1.DrawInterlockListNew()

    End Sub

    ''' <summary>Writes the interlock masks (FSP011) of the interlock list.</summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        ' Builds the capture masks for ciNumberOfModuleInterlocks bits from the current list and
        ' queues them as a "WR" command to this form's USI and module for FSP011.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                                                                               mod_Functions_GenerateCaptureInterlockMasks(InterlocklistControlVII_7_1, ciNumberOfModuleInterlocks)))
    End Sub

    ''' <summary>
    ''' Looks up the bit by index in the interlock list; bit numbers follow the order of the name
    ''' list above.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        InterlockNotPending = InterlocklistControlVII_7_1.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        InterlockNotMemorized = InterlocklistControlVII_7_1.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' A new list is built on every Get. It always holds 128 display names, indexes 0 to 127,
    ''' including "unused" placeholders.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lstbit_InterlockTexts As New List(Of String)

            For iCounter As Integer = 0 To 127
                lstbit_InterlockTexts.Add(InterlocklistControlVII_7_1.f_sReadInterlockTFTDisplayNameFromInterlockList(iCounter))
            Next
            Return lstbit_InterlockTexts
        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            psModuleName = tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Sends only the FSP071 mux selection, the same write as the high-speed configuration button.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Call WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()
    End Sub
#End Region

#Region "Power Stage"
    Private Sub PowerStage_Init()
        chk_FSP060_CurrentPowerStages_LiveView.Checked = False
        ' The direct call sets the colour and text and blanks the FSP060 and FSP061 labels even
        ' when Checked was already False, so no CheckedChanged event was raised.
        Call Me.chk_PowerStagesLiveView_CheckedChanged(chk_FSP060_CurrentPowerStages_LiveView, Nothing)
        ' The same direct-call reasoning as above applies to the FSP061 checkbox.
        chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked = False
        Call Me.chk_PowerStagesLiveView_CheckedChanged(chk_FSP061_OffsetCorrectionPowerStages_LiveView, Nothing)
    End Sub

    ''' <summary>
    ''' One handler serves two checkboxes and tells them apart by Name; the colour and text follow
    ''' the same scheme as the environment live-view handler.
    ''' </summary>
    Private Sub chk_PowerStagesLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_FSP060_CurrentPowerStages_LiveView.CheckedChanged, chk_FSP061_OffsetCorrectionPowerStages_LiveView.CheckedChanged
        Dim mysender As CheckBox = sender

        If mysender.Checked Then
            mysender.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            mysender.Text = "Live View Enabled"
        Else
            mysender.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            mysender.Text = "Live View Disabled"
        End If

        If mysender.Name = "chk_FSP060_CurrentPowerStages_LiveView" And mysender.Checked = False Then
            ' Labels are found by a built name. iCounter 3 with format "00" gives
            ' "lbl_FSP060_CurrentPowerStage03". The search only covers direct children of
            ' TabPowerStages; a label moved into a panel, or a missing name, gives Nothing, and
            ' setting .Text on it throws.
            For iCounter As Integer = 1 To 8
                CType(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP060_CurrentPowerStage" & iCounter.ToString("00")), Label).Text = "- - -"
            Next iCounter
        End If

        If mysender.Name = "chk_FSP061_OffsetCorrectionPowerStages_LiveView" And mysender.Checked = False Then
            ' Same lookup pattern for the eight offset-correction labels, 01 to 08.
            For iCounter As Integer = 1 To 8
                CType(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP061_OffsetCorrectionPowerStage" & iCounter.ToString("00")), Label).Text = "- - -"
            Next iCounter
        End If
    End Sub
#End Region

#Region "Sensorik/Actor Interface Control"
    ''' <summary>
    ''' Both multiplexers get the same 13 items, so one index means the same source in both words: 0
    ''' Disabled, 1 to 8 PS1 to PS8, 9 to 12 the four measured values. Reordering these items
    ''' changes which source a given selected index writes.
    ''' </summary>
    Private Sub USIHighSpeedReturnChannel_Init()
        ' Clearing first keeps a repeated call from appending a second set of items.
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Clear()
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Disabled")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS1")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS2")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS3")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS4")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS5")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS6")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS7")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS8")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Output Current (internal DCCT)")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Output Voltage")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("DC Link Voltage")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Sum of Current via all Power Stage branches")
        muxc_USIHighSpeedReturnChannel_UpperWord.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_UpperWord.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_UpperWord.pbInvertedOutputCheckBoxVisible = False
        muxc_USIHighSpeedReturnChannel_UpperWord.psControlName = "USI HighSpeed Return Channel (Upper Word)"

        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Clear()
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Disabled")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS1")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS2")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS3")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS4")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS5")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS6")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS7")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS8")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Output Current (internal DCCT)")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Output Voltage")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("DC Link Voltage")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Sum of Current via all Power Stage branches")
        muxc_USIHighSpeedReturnChannel_LowerWord.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_LowerWord.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_LowerWord.pbInvertedOutputCheckBoxVisible = False
        muxc_USIHighSpeedReturnChannel_LowerWord.psControlName = "USI HighSpeed Return Channel (Lower Word)"
    End Sub

    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        Call WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()
    End Sub

    ''' <summary>
    ''' Used by both the write button and SendModuleParameters, so both send the same command.
    ''' </summary>
    Private Sub WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()
        ' The value is the lower-word string followed by the upper-word string, each taken from
        ' the selected index; changing this order swaps the two words in the FSP071 value.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HighSpeed_ReturnChannel_SourceSelectionMux", muxc_USIHighSpeedReturnChannel_LowerWord.f_sMuxSelectedIndexAsHexValueADV + muxc_USIHighSpeedReturnChannel_UpperWord.f_sMuxSelectedIndexAsHexValueADV))
    End Sub
#End Region
End Class
End Namespace
