' Drives the lifecycle of one module's configuration window. On Load it reads the USI and module
' numbers out of the form's own name, initializes the controls, passes those numbers and fixed
' identifier strings to the embedded ADC-calibration and function-generator user controls, seeds
' defaults, registers event handlers and starts the 500 ms timer. Shown then fills the user
' controls' comboboxes and sets bFormCompletelyLoaded. A user close only minimizes the form unless
' the global close flag is set, in which case the handlers from AddHandlers are detached. The
' live-view handler recolors its checkbox and, when a view is switched off, blanks that view's
' readouts.
Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks _
            , IInterlockNotPending _
            , IInterlockNotMemorized _
            , Iplst_AllInterlockTexts _
            , IpsModuleName _
            , Ichk_AddConfigurationToParameters _
            , ISendModuleConfiguration

#Region "Private Variables"


#End Region


    Private Sub LoadThisForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' The form name carries the position, and exactly two characters after each marker are
        ' parsed, e.g. "USI No.:03 Module No.:12" gives iUSINr 3 and iModuleNr 12; Convert.ToInt32
        ' throws FormatException if those two characters are not a number.
        If Me.Name.Contains("USI No.:") Then
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On a failed decode only a message is shown; loading continues with
            ' strctModulePosition unchanged.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADIOMII]", ShowMessage.ShowMsgImage.Error_Renamed)
        End If


        ' Controls are initialized before the interlock list and before any values are written
        ' into them further down.
        InitAllControls()
        InitInterlockListControl()
        ' The title repeats the name, so the USI and module numbers stay visible.
        Me.Text = Me.Name

        'Set all Live View checkboxes to checked status (to have the correct color)
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        ' Assigning True raises CheckedChanged only if the box was not already checked.
        chk_AddConfigurationToParameters.Checked = True

        'Set this part for the ADC calibration control
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        ' Both user controls receive the same position decoded above, so they address the same
        ' module as this form.
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
        ' Calibration starts in manual mode.
        UserControl_ADCCalibration.pchk_CalibrateManually = True

        'Set this part for the internal function generator control
        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP076_intFunctionGenerator"
        ' Each list is cleared before being filled, so a repeated load does not duplicate entries;
        ' the add order fixes the indexes, e.g. index 0 is "Pulse mode".
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Clear()
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Add("Pulse mode")
        UserControl_intFunctionGenerator.pcbo_FGModeSelectionItems.Add("Ramp mode")
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Clear()
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Add("None (free running)")
        UserControl_intFunctionGenerator.pcbo_FGTriggerSourceItems.Add("User Button")


        ' Default text for the capacitor-bank charging time.
        tbo_ChargingTimeForTheCapacitorBank.Text = "2"

        'Initialize all setvalue textboxes
        mod_Functions.mod_Functions_InitSetValueTextBoxes(Me, "tbo_SetValue")

        'Initialize all DAC scaling and output tabs
        mod_Functions.mod_Functions_InitDACOffsetGainSettings(Me)

        'Honor all checkbox settings and update the tbo_ModuleName and MuxControl_SetValueControl.tbo_ActualValueInTheNextControl() if checkbox is checked
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        'Add common handler for e.g. error events
        AddHandlers()

        ' The timer starts last, after the controls are initialized and the handlers are attached.
        Timer500ms.Enabled = True
    End Sub

    ''' <summary>
    ''' Subscribes this form to the shared evt_modEvents_ForwardReadFSPData event and to the common
    ''' handlers; RemoveHandlers must detach the same pair, and calling this twice would attach each
    ''' handler twice.
    ''' </summary>
    Private Sub AddHandlers()
        'Add an eventhandler for frm_ADIOMII_7_2_FSP043_FSPImage_Generator

        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Add common handler for e.g. error events
        mod_Functions.mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Detaches exactly what AddHandlers attached; in this form it is called only from the
    ''' UserClosing branch when the close flag is set.
    ''' </summary>
    Private Sub RemoveHandlers()
        'Remove the handlers to avoid an memory leak e.g. eventhandler for frm_ADIOMII_7_2_FSP043_FSPImage_Generator

        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Remove all commo handlers to AVOID A MEMORY LEAK
        mod_Functions.mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Runs after the first display; the comboboxes are filled here rather than in Load, and
    ''' bFormCompletelyLoaded is set only after both user controls have finished.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        'Init generator: fill comboboxes
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()

        'Init ADC Calibration: fill comboboxes
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        'Document that the form has now completely been loaded
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Minimize-instead-of-close is decided here from the close reason.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'See anwser #4 of http://stackoverflow.com/questions/1717837/how-to-tell-what-caused-the-formclosing-event for a description of the available cases
        Select Case e.CloseReason

            ' This case, TaskManagerClosing, WindowsShutDown and any reason not listed take no
            ' action and let the close proceed.
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' Without the global flag a user close is turned into a minimize, so the form and
                ' its event subscriptions stay alive.
                If Not mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then

                    e.Cancel = True 'Cancel window closing event, but hide/minimize the form
                    Me.WindowState = FormWindowState.Minimized

                Else

                    'Remove the handlers to avoid an memory leak e.g. eventhandler for frm_ADIOMII_7_2_FSP043_FSPImage_Generator
                    RemoveHandlers()

                End If

                'in all cases reset FriendGlobal_bReallyCloseTheFormDontMinimizeIt
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown

        End Select

    End Sub

    ''' <summary>
    ''' Works out which checkbox changed from sender.Name and never reads e, which is why Load can
    ''' call it with Nothing.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim chk_LiveViewEnabled As CheckBox
        ' The implicit conversion from Object throws InvalidCastException if sender is not a
        ' CheckBox.
        chk_LiveViewEnabled = sender

        If chk_LiveViewEnabled.Checked Then
            chk_LiveViewEnabled.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_LiveViewEnabled.Text = "Live View Enabled"
        Else
            chk_LiveViewEnabled.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_LiveViewEnabled.Text = "Live View Disabled"
        End If


        ' Readouts are blanked only when the environment view is switched off; switching it on
        ' leaves the placeholders until new values are written.
        If chk_LiveViewEnabled.Name = "chk_EnvironmentLiveView" And Not chk_LiveViewEnabled.Checked Then
            'Set controls to "- - -"
            lbl_ModuleSerialNumber.Text = "- - -"
            lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White

            lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos15_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerNeg15_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos15_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerNeg15_0V_Value.BackColor = Color.White

            lbl_ComparatorInputPositive.Text = "- - -"
            lbl_ComparatorInputNegative.Text = "- - -"
            lbl_ComparatorThresholdPositive.Text = "- - -"
            lbl_ComparatorThresholdNegative.Text = "- - -"

            lbl_EnvironmentTemperatureValue.Text = "- - -"
            lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
            lbl_AnalogRegulatorTemperatureValue.Text = "- - -"
            ' The temperature and status labels reset to gray (224,224,224), while the power-rail
            ' value labels above reset to white.
            lbl_EnvironmentTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_DigitalRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)
            lbl_AnalogRegulatorTemperatureValue.BackColor = Color.FromArgb(224, 224, 224)

            lbl_ActualValueADC.Text = "- - -"
            lbl_AnalogInputValueA.Text = "- - -"
            lbl_AnalogInputValueB.Text = "- - -"
            lbl_AnalogInputValueC.Text = "- - -"
            lbl_AnalogInputValueD.Text = "- - -"

            lbl_MainContactorClosed.Text = "- - -"
            lbl_ExtControllerLock.Text = "- - -"
            lbl_PSSActive.Text = "- - -"
            lbl_ControllerEnable.Text = "- - -"
            lbl_USIInHighspeed.Text = "- - -"
            lbl_Interlocks.Text = "- - -"
            lbl_ModuleReady.Text = "- - -"
            lbl_CheckSum.Text = "- - -"
            lbl_PSUStatus.Text = "- - -"
            lbl_MainContactorClosed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ExtControllerLock.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PSSActive.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
            lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224)
            lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PSUStatus.BackColor = Color.FromArgb(224, 224, 224)
        End If

        ' The controller view toggles pbLiveViewEnabled on the four controller controls.
        If chk_LiveViewEnabled.Name = "chk_ControllerLiveView" Then

            If chk_LiveViewEnabled.Checked Then

                MuxControl_SetValueC1.pbLiveViewEnabled = True
                MuxControl_ActValueC1.pbLiveViewEnabled = True
                DifferenceMultiplierControl1.pbLiveViewEnabled = True
                PiControllerControl_7_1_C1.pbLiveViewEnabled = True
            Else

                MuxControl_SetValueC1.pbLiveViewEnabled = False
                MuxControl_ActValueC1.pbLiveViewEnabled = False
                DifferenceMultiplierControl1.pbLiveViewEnabled = False
                PiControllerControl_7_1_C1.pbLiveViewEnabled = False

                Dim iRow As Integer
                Dim iColon As Integer
                ' Walks a 3 by 4 grid of labels named from row and column, e.g. row 1, column 2
                ' gives "lbl_Nibble12"; Controls(key) searches only the direct children of
                ' TabController_Configuration, and a missing label yields Nothing, so setting
                ' BackColor then throws.
                For iRow = 0 To 2
                    For iColon = 0 To 3
                        CType(TabController_Configuration.Controls("lbl_Nibble" & iRow.ToString("0") & iColon.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
                    Next iColon
                Next iRow
            End If
            ' Runs for both states after the flags are set, so each control redraws its expanded
            ' state using the new value.
            MuxControl_SetValueC1.chk_ExpandControl_DoWork()
            MuxControl_ActValueC1.chk_ExpandControl_DoWork()
            DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
            PiControllerControl_7_1_C1.chk_ExpandControl_DoWork()
        End If
    End Sub

End Class
End Namespace
