' Drives one 24-bit ADC module window. On load it reads its USI and module numbers from the form
' name. It then initializes serial communication, data logging, storage, calibration, the
' environment display, the interlock list and temperature control, subscribes to program-wide
' events and starts the periodic timer. Once the form is shown it notifies its user controls and
' sets bFormCompletelyLoaded. A user close only minimizes the window unless
' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set, in which case the subscriptions are
' dropped. Interlock masks and the DCCT correction factor go to the module as "WR"
' USICommunication commands passed to mod_Events_WriteIntoUSBSendBuffer and addressed by the
' parsed position.
Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    '***************************************
    'Events for the base form
    '***************************************   
    Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The module position must be parsed before any of the Init calls below, because
        ' SerialCom_Init and the interlock name prefix read strctModulePosition.
        If Me.Name.Contains("USI No.:") Then
            ' Takes exactly two characters after each marker and parses them as decimal. For
            ' example, a name containing "USI No.:03" and "Module No.:12" gives iUSINr = 3 and
            ' iModuleNr = 12. Non-numeric characters make Convert.ToInt32 throw, and fewer than
            ' two remaining characters make Substring throw, so the caller must build the name in
            ' this exact form.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure only a message is shown and loading continues, so strctModulePosition
            ' keeps whatever values it already held.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADCII]", ShowMessage.ShowMsgImage.Critical)
        End If

        ' The title shows the full name, including the USI and module markers, so the window can
        ' be told apart from other module instances.
        Me.Text = Me.Name

        'Init all controls, variables and constants of the form here
        SerialCom_Init()

        ' Each Init fills its own part of the form before the event handlers are attached, so
        ' incoming events never reach half-configured controls.
        DataLogger_Init()
        DataStorage_Init()

        ADCCalibration_Init()

        EnvironmentData_Init()

        ' Fills the interlock list in a fixed order; that order decides each interlock's bit
        ' index, which WriteFSP011_InterlockMasksConfiguration later reads back.
        InterlockConfigurtion_Init()

        TemperatureControl_Init()

        ' Called by hand because the name prefix must contain the USI and module numbers parsed
        ' above, and setting the text box at design time ran before they were known.
        Call tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)
        ' Handlers are added only after all controls are configured; RemoveHandlers in
        ' CloseThisForm_FormClosing undoes exactly these subscriptions.
        AddHandlers()

        ' The timer is enabled last, so no tick can arrive before initialization has finished.
        TimerXXXms.Enabled = True


    End Sub       'LoadThisForm_Load

    ''' <summary>
    ''' Handles Shown, which runs once after Load, so each user control receives its Shown call only
    ''' after this form's own initialization is complete. Other code can use bFormCompletelyLoaded
    ''' to tell whether this point has been reached.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown

        'Condition A. It safely guarantees form is initialized
        'Condition B. If Form_Shown event is fired everything should be completely loaded
        UserControl_ADCCalibration_24Bits.uc_ADCCalibration_Shown()
        ' Each user control gets its own Shown call here because the controls do not subscribe to
        ' the parent form's Shown event themselves.
        UserControl_DataLogger.uc_DataLogger_Shown()
        UserControl_DataStorage.uc_DataStorage_Shown()
        UserControl_SerialCom_2x.uc_SerialCom_2x_Shown()

        'Using "Private" here because I didn't want to create an event for something that is not going outside of this module.
        'An event could have done the job too, but since we don't have any need to publish this to other modules it makes no sense to make an event out of this.
        bFormCompletelyLoaded = True

    End Sub

    ''' <summary>
    ''' Only a user close is handled actively; the other close reasons fall through without action,
    ''' so RemoveHandlers is not called for them here.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Application exit, task manager and Windows shutdown branches are empty on purpose, so
        ' those closes go ahead without cancellation.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'ADC form is closed programmatically on Shutdown command. This is done only in frm_Main!
            Case CloseReason.TaskManagerClosing
                'ADC form is closed programmatically. Most probably during shutdown but out of control!
            Case CloseReason.UserClosing
                ' A user close is cancelled and the form minimized unless the flag was set
                ' beforehand; in that case the global event handlers are removed so the closed
                ' form no longer receives events.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    'ADC form is closed when user clicks on "X" form close button. Here the form is minimized. 
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset on every user close, so each real close needs the flag to be
                ' set again right before it.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
                'All MdiChildForms will be closed if the parent form closes. However this procedure is called only for this child form.
            Case CloseReason.WindowsShutDown 'Closing initiated by the operating system
                'This form is being closed in the Pre-Shutdown procedure...so, no need to do somemore....

        End Select

    End Sub 'CloseThisForm_FormClosing

#Region "User defined variables for the form"

    ''' <summary>
    ''' Subscribes this form instance to program-wide events. The subscriptions keep the form
    ''' reachable and receiving calls until RemoveHandlers runs, so calls to the two methods must
    ''' stay paired. Calling AddHandlers twice would deliver each event twice.
    ''' </summary>
    Private Sub AddHandlers()
        'Event is raised in DataLogger modul
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData

        'Event is raised in USBInterface module
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Common Handlers For the Form.
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' RemoveHandler works with a new AddressOf because .NET delegates compare equal when target
    ''' and method match. The same _handler object must be passed here as in AddHandlers so that the
    ''' common handlers are removed.
    ''' </summary>
    Private Sub RemoveHandlers()
        'Event is raised in DataLogger modul
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData

        'Event is raised in USBInterface module
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Common Handlers For the Form.
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

#Region "Environment Section"

    ''' <summary>
    ''' Setting Checked to a value it already has does not raise CheckedChanged, so each handler is
    ''' called directly to force the matching colors, texts and placeholder labels. When the value
    ''' does change, the handler may run twice, which only repeats the same assignments.
    ''' </summary>
    Private Sub EnvironmentData_Init()
        chk_EnvironmentLiveView.Checked = False
        ' With Live View off, the handler blanks all environment labels to "- - -".
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        ' Defaults to adding the configuration to parameters; the handler also marks this module
        ' in frm_Main and collapses the correction-factor selector.
        chk_AddConfigurationToParameters.Checked = True
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        'User selects the correction factor channel and ADC current average filter to be used
        MuxCorrFactorInitAndEnterItems()
    End Sub

