' Exposes designer-settable properties that hold the FSP parameter identifier strings, the gain
' resolution and the parent module and USI numbers, and prepares the child controls when the
' control loads. Load resets the calibration state and progress bar and subscribes to forwarded
' FSP read data, and Dispose removes that subscription. The parent must set the properties and
' then call uc_ADCCalibration_Shown. That call checks every identifier and parent number, computes
' the on-chip ADC scale, and only then starts the 100 ms timer and marks both parent and control
' as loaded. Helpers reset text and combo box colours and collect the enabled child controls.
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

#Region "User Control Constants, Type, Enums, Variables"

#Region "Variables"

#End Region

#Region "User defined properties"

    ''' <summary>
    ''' Visibility is read from and written to the button itself, so there is no separate field that
    ''' could disagree with what is shown.
    ''' </summary>
    <System.ComponentModel.Description("Taste 'Flush firmware averaging fifo' sichtbar oder nicht")> _
    <System.ComponentModel.DefaultValue("False")> _
    Friend Property pbtn_FlushFifo_Visible() As Boolean
        Get
            Return btn_FlushFifo.Visible
        End Get
        Set(ByVal value As Boolean)
            btn_FlushFifo.Visible = value
        End Set
    End Property

    <System.ComponentModel.Description("Automatische oder manuelle Kalibrierung als Standard wählen")> _
    <System.ComponentModel.DefaultValue("False")> _
    Friend Property pchk_CalibrateManually() As Boolean
        Get
            Return chk_CalibrateManually.Checked
        End Get
        Set(ByVal value As Boolean)
            chk_CalibrateManually.Checked = value
            ' The handler is called explicitly because assigning a Checked value equal to the
            ' current one raises no change event, so the dependent controls would otherwise stay
            ' stale. The handler therefore has to accept Nothing for both sender and e.
            chk_CalibrateManually_CheckedChanged(Nothing, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Per the description, the top bit position holds the integer part and the lower bits the
    ''' fraction. With the default &amp;H800000 standing for 1.0, a raw gain of &amp;HC00000 would
    ''' read as 1.5.
    ''' </summary>
    <System.ComponentModel.Description("Genaugkeitsangabe/Auflösung von Gain, Standard: 1 MSB = Integer, Rest = Dezimalwert.")> _
    <System.ComponentModel.DefaultValue("&H800000")> _
    Friend Property piGainResolution() As Integer
        Get
            Return iGainResolution
        End Get
        Set(ByVal value As Integer)
            iGainResolution = value
        End Set
    End Property

    ''' <summary>
    ''' An empty string means the identifier has not been assigned. uc_ADCCalibration_Shown refuses
    ''' to start while any of these seven identifiers is still empty.
    ''' </summary>
    <System.ComponentModel.Description("Nummer für FSPxxx_ADC_Configuration")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psFSPxxx_ADCConfiguration() As String
        Get
            Return sFSPxxx_ADCConfiguration
        End Get
        Set(ByVal value As String)
            sFSPxxx_ADCConfiguration = value
        End Set
    End Property

    <System.ComponentModel.Description("Nummer für FSPxxx_ADCCalibrationGAIN")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psFSPxxx_ADCCalibrationGAIN() As String
        Get
            Return sFSPxxx_ADCCalibrationGAIN
        End Get
        Set(ByVal value As String)
            sFSPxxx_ADCCalibrationGAIN = value
        End Set
    End Property

    <System.ComponentModel.Description("Nummer für FSPxxx_ADCCalibrationOFFSET")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psFSPxxx_ADCCalibrationOFFSET() As String
        Get
            Return sFSPxxx_ADCCalibrationOFFSET
        End Get
        Set(ByVal value As String)
            sFSPxxx_ADCCalibrationOFFSET = value
        End Set
    End Property

    <System.ComponentModel.Description("Nummer für FSPxxx_ADCFAVResult")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psFSPxxx_ADCFAVResult() As String
        Get
            Return sFSPxxx_ADCFAVResult
        End Get
        Set(ByVal value As String)
            sFSPxxx_ADCFAVResult = value
        End Set
    End Property

    <System.ComponentModel.Description("Nummer für FSPxxx_ImageStatus")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psFSPxxx_FSPImageStatus() As String
        Get
            Return sFSPxxx_FSPImageStatus
        End Get
        Set(ByVal value As String)
            sFSPxxx_FSPImageStatus = value
        End Set
    End Property

    <System.ComponentModel.Description("Nummer für FSPxxx_ImageGenerator")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psFSPxxx_FSPImageGenerator() As String
        Get
            Return sFSPxxx_FSPImageGenerator
        End Get
        Set(ByVal value As String)
            sFSPxxx_FSPImageGenerator = value
        End Set
    End Property

    <System.ComponentModel.Description("Nummer für FSPxxx_OnChipADCScale")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psFSPxxx_OnChipADCScale() As String
        Get
            Return sFSPxxx_OnChipADCScale
        End Get
        Set(ByVal value As String)
            sFSPxxx_OnChipADCScale = value
        End Set
    End Property

    ''' <summary>
    ''' -1 marks the value as unset. uc_ADCCalibration_Shown rejects any negative USI or module
    ''' number.
    ''' </summary>
    <System.ComponentModel.Description("USI-Nummer des Parent-Moduls")> _
    <System.ComponentModel.DefaultValue("-1")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
    End Property

    <System.ComponentModel.Description("Module-Nummer des Parent-Moduls")> _
    <System.ComponentModel.DefaultValue("-1")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
    End Property

    ''' <summary>
    ''' The name set here is overwritten in uc_ADCCalibration_Shown whenever the control actually
    ''' has a Parent.
    ''' </summary>
    <System.ComponentModel.Description("Name des Parent-Control")> _
    <System.ComponentModel.DefaultValue("")> _
    Friend Property psParentName() As String
        Get
            Return sParentName
        End Get
        Set(ByVal value As String)
            sParentName = value
        End Set
    End Property

#End Region

#End Region

#Region "Control Handles"

    Private Sub LoadThisUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '*************************************************************
        'Handles the Load event of this user control.
        '*************************************************************
        ProjectWideVariables.bDoNotSetAsterisk = True   'to avoid the appearance of an "*" in title bar of main form, even if there is no change in the readbuffer

        ' InitControls also selects the histogram type and sets the default text box values before
        ' the tooltips are attached.
        InitControls()
        InitToolTip()

        ' Load starts at calibration state 0 with an empty progress bar, so no calibration appears
        ' to be in progress.
        iADCCalibrationState = 0
        Me.MyOwnProgressBar.Minimum = 0
        Me.MyOwnProgressBar.Value = 0
        ' The subscription is added on every Load and removed only in Dispose. Without that
        ' removal the module-level event would keep this control alive and keep calling into it
        ' after disposal.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' The flag is cleared only after all default values have been written, so later edits by
        ' the user do mark the main form as changed.
        ProjectWideVariables.bDoNotSetAsterisk = False

    End Sub

#End Region

#Region "Functions & Subs "


    Friend Sub uc_ADCCalibration_Shown()
        'Routine wird nicht automatisch ausgeführt, nur wenn von der Parent-Form explizit aufgerufen mit: uc_MeasureControl.MyOwnuc_ADCCalibration_24Bits.uc_ADCCalibration_Shown()

        If Me.Parent IsNot Nothing Then
            ' The actual container's name takes precedence over any value set through
            ' psParentName, so the name check below passes whenever a Parent exists.
            sParentName = Me.Parent.Name
        End If

        ' If any value is missing, the routine exits before the timer starts and leaves both
        ' loaded flags False, so the control stays inactive.
        If (sFSPxxx_FSPImageStatus = String.Empty) Or (sFSPxxx_FSPImageGenerator = String.Empty) Or (sFSPxxx_ADCConfiguration = String.Empty) Or (sFSPxxx_ADCCalibrationGAIN = String.Empty) Or (sFSPxxx_ADCCalibrationOFFSET = String.Empty) Or (sFSPxxx_ADCFAVResult = String.Empty) Or (sFSPxxx_OnChipADCScale = String.Empty) Or (iParentUSINr < 0) Or (iParentModuleNr < 0) Or (sParentName = String.Empty) Then
            ShowMsg("Not all 'uc_ADCCalibration_24Bits' variables initialized - DEBUG!", ShowMsgImage.Info, "Debug", "Microsoft Sans Serif", 8)
            Exit Sub
        End If

        ' The scale is computed before the timer is enabled, so the first tick already sees the
        ' converted increment values.
        FSPxxx_OnChipADCScale_Calc()            'based on sOnChipADC_Scale_ValuesFromFlash, the actual value of the value of a single incremenet in Offset_BEFORE_Calibration_List. etc. is calculated

        Timer100ms.Enabled = True
        lbl_TimerNotRuning.Visible = False

        ' Both flags are set only after every check has passed and the timer is running.
        bParentFormCompletelyLoaded = True
        bUserControlCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Releases the unmanaged resources used by the
    ''' <see cref="T:System.Windows.Forms.UserControl"/> and its child
    ''' controls and optionally releases the managed resources.
    ''' </summary>
    ''' <param name="disposing">
    ''' true to release both managed and unmanaged
    ''' resources; false to release only unmanaged
    ''' resources.
    ''' </param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The handler is removed before the base disposal runs. RemoveHandler does nothing if the
        ' handler was never added, for example when Load never ran.
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If

        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub InitToolTip()
        ToolTip.SetToolTip(chk_InvertMFUOutputX1, "Automatic calibration:" & vbCrLf & "X1 = LOW: Vref as source for the ADC" & vbCrLf & "X1 = HIGH: GND as source for the ADC")
        ToolTip.SetToolTip(chk_InvertMFUOutputX2, "Automatic calibration:" & vbCrLf & "X2 = LOW: Vref = Vref" & vbCrLf & "X2 = HIGH: Vref = -Vref")
        ToolTip.SetToolTip(chk_CalibrateManually, "Automatic or manual calibration.")
        ToolTip.SetToolTip(btn_StartStopCalibration, "Starts the calibration." & vbCrLf & "Allows a calibration to be stopped if it is in progress.")
        ToolTip.SetToolTip(btn_MeasureValues, "Performs a measurement of ADC values. The result is displayed in the histogram.")
        ToolTip.SetToolTip(tbo_ChipAveragingDetermination, "The ADC can perform on-chip averaging. The number of values " & ChrW(&H200B) & ChrW(&H200B) & "to be averaged is between 0 and 65535.")
        ToolTip.SetToolTip(chk_Use16TimesFirmwareAveraging, "The firmware can perform a 16-fold moving average.")
        ToolTip.SetToolTip(btn_FlushFifo, "Clears the firmware averaging fifo")
        ToolTip.SetToolTip(chk_UseExtTimeBaseEnabled, "Allows to use an external time base for the ADC." & vbCrLf & "If this checkbox is NOT activated, the internal time base of the ADC is used.")
    End Sub

    Private Sub InitControls()
        ' AutoCheck is turned off and the buttons are disabled so these radio buttons only display
        ' status set by code and cannot be toggled by the user.
        rdo_FSP017_ReadComplete.AutoCheck = False : rdo_FSP017_ReadComplete.Enabled = False
        rdo_FSP017_TriggerConditionDetected.AutoCheck = False : rdo_FSP017_TriggerConditionDetected.Enabled = False
        rdo_FSP017_WriteComplete.AutoCheck = False : rdo_FSP017_WriteComplete.Enabled = False

        cbo_SelectDisplayedHistogramType.Items.Clear()
        cbo_SelectDisplayedHistogramType.Items.Add("Offset BEFORE calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Gain BEFORE calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Offset AFTER calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Gain AFTER calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Measured Values")
        ' Index 4 depends on the order of the Add calls above. Inserting or reordering entries
        ' changes which histogram every index refers to.
        cbo_SelectDisplayedHistogramType.SelectedIndex = 4                          'für "Measured Values"
        cbo_SelectDisplayedHistogramType.BackColor = ProjectWideConstants.cColorBackUnchanged

        ' The handler is called directly so the controls that depend on the live-view checkbox
        ' match its initial state.
        chk_ADCCalibrationLiveView_CheckedChanged(chk_ADCCalibrationLiveView, Nothing)

        tbo_ExtTimeBasePeriod.Text = "100"
        ' The Leave handler is run on the default of 100 so the value is processed just as if the
        ' user had typed it. The controls below are then disabled because the internal time base
        ' is the default.
        tbo_ExtTimeBasePeriod_Leave(Nothing, System.EventArgs.Empty)
        tbo_ExtTimeBasePeriod.Enabled = False
        lbl_ExtTimeBasePeriod10ns.Enabled = False
        lbl_ExtTimeBasePeriod.Enabled = False
        lbl_ExtTimeBasePeriodUnit.Enabled = False
        ' The default averaging count of 1 lies inside the 0 to 65535 range given in the tooltip.
        tbo_ChipAveragingDetermination.Text = "1"
        btn_FlushFifo.Enabled = False
        lbl_NumberOfMeasuredValues.Text = "0"
        tbo_DontShowBarsWithLessThanXValues.Text = "5"
        ' Saving to module flash stays disabled until a calibration result exists.
        btn_SaveCalibrationResultsInModuleFlash.Enabled = False

    End Sub

    ''' <summary>
    ''' Only the direct children of this control are visited. Text and combo boxes nested inside
    ''' panels or group boxes keep their current colour.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then ctrl.BackColor = ProjectWideConstants.cColorBackUnchanged
        Next
    End Sub

    ''' <summary>
    ''' Only direct children are examined. A child counts as enabled only when its own Enabled
    ''' property is True, which also requires this control to be enabled.
    ''' </summary>
    Private Function ListOfEnabledControls() As List(Of Control)
        'Returns a list of the enabled controls in self

        Dim AllControls As New List(Of Control)
        For Each ctrl As Control In Me.Controls
            If ctrl.Enabled Then AllControls.Add(ctrl)
        Next

        Return AllControls
    End Function

#End Region

End Class
End Namespace
