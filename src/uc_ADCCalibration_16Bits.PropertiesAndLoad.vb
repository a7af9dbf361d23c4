' Backs the 16-bit ADC calibration user control with designer-visible properties and its load,
' setup and event-handler logic. The parent fills the FSP numbers and parent USI/module numbers
' through the properties, then calls uc_ADCCalibration_Shown. That call checks them and, if all
' are set, starts Timer100ms and sets the two "completely loaded" flags. The Leave handlers
' validate input only once those flags are set. Hardware access never happens directly: reads and
' writes are queued as USICommunication objects through evt_WriteIntoUSBSendBuffer. Replies come
' back through the module-wide evt_modEvents_ForwardReadFSPData, which is subscribed during Load
' and released in Dispose.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Constants
Imports ACU_Controls
Imports ShowMessage.ShowMessage
Imports ShowMessage.ShowMsgImage
Imports ShowMessage.ShowMsgButtons
Imports ShowMessage.ShowMsgDefaultButton

Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_16Bits
    Inherits System.Windows.Forms.UserControl

#Region "Property with access to this control"

    ''' <summary>
    ''' Has no backing field: the label text itself holds the value, so reading returns whatever the
    ''' label currently shows.
    ''' </summary>
    <System.ComponentModel.DefaultValue("Ch1 (X1)")> _
    <System.ComponentModel.Description("Hinweis für den Benutzer, über welchen Kanal kalibiert werden soll.")> _
    Friend Property psNoteMeasuringChannel() As String
        Get
            Return lbl_MeasurungChannel_Text.Text
        End Get
        Set(ByVal value As String)
            lbl_MeasurungChannel_Text.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The DefaultValue attribute only informs the designer and does not initialise
    ''' imxcDataSource_SelectedIndex. The setter mirrors every change into lbl_SelectedMuxInput so
    ''' the shown mux index stays in step with the field.
    ''' </summary>
    <System.ComponentModel.DefaultValue("4")> _
    <System.ComponentModel.Description("Gibt an, auf welchen Index (und damit welche Quelle) der Mux im FSP018 gesetz werden muss, " & _
    "damit die Bedingung von [psNoteMeasuringChannel] stimmt.")> _
    Friend Property pimxcDataSource_SelectedIndex() As Integer
        Get
            Return imxcDataSource_SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' The field is written first, so the label on the next line shows the stored value,
            ' not a separately formatted copy.
            imxcDataSource_SelectedIndex = value
            lbl_SelectedMuxInput.Text = imxcDataSource_SelectedIndex.ToString
        End Set
    End Property

    ''' <summary>
    ''' Like the mux index, the field and lbl_SelectedDataChannel are kept in step by the setter.
    ''' Controls_Init repeats the label write for the value present at load time.
    ''' </summary>
    <System.ComponentModel.DefaultValue("4")> _
    <System.ComponentModel.Description("Gibt an, aus welchem Kanal die Daten zur Kalibierung genutzt werden sollen." & vbCrLf & _
                 "                  Der gelesene 64 Bit Wert enthält 4 Kanäle: Kanal 1[63..48], Kanal 2[47..32], Kanal3[31..16], Kanal4[15..0]" & vbCrLf & _
                 "                  Per Standard wird Kanal 4 genutzt.")> _
    Friend Property pi_DataChannelToBeUsed() As Integer
        Get
            Return i_DataChannelToBeUsed
        End Get
        Set(ByVal value As Integer)
            i_DataChannelToBeUsed = value
            lbl_SelectedDataChannel.Text = i_DataChannelToBeUsed.ToString
        End Set
    End Property

    ''' <summary>
    ''' Only changes visibility. Whether the button can be clicked is decided separately by
    ''' chk_Use16TimesFirmwareAveraging_CheckedChanged and Controls_Init.
    ''' </summary>
    <System.ComponentModel.DefaultValue("False")> _
    <System.ComponentModel.Description("Taste 'Flush firmware averaging fifo' sichtbar oder nicht")> _
    Friend Property pbtn_FlushFifo_Visible() As Boolean
        Get
            Return btn_FlushFifo.Visible
        End Get
        Set(ByVal value As Boolean)
            btn_FlushFifo.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' The value is sent as a four-digit hex word in btn_ResetOffsetAndGain_Click. The attribute
    ''' does not set the field, so it holds whatever the parent or the field declaration gives it.
    ''' </summary>
    <System.ComponentModel.DefaultValue("&H8000")> _
    <System.ComponentModel.Description("Genaugkeitsangabe/Auflösung von Gain, Standard: 1 MSB = Integer, Rest = Dezimalwert.")> _
    Friend Property piGainResolution() As Integer
        Get
            Return iGainResolution
        End Get
        Set(ByVal value As Integer)
            iGainResolution = value
        End Set
    End Property

    ''' <summary>
    ''' FSP number used by btn_FlushFifo_Click, f_SetAverageDetermination and the load button. It is
    ''' not among the values checked in uc_ADCCalibration_Shown.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ADC_Configuration")> _
    Friend Property psFSPxxx_ADCConfiguration() As String
        Get
            Return sFSPxxx_ADCConfiguration
        End Get
        Set(ByVal value As String)
            sFSPxxx_ADCConfiguration = value
        End Set
    End Property

    ''' <summary>
    ''' FSP number that both reads and writes of the gain/offset pair address. An empty value makes
    ''' uc_ADCCalibration_Shown stop before the timer starts.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ADCCalibrationGAIN_OFFSET")> _
    Friend Property psFSPxxx_ADCCalibrationGAIN_OFFSET() As String
        Get
            Return sFSPxxx_ADCCalibrationGAIN_OFFSET
        End Get
        Set(ByVal value As String)
            sFSPxxx_ADCCalibrationGAIN_OFFSET = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ADCFAVResult")> _
    Friend Property psFSPxxx_ADCFAVResult() As String
        Get
            Return sFSPxxx_ADCFAVResult
        End Get
        Set(ByVal value As String)
            sFSPxxx_ADCFAVResult = value
        End Set
    End Property

    ''' <summary>
    ''' Every USICommunication built here uses this value as its USI address.
    ''' uc_ADCCalibration_Shown treats any negative value as not initialised.
    ''' </summary>
    <System.ComponentModel.DefaultValue("-1")> _
    <System.ComponentModel.Description("USI-Nummer des Parent-Moduls")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
    End Property

    ''' <summary>
    ''' A negative module number also stops uc_ADCCalibration_Shown from enabling the timer and the
    ''' loaded flags.
    ''' </summary>
    <System.ComponentModel.DefaultValue("-1")> _
    <System.ComponentModel.Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
    End Property

    ''' <summary>
    ''' uc_ADCCalibration_Shown overwrites this with the actual parent's Name whenever the control
    ''' has a parent, so a value set here only survives when Parent is Nothing.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Name des Parent-Control")> _
    Friend Property psParentName() As String
        Get
            Return sParentName
        End Get
        Set(ByVal value As String)
            sParentName = value
        End Set
    End Property