#End Region

    ''' <summary>
    ''' Runs on every user edit as well as the manual call at load. The prefix is the module name, a
    ''' space, then USI and module numbers in hex without padding. For example, the name "ADC", USI
    ''' 10 and module 3 give "ADC A3".
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        'Generate the interlock protocol names for this module instance.
        InterlocklistControlVII_7_1.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    'Group Text: Add (ADC 24 bits Class 2) Configuration to (Parameters) Group Or Not
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Green means the configuration is added and yellow means it is not. After that, live view
        ' on the selector is switched off and its expander collapsed. frm_Main receives the
        ' position and state so it can color this module's direct-access entry.
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADC 24 bits Class 2 configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADC 24 bits Class 2 configuration to parameters"
        End If

        'We donot want during every LiveView saving we want Live view to be in the line.
        mux_CorrFactorSelector.pbLiveViewEnabled = False
        'If LiveView is disabled take care that expander must be closed.
        mux_CorrFactorSelector.chk_ExpandControl_DoWork()

        'setting the backcolor of Expert Mode Button in frm_Main Considering when one module is already in configured mode if user go to other configured module
        Call frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub 'chk_AddConfigurationToParameters_CheckedChanged

    'Group Text: Enable (Temperatures) LiveView or not
    Private Sub chk_LiveView_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_TemperaturesLiveView.CheckedChanged, chk_EnvironmentLiveView.CheckedChanged
        ' One handler serves both Live View check boxes, so sender is cast to a CheckBox and the
        ' box is identified by its Name string. Renaming either control in the designer would stop
        ' its label reset from running.
        Dim cChk As CheckBox = sender

        ' Both boxes share the same enabled and disabled text and colors; only the set of labels
        ' blanked afterwards differs.
        If cChk.Checked Then
            cChk.BackColor = ProjectWideConstants.cColorLightGreen
            cChk.Text = "Live View Enabled"
        Else
            cChk.BackColor = ProjectWideConstants.cColorLightCoral
            cChk.Text = "Live View Disabled"
        End If

        ' Only turning the temperature Live View off blanks the temperature and PI labels. Turning
        ' it on leaves them for the live updates to fill. The placeholder here keeps its
        ' surrounding spaces.
        If cChk.Name = "chk_TemperaturesLiveView" And cChk.Checked = False Then
            lbl_TempControl_SetValue.Text = " - - - "
            lbl_TempControl_ActValue.Text = " - - - "
            lbl_TempControlDifferenceInC.Text = " - - - "
            lbl_TempControlDifferenceInV.Text = " - - - "
            lbl_TempControl_PI_Controller_P_Part.Text = " - - - "
            lbl_TempControl_PI_Controller_I_Part.Text = " - - - "
            lbl_TempControl_PI_Controller_PI_Part.Text = " - - - "
        End If

        ' Clears every environment reading when environment Live View is turned off. Voltage
        ' labels go back to white, while temperature and status labels go back to light gray, RGB
        ' 224, 224, 224.
        If cChk.Name = "chk_EnvironmentLiveView" And cChk.Checked = False Then
            lbl_SelectedCorrFactor.Text = "- - -"
            lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = Color.White
            lbl_InputVoltagePosUnfiltered.Text = "- - -"
            lbl_InputValuePosFiltered.Text = "- - -"
            lbl_InputValueNegUnfiltered.Text = "- - -"
            lbl_InputValueNegFiltered.Text = "- - -"
            lbl_ThresholdPosUnfiltered.Text = "- - -"
            lbl_ThresholdPosFiltered.Text = "- - -"
            lbl_ThresholdNegUnfiltered.Text = "- - -"
            lbl_ThresholdNegFiltered.Text = "- - -"
            lbl_EnvironmentTemperatureValue.Text = "- - -"
            lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
            lbl_AnalogRegulatorTemperatureValue.Text = "- - -"
            lbl_ADCTemperatureValue.Text = "- - -"
            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ADCTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ActualValueADC.Text = "- - -"
            lbl_ModuleSerialNumber.Text = "- - -"
            lbl_Errors.Text = "- - -"
            lbl_Warnings.Text = "- - -"
            lbl_USIInHighspeed.Text = "- - -"
            lbl_Interlocks.Text = "- - -"
            lbl_ModuleReady.Text = "- - -"
            lbl_CheckSum.Text = "- - -"
            lbl_Parameters.Text = "- - -"
            lbl_Errors.BackColor = Color.FromArgb(224, 224, 224)
            lbl_Warnings.BackColor = Color.FromArgb(224, 224, 224)
            lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224)
            lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
            lbl_Parameters.BackColor = Color.FromArgb(224, 224, 224)
        End If
    End Sub 'chk_LiveView_CheckedChanged

    ''' <summary>
    ''' Item order sets the index meaning: index 0 is the A factor and index 1 is the B factor.
    ''' WriteFSP064_CorrectionFactorConfiguration depends on this, so reordering the items swaps
    ''' which factor is written.
    ''' </summary>
    Private Sub MuxCorrFactorInitAndEnterItems()

        mux_CorrFactorSelector.pcboMuxItems.Clear()
        mux_CorrFactorSelector.pcboMuxItems.Add("Act value A factor")
        mux_CorrFactorSelector.pcboMuxItems.Add("Act value B factor")
        ' Starts on the A factor with the expander hidden, so the first write after load uses
        ' sCorrectionFactor_A unless the user changes the selection.
        mux_CorrFactorSelector.piMuxSelectedIndex = 0
        mux_CorrFactorSelector.pbExpandControlButtonVisible = True
        mux_CorrFactorSelector.pbchk_ExpandControl = False
        mux_CorrFactorSelector.pbInvertedOutputCheckBoxVisible = False
        mux_CorrFactorSelector.psControlName = "Correction Factor"
        mux_CorrFactorSelector.psToolTip = "Select which correction factor (A or B) has to be used. For more information about the correction factor values,please check MFU PSU Data tab."
        ' Runs after every property above, so the selector's initial state is the one treated as
        ' unchanged content.
        mux_CorrFactorSelector.ChangeAllFieldBackColorsToUnchangedFieldContent() 'Take Care!
    End Sub


    ''' <summary>
    ''' Scales a correction factor by 2^24 and converts it to Int64 through the implicit Return
    ''' conversion, which rounds to the nearest whole number. For example, 1.0 gives 16777216
    ''' (0x1000000) and 0.5 gives 8388608 (0x800000). A factor too large for Int64 makes the
    ''' conversion throw an OverflowException.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Int64
        Return DCCT_Factor * 2 ^ 24
        ' I think it should be 2 ^ 24 because Id (the current from the DCCT) has 24 bits and it goes from -FS to +FS which is from -2^23 to 2^23. so, FS being Id (2^23) then 1 is represented by 2^24/2^2^23 -> 2^24. of course the offset ( well, the X-axis intercept) is another issue ;
    End Function

    ''' <summary>
    ''' Writes the DCCT correction factor selected in mux_CorrFactorSelector to the module as
    ''' FSP064_DCCT_CorrectionFactor. The stored string is converted to Double, scaled by 2^24 and
    ''' formatted into an 8-digit hex value.
    ''' </summary>
    Private Sub WriteFSP064_CorrectionFactorConfiguration()

        ' Index 0 selects factor A; any other index selects factor B.
        If (mux_CorrFactorSelector.piMuxSelectedIndex = 0) Then
            mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_DCCT_CorrectionFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(ProjectWideVariables.sCorrectionFactor_A)), 8)))
        Else
            mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_DCCT_CorrectionFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(ProjectWideVariables.sCorrectionFactor_B)), 8)))
        End If

    End Sub ' WriteFSP064_CorrectionFactorConfiguration()
#Region "Interlock configuartion Section"

    ''' <summary>
    ''' Wraps InitInterlockListControl so that the Load sequence has one call per section.
    ''' </summary>
    Private Sub InterlockConfigurtion_Init()

        InitInterlockListControl()

    End Sub

    ''' <summary>
    ''' InterlocklistControlVII_7_1 is filled by staging: properties are set, then
    ''' AddNewInterlockToInterlockList appends an entry from them. Each Add becomes the next bit
    ''' index, 0 to 4 in the order below. Properties left unset keep the value from the previous
    ''' entry; for example, bit 4 inherits pbHWDisableJumperAvailable = False and
    ''' pbInterlockComparatorValuePositive = True from bit 3.
    ''' </summary>
    Private Sub InitInterlockListControl()

        ' Hides the special-purpose interlock bit selectors, so none of these interlocks can be
        ' assigned those roles in the list UI.
        InterlocklistControlVII_7_1.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControlVII_7_1.piMaxNumberOfTripLines = 1
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Visible = False
        ' The new interlock model is selected but its check box is hidden, so the user cannot
        ' switch it back.
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Checked = True

        'Interlock bit 0
        InterlocklistControlVII_7_1.piInterlockType = 1
        ' Bits 0 and 1 are negative comparators (pbInterlockComparatorValuePositive = False) with
        ' threshold -10.2. Bits 2 and 3 are positive with +10.2.
        InterlocklistControlVII_7_1.psInterlockName = "Comp Neg 2 Average (Channel 4)"
        ' The TFT display name is copied from the protocol name, so both stay equal; change
        ' psInterlockName first if one is edited.
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = False
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = -10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
        InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
        ' Each entry starts as neither pending nor memorized, with pending and memorized capture
        ' enabled. WriteFSP011_InterlockMasksConfiguration turns these capture flags into the
        ' module's mask bits.
        InterlocklistControlVII_7_1.pbInterlockNotPending = True
        InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
        InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True
        InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
        InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
        InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False
        InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()

        'Interlock bit 1
        InterlocklistControlVII_7_1.piInterlockType = 1
        InterlocklistControlVII_7_1.psInterlockName = "Comp Neg 1 (Channel 3)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = False
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = -10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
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

        'Interlock bit 2
        InterlocklistControlVII_7_1.piInterlockType = 1
        ' Uses the same staging sequence as bits 0 and 1, with only the name, comparator sign and
        ' threshold changed.
        InterlocklistControlVII_7_1.psInterlockName = "Comp Pos 2 Average (Channel 2)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = True
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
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

        'Interlock bit 3
        InterlocklistControlVII_7_1.piInterlockType = 1
        ' The name marks channel 1 as the last comparator entry, bit 3; the channel numbers run in
        ' reverse order to the bit indices.
        InterlocklistControlVII_7_1.psInterlockName = "Comp Pos 1 (Channel 1)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = True
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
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

        'Interlock bit 4
        InterlocklistControlVII_7_1.piInterlockType = 2
        ' Bit 4 is type 2 instead of the comparator type 1, and it is marked armed by a hardware
        ' jumper in both set and actual value. Its threshold and filter fields are zeroed anyway,
        ' so no values are carried over from bit 3.
        InterlocklistControlVII_7_1.psInterlockName = "DCCT Error"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        ' Only this entry is armed by a hardware jumper; the comparator entries above set both
        ' jumper flags to False.
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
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

    End Sub

    ''' <summary>
    ''' Reads each of the five interlock entries back from the list control and builds two per-bit
    ''' fields. A position is set when pending or memorized capture is disabled for that interlock.
    ''' It then sends both fields as FSP011_ModuleInterlocksMask_n in one "WR" command.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ''*******************************************************
        ''Writing parameters from FSP_Interlock_Configuration
        ''*******************************************************

        Dim lCombinedMaskBits As Long = 0
        ' Both accumulators start at zero, so any interlock whose capture flag stays True
        ' contributes nothing to its field.
        Dim lMemorizedFlagBits As Long = 0

        ' The loop covers indices 0 to 4 to match the five entries added in
        ' InitInterlockListControl; adding an interlock there requires raising this bound.
        For i As Int32 = 0 To 4 Step 1
            ' Selecting the index and then reading the entry loads its stored values into the same
            ' pb properties used for staging. This overwrites whatever those properties held
            ' before.
            InterlocklistControlVII_7_1.piInterlockBitIndex = i
            Call InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)

            ' Capture flags are negated: an interlock the user wants captured leaves its mask
            ' position clear, and one not captured sets it.
            lCombinedMaskBits += mod_Functions_GenerateBitValue(i, Not InterlocklistControlVII_7_1.pbCapturePendingInterlock)
            lMemorizedFlagBits += mod_Functions_GenerateBitValue(i, Not InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock)
        Next i

        ' The payload is the memorized field followed by the combined mask field, each formatted
        ' as two hex digits, so the field order inside the string matters to the receiver.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                               "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lMemorizedFlagBits, 2) & mod_Convert_LongToHexString(lCombinedMaskBits, 2)))

    End Sub

#End Region

    ''' <summary>
    ''' This button writes only the interlock masks; the correction factor has its own write in
    ''' WriteFSP064_CorrectionFactorConfiguration.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteInterlockSettingsIntoModuleRAM.Click

        ' Sends the masks from the interlock list's current contents, so changes the user made in
        ' the list are included.
        WriteFSP011_InterlockMasksConfiguration()

    End Sub

    ''' <summary>
    ''' Gives the serial communication control this module's parsed position, parameter names and
    ''' send-source choices. It relies on strctModulePosition having been parsed earlier in Load.
    ''' </summary>
    Private Sub SerialCom_Init()
        ' The user control addresses its own commands with these numbers, so they must be set
        ' before it sends anything.
        UserControl_SerialCom_2x.piParentUSINr = strctModulePosition.iUSINr
        UserControl_SerialCom_2x.piParentModuleNr = strctModulePosition.iModuleNr

        'Serial Com 1
        UserControl_SerialCom_2x.pMco_SerialCom_1_SerialComRcvdVisible = False
        'Serial Com 2
        UserControl_SerialCom_2x.pMco_SerialCom_2_SerialComRcvdVisible = False

        'Variable Name for user control
        UserControl_SerialCom_2x.psFSPXXX_SerialComDt2SendSel = "FSP078_SerialComDt2SendSel"

        'Mux Control SerialComSendSel muCBo_SerialComSendSel
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Clear()
        ' Item order defines the send-selection indices. Index 0 is "Disabled", and it is selected
        ' at the end, so serial channel 1 starts with nothing chosen.
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Disabled")
        ' Both channels get the same counter and ADC choices; only the last item names each
        ' channel's own receive payload.
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("ADC_CorrectedValue[23..0]")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("PayloadRx_1_data[23..0]")
        UserControl_SerialCom_2x.piMco_SerialCom_1_SerialComSendMuxSelectedIndex = 0

        'Error Gen Selector
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_1_ErrorGenCfg = "FSP079_SerialCom_1_ErrorGenCfg"

        'ErrorGen Status
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_1_Status = "FSP080_SerialCom_1_Status"

        ' SerialCom 2
        'Mux Control SerialComSendSel muCBo_SerialComSendSel
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Clear()
        ' Mirrors the channel 1 list, with PayloadRx_2_data as the last item and index 0
        ' "Disabled" selected as the starting state.
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("ADC_CorrectedValue[23..0]")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("PayloadRx_2_data[23..0]")
        UserControl_SerialCom_2x.piMco_SerialCom_2_SerialComSendMuxSelectedIndex = 0

        'Error Gen Selector
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_2_ErrorGenCfg = "FSP081_SerialCom_2_ErrorGenCfg"

        'ErrorGen Status
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_2_Status = "FSP082_SerialCom_2_Status"

    End Sub

    ''' <summary>
    ''' Calls the Live View handler directly, for the same reason as in EnvironmentData_Init. This
    ''' blanks the temperature and PI labels before the PI controller and graph are set up.
    ''' </summary>
    Private Sub TemperatureControl_Init()

        chk_TemperaturesLiveView.Checked = False
        ' Passing chk_TemperaturesLiveView as sender makes the shared handler take its temperature
        ' branch.
        chk_LiveView_CheckedChanged(chk_TemperaturesLiveView, Nothing)
        'Temperature control part
        InitPIController()

        'Temperature graph part
        InitGraph()

    End Sub

    ''' <summary>
    ''' Sets up the PI controller control as a plain PI controller: no P2 part, no expert-mode
    ''' button, static output comparator off and no border.
    ''' </summary>
    Private Sub InitPIController()

        ' This name is what the control shows as its own caption.
        PiControllerControl.psControlName = "PI controller"

        'disable P2 control
        PiControllerControl.pbP2PartSupported = False

        'Turn off Expert Mode button
        PiControllerControl.pbchk_ExpertMode_Visible = False

        ' The static value output comparator is turned off, so the control does not offer that
        ' comparison here.
        PiControllerControl.pbStaticValueOutComparatorEnable = False
        PiControllerControl.BorderStyle = BorderStyle.None
        ' Invalidate forces a repaint so the border change shows at once instead of at the next
        ' redraw.
        PiControllerControl.Invalidate()

    End Sub


#End Region

End Class

End Namespace
