' Sets up and drives the configuration tabs of a module form: live-view check boxes, an interlock
' list, power-stage readouts and a high-speed return-channel multiplexer. Values entered on the
' form are range-checked when a text box loses focus, then hex-encoded and queued into the USB
' send buffer, addressed by the USI and module numbers held in strctModulePosition. The Init
' routines set each check box and then call its handler directly, so colours, captions and "- - -"
' placeholders match the state from the start. The interlock list must be filled by
' InitInterlockListControl before the mask write runs, because the masks are generated from that
' list.
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Constants

Namespace Power_Config_Advanced
Partial Friend Class frm_Gamma_t_Jump_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
                      IInterlockNotPending,
                      IInterlockNotMemorized,
                      Iplst_AllInterlockTexts,
                      IpsModuleName,
                      Ichk_AddConfigurationToParameters,
                      ISendModuleConfiguration

    ''' <summary>
    ''' Detaches this form from the forwarded read-data event so that
    ''' EvaluateResponseOfReadFSPxx_Event is no longer called for it. The shared helper then removes
    ''' the common handlers that were registered through _handler.
    ''' </summary>
    Private Sub RemoveHandlers()

        ' RemoveHandler needs the same AddressOf target that was used when the handler was added;
        ' otherwise nothing is detached and the handler keeps firing.
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_RemoveCommonHandlers(Me, _handler)

    End Sub

    ''' <summary>
    ''' Puts the environment and actual-value live views into the disabled state and switches the
    ''' add-to-parameters option on. This also pushes that option's state to the main form.
    ''' </summary>
    Private Sub EnvironmentData_Init()

        '******************************************************************************************
        'Parameters: -
        '
        'Returns:    -
        '
        'Changes:    - 04.11.09   File created
        '******************************************************************************************

        Me.chk_EnvironmentLiveView.Checked = False
        ' CheckedChanged only fires when the value actually changes, so if the box was already
        ' False, setting it would not run the handler. Calling the handler directly always applies
        ' the caption, the colour and the placeholder labels. The handler does not use e, so
        ' passing Nothing is harmless.
        Me.chk_EnvironmentDataLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        Me.chk_ActualValues_LiveView.Checked = False
        ' Only the environment and actual-value boxes are reset here. The FSP062, FSP063 and
        ' FSP070 live-view boxes share the same handler but are not touched by this routine.
        Me.chk_EnvironmentDataLiveView_CheckedChanged(Me.chk_ActualValues_LiveView, Nothing)

        Me.chk_AddConfigurationToParameters.Checked = True
        ' Called explicitly for the same reason as above. It also makes the main form recolour
        ' this module's entry during initialisation, even if the box was already checked.
        Me.chk_AddConfigurationToParameters_CheckedChanged(Me.chk_AddConfigurationToParameters, Nothing)

    End Sub

    ''' <summary>
    ''' Builds the prefix that the interlock list puts in front of interlock names: the module name,
    ''' a space, then the USI and module numbers in hexadecimal. For example, the name "PS" with USI
    ''' number 10 and module number 3 gives "PS A3". "X0" adds no padding, so a number of 16 or more
    ''' produces two digits, and strctModulePosition must already be filled in when the text
    ''' changes.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        '******************************************************************************************
        'Parameters: sender as Object
        '            e as EventArgs
        '
        'Returns:    -
        '
        'Changes:    - 18.11.09   File created
        '******************************************************************************************
        InterlocklistControlVII_7_1.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & Me.strctModulePosition.iUSINr.ToString("X0") & Me.strctModulePosition.iModuleNr.ToString("X0")

    End Sub

    ''' <summary>
    ''' Shows whether this module's configuration is included in the parameter view: light green
    ''' with an "Add" caption when checked, light yellow with a "Do not add" caption when not. The
    ''' checked state is then passed to the main form together with the module's USI and module
    ''' numbers.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        '******************************************************************************************
        'Description:
        ' The button indicates, whether the current configuration is added to the configuration parameter view or not
        ' The configuration values can be typed into the parameter view to overwrite old parameters
        '
        'Parameters: sender
        '            e
        '
        'Returns:    -
        '
        'Changes:    - 18.11.09   File created
        '******************************************************************************************

        If chk_AddConfigurationToParameters.Checked = True Then
            ' The two branches differ only in colour and caption. The checked state itself is what
            ' gets passed on below.
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add configuration to parameters"
        End If

        'Adjust the background color of all existing  listbox entries in the main combo box
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(Me.strctModulePosition.iUSINr, Me.strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    ''' <summary>
    ''' One handler serves all five live-view boxes. Each box's colour and caption follow its
    ''' checked state. Switching a box off also resets the readout labels it owns to "- - -". Which
    ''' labels are reset is chosen by comparing chk.Name with literal strings, so renaming a check
    ''' box in the designer silently stops its labels from being cleared. Switching a box on only
    ''' changes its appearance.
    ''' </summary>
    Private Sub chk_EnvironmentDataLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_ActualValues_LiveView.CheckedChanged, chk_FSP070_WaterFlowMeasurement_LiveView.CheckedChanged, chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView.CheckedChanged, chk_FSP062_OffsetCorrectionGeneral_LiveView.CheckedChanged
        '******************************************************************************************
        'Parameters: sender as object
        '            e as eventargs
        '
        'Returns:    -
        '
        'Changes:    - 04.11.09   File created
        '******************************************************************************************

        Dim chk As CheckBox

        ' The cast throws InvalidCastException if sender is not a CheckBox. Every Handles entry
        ' and every direct caller passes a CheckBox.
        chk = CType(sender, CheckBox)

        ' The colour and caption update runs for every box, both when it is checked and when it is
        ' not. Only the label resets below depend on which box raised the event.
        If chk.Checked = True Then
            chk.BackColor = ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        ' VB's And evaluates both operands, which is harmless here because both are plain property
        ' reads.
        If chk.Name = "chk_EnvironmentLiveView" And chk.Checked = False Then

            ' The two limit indicators and the three status labels also get the neutral grey
            ' background back, because live data may have coloured them. The serial-number label
            ' only gets its text reset.
            lbl_PowerStagePWMisInLimit.Text = "- - -"
            lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "- - -"
            lbl_PowerStagePWMisInLimit.BackColor = Color.FromArgb(224, 224, 224)
            lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = Color.FromArgb(224, 224, 224)


            lbl_USIInHighspeed.Text = "- - -"
            lbl_Interlocks.Text = "- - -"
            lbl_Warnings.Text = "- - -"
            lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_Interlocks.BackColor = Color.FromArgb(224, 224, 224)
            lbl_Warnings.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleSerialNumber.Text = "- - -"

        End If

        ' Only the text of the four actual-value labels is reset. Their background colours are
        ' left as they are.
        If chk.Name = "chk_ActualValues_LiveView" And chk.Checked = False Then

            lbl_FSP066_ActualValue_OutputCurrent.Text = "- - -"
            lbl_FSP067_ActualValue_OutputVoltage.Text = "- - -"
            lbl_FSP068_ActualValue_LVDCLinkVoltage.Text = "- - -"
            lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Text = "- - -"

        End If

        ' Each of the three single-value live views below clears only the labels that belong to
        ' its own FSP number.
        If chk.Name = "chk_FSP062_OffsetCorrectionGeneral_LiveView" And chk.Checked = False Then

            lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Text = "- - -"
            lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Text = "- - -"

        End If

        If chk.Name = "chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView" And chk.Checked = False Then

            lbl_FSP063_ActualValue_HV_DCLinkVoltage.Text = "- - -"

        End If

        If chk.Name = "chk_FSP070_WaterFlowMeasurement_LiveView" And chk.Checked = False Then

            lbl_FSP070_WaterFlowMeasurement.Text = "- - -"

        End If

    End Sub

    ''' <summary>
    ''' Range-checks the HV DC-link set value when the text box loses focus and writes the checked,
    ''' formatted text back into the box.
    ''' </summary>
    Private Sub tbo_FSP072_SetValue_HVDCLinkVoltage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_FSP072_SetValue_HVDCLinkVoltage.Leave
        '******************************************************************************************
        'Parameters: sender as Object
        '            e as EventArgs
        '
        'Returns:    -
        '
        'Changes:    - 10.11.09   File created
        '******************************************************************************************

        Dim tbo As TextBox
        Dim sArrayIndex As String

        tbo = CType(sender, TextBox)
        ' Four characters are counted off the control name, matching the length of the "tbo_"
        ' prefix. What remains, "FSP072_SetValue_HVDCLinkVoltage", is passed to the checker as
        ' sArrayIndex.
        sArrayIndex = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)

        'Hier wird eben nur eine Warnung geschrieben und trotzdem befindet sich danach im Textfeld
        'der int max
        If bFormCompletelyLoaded = True Then
            ' The limits are 0 to 800 V, shown with two decimals. These limits must stay in step
            ' with the 800.0 and 0.0 range passed to the encoder in
            ' btn_FSP072_SendSetValue_HVDCLinkVoltage_Click.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 800.0, 0, "The set value must not", "V", "0.00", sArrayIndex, False)
        End If


    End Sub

    ''' <summary>
    ''' Does the same for the PWM value jump, allowing −100 % to 100 % and shown without decimals.
    ''' </summary>
    Private Sub tbo_FSP073_PwmValueJump_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_FSP073_PwmValueJump.Leave
        '******************************************************************************************
        'Parameters: sender as Object
        '            e as EventArgs
        '
        'Returns:    -
        '
        'Changes:    - 10.11.09   File created
        '******************************************************************************************

        Dim tbo As TextBox
        Dim sArrayIndex As String

        tbo = CType(sender, TextBox)
        ' The name is stripped in the same way as above, leaving "FSP073_PwmValueJump" as the key.
        sArrayIndex = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)

        'Hier wird eben nur eine Warnung geschrieben und trotzdem befindet sich danach im Textfeld
        'der int max
        If bFormCompletelyLoaded = True Then
            ' These limits mirror the 100.0 and −100.0 range used when the value is sent in
            ' btn_FSP073_SendPwmValueJump_Click.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 100.0, -100.0, "The set value must not", "%", "0", sArrayIndex, False)
        End If


    End Sub

    ''' <summary>
    ''' Reads the voltage from the text box, encodes it as four hex digits and queues a "WR" request
    ''' for this module's USI and module numbers.
    ''' </summary>
    Private Sub btn_FSP072_SendSetValue_HVDCLinkVoltage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_FSP072_SendSetValue_HVDCLinkVoltage.Click
        '******************************************************************************************
        'Description:
        ' Die Daten vom Formular HEX-kodiert an den Sendebuffer übergeben
        '
        'Parameters: sender
        '            e
        '
        'Returns:    -
        '
        'Changes:    - 23.10.09   File created
        '******************************************************************************************

        Dim dTemp As Double
        Dim sTemp As String

        dTemp = Convert.ToDouble(tbo_FSP072_SetValue_HVDCLinkVoltage.Text)
        ' The step passed last is the 800 V span divided by 65536 (2^16), which matches the 16
        ' bits and four hex digits also passed. For example, 400 V equals 400 / 0.01220703125 =
        ' 32768 steps, which is 8000 in four hex digits.
        sTemp = mod_Convert_DoubleToHexString(dTemp, 4, 800.0, 0.0, 16, 0.01220703125)
        ' The register key here is written "HV-DCLinkVoltage", with a hyphen. It is passed as a
        ' literal to the send buffer and must match the key that the send buffer expects.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_SetValue_HV-DCLinkVoltage", sTemp)

    End Sub

    ''' <summary>
    ''' Encodes the PWM value jump as four hex digits and queues a "WR" request for it, following
    ''' the same steps as the voltage button.
    ''' </summary>
    Private Sub btn_FSP073_SendPwmValueJump_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_FSP073_SendPwmValueJump.Click
        '******************************************************************************************
        'Description:
        ' Die Daten vom Formular HEX-kodiert an den Sendebuffer übergeben
        '
        'Parameters: sender
        '            e
        '
        'Returns:    -
        '
        'Changes:    - 23.10.09   File created
        '******************************************************************************************
        Dim dTemp As Double
        Dim sTemp As String

        ' This is subject to the same culture and format rules as the voltage conversion.
        dTemp = Convert.ToDouble(tbo_FSP073_PwmValueJump.Text)
        ' The step is the 200 % span from −100 to 100 divided by 65536, so one step is about 0.003
        ' %.
        sTemp = mod_Convert_DoubleToHexString(dTemp, 4, 100.0, -100.0, 16, 0.0030517578125)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_SendPwmValueJump", sTemp)

    End Sub

    ''' <summary>
    ''' Queues both set values by replaying the two send-button handlers, FSP072 first and then
    ''' FSP073. Neither handler uses sender or e, so passing the buttons and EventArgs.Empty only
    ''' keeps the signature.
    ''' </summary>
    Private Sub Write_SetValues()
        '******************************************************************************************
        'Parameters: -
        '
        'Returns:    -
        '
        'Changes:    - 04.03.10   File created
        '******************************************************************************************
        btn_FSP072_SendSetValue_HVDCLinkVoltage_Click(btn_FSP072_SendSetValue_HVDCLinkVoltage, EventArgs.Empty)
        btn_FSP073_SendPwmValueJump_Click(btn_FSP073_SendPwmValueJump, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Only delegates to InitInterlockListControl.
    ''' </summary>
    Private Sub InterlockConfigurtion_Init()
        '******************************************************************************************
        'Parameters: -
        '
        'Returns:    -
        '
        'Changes:    - 31.03.09   File created
        '******************************************************************************************
        Call InitInterlockListControl()

    End Sub

    ''' <summary>
    ''' Configures the interlock list control for a single trip line and fills it with one row per
    ''' interlock bit. The order of the list is the order of the rows. The "unused" placeholders are
    ''' added as well, so that every later entry keeps its position.
    ''' </summary>
    Private Sub InitInterlockListControl()

        '******************************************************************************************
        'Parameters: -
        '
        'Returns:    -
        '
        'Changes:    - 10.01.10   File created
        '******************************************************************************************

        InterlocklistControlVII_7_1.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControlVII_7_1.piMaxNumberOfTripLines = 1

        ' Turns the new interlock model on and hides its check box, so the user cannot switch it
        ' off.
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Visible = False
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Checked = True


        Dim sInterlockList As New List(Of String)
        sInterlockList.Add("Fast shut down button (FSD, EPO)")
        sInterlockList.Add("Doors open")
        sInterlockList.Add("Earth fault")
        sInterlockList.Add("AC phase fault ")
        sInterlockList.Add("unused")
        sInterlockList.Add("Load over temperature")
        sInterlockList.Add("Load water fault")
        sInterlockList.Add("LV AC inrush limiter fault")
        sInterlockList.Add("Voltage Current Measurement Board Error")
        sInterlockList.Add("LV Mains Relay Error")
        sInterlockList.Add("LV Pre-charging relay error")
        sInterlockList.Add("Primary over-current")
        sInterlockList.Add("Water Flow Error")
        sInterlockList.Add("HV Discharge Relay Error")
        sInterlockList.Add("HV Mains Relay Error")
        sInterlockList.Add("unused")
        sInterlockList.Add("Output Over Current")
        sInterlockList.Add("Dif.btwn.DCCT val.(int. and ACU) ex.thr.")
        sInterlockList.Add("Output Current Offset Error")
        sInterlockList.Add("Invalid Actuating Value")
        sInterlockList.Add("HV DC-Link Overvoltage Error")
        sInterlockList.Add("HV DC-Link Undervoltage Error")
        sInterlockList.Add("HV DC-Link Discharge Error")
        sInterlockList.Add("unused")
        sInterlockList.Add("LV DC-Link Overvoltage Error")
        sInterlockList.Add("LV DC-Link Undervoltage Error")
        sInterlockList.Add("LV DC-Link Discharge Error")
        sInterlockList.Add("unused")
        sInterlockList.Add("Output Voltage Offset Error")
        sInterlockList.Add("Output Over Voltage Protection Error")
        sInterlockList.Add("Thyristor Ignition Error")
        sInterlockList.Add("Thyristor Current Error")
        sInterlockList.Add("unused")
        sInterlockList.Add("Jump Power Stage Over Temperature")
        sInterlockList.Add("unused")
        sInterlockList.Add("Control Board Over Temperature")
        sInterlockList.Add("Semicon. heat sink over temp. rectifier")
        sInterlockList.Add("Coils over temperature rectifier")
        sInterlockList.Add("Coils over temperature output")
        sInterlockList.Add("Transformer over-temperature")
        sInterlockList.Add("Power Stage Over Temperature PS 1")
        sInterlockList.Add("Power Stage Over Temperature PS 2")
        sInterlockList.Add("Power Stage Over Temperature PS 3")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("Driver Fault Power Stage 1")
        sInterlockList.Add("Driver Fault Power Stage 2")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("unused")
        sInterlockList.Add("Power Stage Branch Over Current PS 1")
        sInterlockList.Add("Power Stage Branch Over Current PS 2")
        sInterlockList.Add("Power Stage Branch Over Current PS 3")
        sInterlockList.Add("unused")
        sInterlockList.Add("Power Stage Branch Offset Error PS 1")
        sInterlockList.Add("Power Stage Branch Offset Error PS 2")
        sInterlockList.Add("Power Stage Branch Offset Error PS 3")
        sInterlockList.Add("unused")
        sInterlockList.Add("Power Stage Branch Balance Error PS 1")
        sInterlockList.Add("Power Stage Branch Balance Error PS 2")
        sInterlockList.Add("Power Stage Branch Balance Error PS 3")
        sInterlockList.Add("unused")
        sInterlockList.Add("Optical High-Speed Lost Connection")
        sInterlockList.Add("Optical High-Speed Parity Fail")
        sInterlockList.Add("Optical High-Speed Package Alignment")
        sInterlockList.Add("Optical High-Speed Invalid Symbol")
        sInterlockList.Add("MCU Communication Error")
        sInterlockList.Add("ADC X7 Com. Error")
        sInterlockList.Add("ADC X8 Com. Error")
        sInterlockList.Add("DAC Com. Error")
        sInterlockList.Add("Software Error MCU")
        sInterlockList.Add("FRAM Parameter Error")
        sInterlockList.Add("Startup Error")
        sInterlockList.Add("unused")

        ' For each name, the loop stages every property on the control and then calls
        ' AddNewInterlockToInterlockList, which takes no arguments and so works from the values
        ' just assigned. Each property is set again in both branches, so nothing carries over from
        ' the previous row. Any property added later should be set in both branches.
        For i As Int32 = 0 To (sInterlockList.Count - 1)

            ' The test is an exact, case-sensitive match, so a placeholder spelled differently
            ' would be added as a real trip interlock.
            If sInterlockList(i) <> "unused" Then

                InterlocklistControlVII_7_1.piInterlockType = 2 'Trip
                InterlocklistControlVII_7_1.psInterlockName = sInterlockList(i)
                InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
                InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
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

            Else

                ' Placeholders get type 0 and are marked as not in use. Every other setting is the
                ' same as in the branch above, so the row still exists but stands for no real
                ' interlock.
                InterlocklistControlVII_7_1.piInterlockType = 0
                InterlocklistControlVII_7_1.psInterlockName = sInterlockList(i)
                InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
                InterlocklistControlVII_7_1.pbInterlockBitIsInUse = False
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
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

            End If
        Next
        ' Drawing happens once, after the last row has been added, and not once per row.
        InterlocklistControlVII_7_1.DrawInterlockListNew()

    End Sub

    ''' <summary>Writes the interlock masks (FSP011) of the interlock list.</summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        ' The mask payload is generated from the current rows of the interlock list, with the
        ' count given by ciNumberOfModuleInterlocks. This version of the send call takes the form
        ' and a USICommunication object, while the set-value buttons pass plain strings.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                                                                               mod_Functions_GenerateCaptureInterlockMasks(InterlocklistControlVII_7_1, ciNumberOfModuleInterlocks)))
    End Sub

    ''' <summary>
    ''' Resets both power-stage live views to disabled. It calls the handler directly for the same
    ''' reason as EnvironmentData_Init.
    ''' </summary>
    Private Sub PowerStage_Init()
        '******************************************************************************************
        'Parameters: -
        '
        'Returns:    -
        '
        'Changes:    - 07.07.09   File created
        '******************************************************************************************

        chk_FSP060_CurrentPowerStages_LiveView.Checked = False
        chk_PowerStagesLiveView_CheckedChanged(chk_FSP060_CurrentPowerStages_LiveView, Nothing)

        chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked = False
        chk_PowerStagesLiveView_CheckedChanged(chk_FSP061_OffsetCorrectionPowerStages_LiveView, Nothing)


    End Sub

    ''' <summary>
    ''' Updates the colour and caption of the two power-stage live-view boxes. When a box is
    ''' switched off, it clears the three per-stage labels it owns.
    ''' </summary>
    Private Sub chk_PowerStagesLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_FSP060_CurrentPowerStages_LiveView.CheckedChanged, chk_FSP061_OffsetCorrectionPowerStages_LiveView.CheckedChanged
        '******************************************************************************************
        'Parameters: sender as Object
        '            e as EventArgs
        '
        'Returns:    -
        '
        'Changes:    - 27.06.09   File created
        '******************************************************************************************

        Dim chk As CheckBox

        chk = CType(sender, CheckBox)

        If chk.Checked = True Then
            chk.BackColor = ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        If chk.Name = "chk_FSP060_CurrentPowerStages_LiveView" And chk.Checked = False Then

            ' i.ToString("00") produces the names lbl_..._01, _02 and _03. Controls(key) searches
            ' only the tab page's direct children and returns Nothing when no match is found,
            ' which makes .Text throw. So each label must sit directly on TabPowerStages and keep
            ' this exact name.
            For i As Integer = 1 To 3
                ' Looking up the index of TabPowerStages and then taking that item returns
                ' TabPowerStages itself.
                CType(tc_TabControl.TabPages.Item(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP060_CurrentPowerStage" & i.ToString("00")), Label).Text = "- - -"
            Next

        End If

        If chk.Name = "chk_FSP061_OffsetCorrectionPowerStages_LiveView" And chk.Checked = False Then

            ' The offset-correction labels are found the same way and are subject to the same
            ' naming and placement rule.
            For i As Integer = 1 To 3
                CType(tc_TabControl.TabPages.Item(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP061_OffsetCorrectionPowerStage" & i.ToString("00")), Label).Text = "- - -"
            Next

        End If

    End Sub

    ''' <summary>
    ''' Fills both return-channel multiplexers with the same eight sources, "Disabled" first. Each
    ''' list is cleared first, so running this again does not add the entries twice. The position of
    ''' each entry is the selected index that WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux
    ''' later turns into hex, so reordering the entries changes what gets written.
    ''' </summary>
    Private Sub USIHighSpeedReturnChannel_Init()
        '******************************************************************************************
        'Parameters: -
        '
        'Returns:    -
        '
        'Changes:    - 07.07.09   File created
        '            - 02.10.09   Adaption to ACU Control Version
        '            - 22.10.09   Adaption values acc. to definition list 23.10.2009
        '******************************************************************************************

        'Adjust upper word return channel  multiplexer content
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Clear()
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Disabled")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS 1") '  Power Stage 1
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS 2") ' - Power Stage 2
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS 3") ' - Power Stage 3
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Output Current (internal DCCT)") ' - Output Current (internal DCCT)
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Output Voltage") '  - Output Voltage
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("DC Link Voltage") ' - DC Link Voltage
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Sum of Current via all Power Stage branches") '- Sum of Current via all Power Stage branches

        ' Both controls show the expand button but start collapsed, and both hide the
        ' inverted-output check box.
        muxc_USIHighSpeedReturnChannel_UpperWord.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_UpperWord.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_UpperWord.pbInvertedOutputCheckBoxVisible = False
        muxc_USIHighSpeedReturnChannel_UpperWord.psControlName = "USI HighSpeed Return Channel (Upper Word)"

        'Adjust lower word return channel multiplexer content
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Clear()
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Disabled")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS 1") '  Power Stage 1
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS 2") ' - Power Stage 2
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS 3") ' - Power Stage 3
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Output Current (internal DCCT)") ' - Output Current (internal DCCT)
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Output Voltage") '  - Output Voltage
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("DC Link Voltage") ' - DC Link Voltage
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Sum of Current via all Power Stage branches") '- Sum of Current via all Power Stage branches

        muxc_USIHighSpeedReturnChannel_LowerWord.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_LowerWord.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_LowerWord.pbInvertedOutputCheckBoxVisible = False
        muxc_USIHighSpeedReturnChannel_LowerWord.psControlName = "USI HighSpeed Return Channel (Lower Word)"

    End Sub

    ''' <summary>
    ''' Only forwards to the FSP071 writer, so the write logic lives in one place.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()
    End Sub

    ''' <summary>
    ''' Queues the return-channel source selection for this module.
    ''' </summary>
    Private Sub WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()
        ' The payload puts the lower word's selection first, then the upper word's, each prefixed
        ' with "0". If each selection comes back as one hex digit, a lower index of 2 and an upper
        ' index of 5 give "0205".
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HighSpeed_ReturnChannel_SourceSelectionMux", "0" & muxc_USIHighSpeedReturnChannel_LowerWord.f_sMuxSelectedIndexAsHexValueADV() & "0" & muxc_USIHighSpeedReturnChannel_UpperWord.f_sMuxSelectedIndexAsHexValueADV()))
    End Sub

End Class
End Namespace