#End Region

#Region "USControl - Methods and Events"

    ''' <summary>
    ''' The asterisk flag is raised for the whole setup and lowered only at the end. This way the
    ''' programmatic text, colour and index changes in Controls_Init happen while the flag is set.
    ''' </summary>
    Private Sub LoadThisUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Disables the Set asterisk (*) if changes are done
        bDoNotSetAsterisk = True


        ' Writes some initial values into the control
        Controls_Init()

        ' Initiates the tooltips that get diplayed in the respective controls
        ToolTip_Init()

        ' Manage the progress bar
        iADCCalibrationState = 0
        ' With Minimum and Value both 0, the bar starts empty and matches the idle calibration
        ' state 0 set just above.
        MyOwnProgressBar.Minimum = 0
        MyOwnProgressBar.Value = 0

        ' Subscribes to a module-level event; Dispose removes the same delegate. Without that
        ' removal, the shared event would keep calling into a disposed control.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Enables the Set asterisk (*) if changes are done
        bDoNotSetAsterisk = False

    End Sub

    ''' <summary>
    ''' Must be called by the parent after all the properties are assigned. Load alone neither
    ''' starts the timer nor sets the flags that gate the Leave validators.
    ''' </summary>
    Friend Sub uc_ADCCalibration_Shown()
        If Parent IsNot Nothing Then
            sParentName = Me.Parent.Name
        End If

        ' Any single missing value fails the check. For example, iParentUSINr = -1 with everything
        ' else set still shows the debug message and leaves the timer off and both flags False.
        If (sFSPxxx_ADCCalibrationGAIN_OFFSET = String.Empty) Or _
         (sFSPxxx_ADCFAVResult = String.Empty) Or _
         (iParentUSINr < 0) Or _
         (iParentModuleNr < 0) Or _
         (sParentName = String.Empty) Then
            ShowMsg("Not all 'uc_ADCCalibration_16(13)Bits' variables initialized - DEBUG!", INFO, "Debug", "Microsoft Sans Serif", 8)
            Exit Sub
        Else
            ' Initiate the timer
            Timer100ms.Enabled = True
            ' The label warns that the timer is not running; it is hidden only on the path that
            ' actually enables Timer100ms.
            lbl_TimerNotRuning.Visible = False

            ' Sets the flag for parent form completely loaded
            bParentFormCompletelyLoaded = True

            ' Sets the flag for user control completely loaded
            bUserControlCompletelyLoaded = True
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Removed before base disposal so no forwarded read response can reach this instance while
        ' or after its controls are torn down.
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        Try
            ' components is disposed only on an explicit Dispose call (disposing = True). The
            ' Finally block makes the base class dispose even if that call throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub ToolTip_Init()
        ToolTip.SetToolTip(btn_StartStopCalibration, "Starts the calibration." & vbNewLine & "Allows a calibration to be stopped if it is in progress.")
        ToolTip.SetToolTip(btn_MeasureValues, "Performs a measurement of ADC values. The result is displayed in the histogram.")
        ToolTip.SetToolTip(chk_Use16TimesFirmwareAveraging, "The firmware can perform a 16-fold moving average.")
        ToolTip.SetToolTip(btn_FlushFifo, "Clears the firmware averaging fifo")
    End Sub

    ''' <summary>
    ''' Runs from Load, before uc_ADCCalibration_Shown, so the two "completely loaded" flags are
    ''' still unset. The Leave validators will therefore not reformat the values written here.
    ''' </summary>
    Private Sub Controls_Init()

        ' Writes the values into the respective fields
        lbl_SelectedMuxInput.Text = imxcDataSource_SelectedIndex.ToString
        lbl_SelectedDataChannel.Text = i_DataChannelToBeUsed.ToString

        ' Makes the radio buttons non-selectable in case of being touched

        rdo_FSP017_ReadComplete.AutoCheck = False
        rdo_FSP017_ReadComplete.Enabled = False

        rdo_FSP017_TriggerConditionDetected.AutoCheck = False
        rdo_FSP017_TriggerConditionDetected.Enabled = False

        rdo_FSP017_WriteComplete.AutoCheck = False
        rdo_FSP017_WriteComplete.Enabled = False

        ' Adds the possible choices for the comboxbox
        cbo_SelectDisplayedHistogramType.Items.Clear()
        cbo_SelectDisplayedHistogramType.Items.Add("Offset BEFORE calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Gain BEFORE calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Offset AFTER calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Gain AFTER calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Measured Values")
        ' Index 4 is the fifth item added above, "Measured Values". The list is cleared first so a
        ' repeated Load does not duplicate entries.
        cbo_SelectDisplayedHistogramType.SelectedIndex = 4
        ' there is no need to immediately react from a choice change
        cbo_SelectDisplayedHistogramType.BackColor = cColorBackUnchanged

        ' Formatting 1 and 0 with "00.000000" gives "01.000000" and "00.000000", the same pattern
        ' the gain and offset Leave validators use.
        tbo_CurrentGain.Text = 1.ToString("00.000000")
        tbo_CurrentGain.BackColor = cColorBackUnchanged
        tbo_CurrentOffset.Text = 0.ToString("00.000000")
        tbo_CurrentOffset.BackColor = cColorBackUnchanged
        ' CheckedChanged does not fire for the initial state, so the handler is called directly to
        ' set the colour, caption and placeholder fields for the current Checked value.
        chk_ADCCalibrationLiveView_CheckedChanged(chk_ADCCalibrationLiveView, Nothing)

        ' Starts disabled to match an unchecked averaging box; later changes go through
        ' chk_Use16TimesFirmwareAveraging_CheckedChanged.
        btn_FlushFifo.Enabled = False
        lbl_NumberOfMeasuredValues.Text = "0"
        tbo_DontShowBarsWithLessThanXValues.Text = "5"
    End Sub

    ''' <summary>
    ''' Walks only the direct children in Me.Controls. Text boxes or combo boxes inside a container
    ''' control are not reached.
    ''' </summary>
    Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        Dim iControl As Control

        For Each iControl In Me.Controls
            If TypeOf iControl Is TextBox Or TypeOf iControl Is ComboBox Then
                iControl.BackColor = cColorBackUnchanged
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes a snapshot of the currently enabled direct child controls. Passing it to
    ''' EnableDisableAllControlsExceptOne affects only the controls that were enabled when it was
    ''' taken, so controls disabled before that stay disabled.
    ''' </summary>
    Private Function ListOfEnabledControls() As System.Collections.Generic.List(Of Control)

        Dim lst As New System.Collections.Generic.List(Of System.Windows.Forms.Control)

        For Each cContr As Control In Me.Controls
            If cContr.Enabled Then
                lst.Add(cContr)
            End If
        Next

        Return lst

    End Function

    ''' <summary>
    ''' Matches the control to skip by Name. A control outside the list is never touched, whatever
    ''' the value of bEnable.
    ''' </summary>
    Private Sub EnableDisableAllControlsExceptOne(ByVal bEnable As Boolean, ByVal lst As System.Collections.Generic.List(Of Control), ByVal sIgnore As String)

        Dim lstUninteresting As New System.Collections.Generic.List(Of System.Windows.Forms.Control)

        ' Now to enable the controls again
        For Each cContr As Control In lst
            If Not (cContr.Name = sIgnore) Then
                cContr.Enabled = bEnable
            End If
        Next

    End Sub

    ''' <summary>
    ''' Zeroes the min, max, difference and counter used for the running ADC value statistics, so
    ''' later accumulation starts from nothing.
    ''' </summary>
    Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        dCalcAverageADCValueMaxValue = 0
        dCalcAverageADCValueMinValue = 0
        dCalcAverageADCValueDifference = 0
        iCalcAverageADCValueCounter = 0
    End Sub

    ''' <summary>
    ''' Also called directly from Controls_Init with a Nothing argument, so it must not rely on
    ''' sender or e.
    ''' </summary>
    Private Sub chk_ADCCalibrationLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ADCCalibrationLiveView.CheckedChanged
        If chk_ADCCalibrationLiveView.Checked Then
            ' Live View is to be Enabled
            chk_ADCCalibrationLiveView.BackColor = cColorLightGreen
            chk_ADCCalibrationLiveView.Text = "Live View Enabled"
        Else
            ' Live View is to be Disabled
            chk_ADCCalibrationLiveView.BackColor = cColorLightCoral
            chk_ADCCalibrationLiveView.Text = "Live View Disabled"

            ' Reset the live view fields
            lbl_CalCurrentADCValue.Text = " - - - "
            lbl_CalADCMaxValue.Text = " - - - "
            lbl_CalADCMinValue.Text = " - - - "
            lbl_CalAccuracy.Text = " - - - "
            lbl_CalNmbOfMeasValues.Text = " - - - "
        End If
    End Sub

    Private Sub btn_CopyCalibrationResultsToClipboard_Click() Handles btn_CopyCalibrationResultsToClipboard.Click
        ' Copies the text box contents as typed or last formatted, not values read back from the
        ' module, followed by the parent module's info text.
        My.Computer.Clipboard.SetText("Gain            : " & tbo_CurrentGain.Text _
                                      & vbNewLine _
                                      & "Offset          : " & tbo_CurrentOffset.Text & " V" _
                                      & vbNewLine _
                                      & "------------------------------------------------------------------" _
                                      & vbNewLine _
                                      & mod_Functions_GenerateStringFromMDSInfo(iParentUSINr, iParentModuleNr, False))
    End Sub

    ''' <summary>
    ''' Both RaiseEvents only queue read requests, first gain/offset and then the ADC configuration.
    ''' No value is taken from the module inside this handler.
    ''' </summary>
    Private Sub btn_LoadCalibrationValuesFromModuleFSPs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadOffsetAndGainFromModuleFSPs.Click
        ' Read gain und offset values
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN_OFFSET, ""))
        ' Read ADC configuration
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCConfiguration, ""))
    End Sub

    Private Sub btn_ResetOffsetAndGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ResetOffsetAndGain.Click
        Dim returnValue As DialogResult


        ' Preset to Yes so that, when iADCCalibrationState is not 0, the confirmation dialog is
        ' skipped and the reset goes ahead at once.
        returnValue = DialogResult.Yes
        If (iADCCalibrationState = 0) Then
            returnValue = ShowMsg("This resets the ADC's offset and gain corrections to their default values ​​of 0 and 1." _
                       & vbNewLine _
                       & "This does not change the correction values ​​(calibration results) stored in the flash.", _
                                  "Click YES to reset offset and gain to their defaults", INFO, YESNO, YES, "Reset ADC's offset and gain to their defaults", "Microsoft Sans Serif", 8)
        End If

        If (returnValue = DialogResult.Yes) Then ' OK or YES pressed
            ' Payload is the gain word in four hex digits followed by "0000" for the offset. For
            ' example, iGainResolution = &H8000 gives "80000000". The RD that follows reads the
            ' pair back after the write.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN_OFFSET, iGainResolution.ToString("X4") & "0000"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN_OFFSET, ""))
        End If
    End Sub

    Private Sub tbo_DontShowBarsWithLessThanXValues_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DontShowBarsWithLessThanXValues.Leave
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Upper bound is iExpectedDataFromDataStorageModul, lower bound 0, format "0". The
            ' last argument drops the 4-character "tbo_" prefix, giving
            ' "DontShowBarsWithLessThanXValues". Unlike the other validators, it has no "Me.Name-"
            ' prefix.
            tbo_DontShowBarsWithLessThanXValues.Text = mod_Strings_CheckAndFormatValue(tbo_DontShowBarsWithLessThanXValues.Text, Convert.ToDouble(iExpectedDataFromDataStorageModul), 0, "The number of values must not", "", "0", mod_Functions_StringRight(tbo_DontShowBarsWithLessThanXValues.Name, tbo_DontShowBarsWithLessThanXValues.Name.Length - 4), False)
        End If
    End Sub

    Private Sub btn_ShowHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateHistogram.Click
        ' The combo index picks the histogram type in the order the items were added in
        ' Controls_Init, from 0 "Offset BEFORE calibration" to 4 "Measured Values".
        GenerateADCCalibrationResultGraph(cbo_SelectDisplayedHistogramType.SelectedIndex)
    End Sub

    Private Sub chk_Use16TimesFirmwareAveraging_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Use16TimesFirmwareAveraging.CheckedChanged
        ' The flush button is usable only while firmware averaging is checked.
        If CType(sender, CheckBox).Checked Then
            btn_FlushFifo.Enabled = True
        Else
            btn_FlushFifo.Enabled = False
        End If
    End Sub

    Private Sub btn_FlushFifo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FlushFifo.Click
        ' Bit 4 of the ADC configuration FSP is written False, True, False. Whatever its prior
        ' state, it passes through 0, then 1, and ends at 0.
        mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, psFSPxxx_ADCConfiguration, 4, False)
        mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, psFSPxxx_ADCConfiguration, 4, True)
        mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, psFSPxxx_ADCConfiguration, 4, False)
    End Sub

    Friend Sub f_SetAverageDetermination(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This function gets called when the ADC Calibration User Control is active and the button "Average determination" gets either activated or deactivated
        ' the change to the fsp will now occure and also save the current actual firmware_averaging state
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCConfiguration, ADCConfiguration_GetAverageDetermination()))
    End Sub

    Private Sub lbl_NumberOfMeasuredValues_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_NumberOfMeasuredValues.TextChanged
        ' Activates the "update histogram" button if the list with the measured values is not empty
        If lbl_NumberOfMeasuredValues.Text <> "0" Then
            btn_UpdateHistogram.Enabled = True
            btn_WriteMeasuredValuesIntoCSVFile.Enabled = True
        Else
            btn_UpdateHistogram.Enabled = False
            btn_WriteMeasuredValuesIntoCSVFile.Enabled = False
        End If
    End Sub

    Private Sub tbo_ReferenceVoltage_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ReferenceVoltage.Leave
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Accepts -2 to 2 with unit "V", formatted "0.00". The context string is the control
            ' name, "-", and the text box name without its "tbo_" prefix.
            tbo_ReferenceVoltage.Text = mod_Strings_CheckAndFormatValue(tbo_ReferenceVoltage.Text, 2, -2, "The ""Reference voltage"" must not", "V", "0.00", Me.Name & "-" & mod_Functions_StringRight(tbo_ReferenceVoltage.Name, tbo_ReferenceVoltage.Name.Length - 4), False)
        End If
    End Sub

    Private Sub tbo_CurrentOffset_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_CurrentOffset.Leave
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Accepts -10 to 10 V with format "00.000000", so 1.5 becomes "01.500000".
            tbo_CurrentOffset.Text = mod_Strings_CheckAndFormatValue(tbo_CurrentOffset.Text, 10, -10, "The ""Current offset"" must not", "V", "00.000000", Me.Name & "-" & mod_Functions_StringRight(tbo_CurrentOffset.Name, tbo_CurrentOffset.Name.Length - 4), False)
        End If
        ' Runs even before the loaded flags are set, so the write button state is re-evaluated on
        ' every Leave, validated or not.
        IfPossibleActivateWriteOffsetGainButton()
    End Sub

    Private Sub tbo_CurrentGain_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_CurrentGain.Leave
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Gain is limited to 0 through 1.999999, written with the same "00.000000" format as
            ' the offset.
            tbo_CurrentGain.Text = mod_Strings_CheckAndFormatValue(tbo_CurrentGain.Text, 1.999999, 0, "The ""Current gain"" must not", "", "00.000000", Me.Name & "-" & mod_Functions_StringRight(tbo_CurrentGain.Name, tbo_CurrentGain.Name.Length - 4), False)
        End If
        IfPossibleActivateWriteOffsetGainButton()
    End Sub

#End Region


End Class
End Namespace
