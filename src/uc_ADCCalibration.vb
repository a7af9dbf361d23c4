' Runs a Windows Forms user control that calibrates and samples one module's ADC by sending
' register reads and writes and receiving the replies as forwarded events. One timer tick drives
' three state machines in a fixed order: flash-content writing, flash programming and calibration.
' They share a watchdog counter and the reply fields that EvaluateResponseOfReadFSPxx_Event fills
' asynchronously. Calibration measures offset and gain twice, writes corrections after the first
' pass, then offers to store them in module flash. Captured raw samples feed histogram graphs and
' CSV export. The host must set the register names and parent numbers before
' uc_ADCCalibration_Shown will enable the timer.
Option Explicit On
Option Strict On
Option Infer Off

Imports ACU_Controls

Namespace Power_Config_Advanced
''' <summary>
''' One instance serves the module given by piParentUSINr and piParentModuleNr. Replies for other
''' modules are ignored, except MFU status and stream replies from USI 0, module 0. All run-time
''' progress lives in the Integer state fields below, which the timer handler advances.
''' </summary>
Friend Class uc_ADCCalibration
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Calibation sate machine
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum enum_ADCCalibrationState
        ''' <summary>
        ''' Calibration steps, stored as Integer in iADCCalibrationState and
        ''' iADCCalibrationNextState. The timer uses the current member's ordinal as the progress
        ''' bar value against the member count as maximum. The failure message prints members by
        ''' name. Inserting or reordering members therefore changes both the progress shown and the
        ''' names reported.
        ''' </summary>
        Idle
        ''' <summary>
        ''' Reached from Done after success, abort or measurement. It re-enables the control and
        ''' raises the matching end event before returning to Idle.
        ''' </summary>
        ReturnToIdle
        ''' <summary>
        ''' Shared entry for a calibration and a plain measurement. It requests the MFU status
        ''' register so the run can check the device mode first.
        ''' </summary>
        ReadMFUFSP001
        ProcessMFUFSP001Response
        ClearAllLists
        StartCalibration
        ConfigureUSINumberForMFUFSP237
        ReadModuleFSP017
        ProcessResultFSP017
        SetGainAndOffsetToDefaults
        SwitchADCInputToGND_1
        WaitForSwitchingADCInputToGND_1
        ''' <summary>
        ''' Every offset, gain and plain measurement capture passes through StartDataCapturing and
        ''' then WaitForResultMFUFSP237. The latter jumps to whatever iADCCalibrationNextState
        ''' names, so that field must be set before entering here.
        ''' </summary>
        StartDataCapturing
        WaitForResultMFUFSP237
        ProcessMFUFSP237MeassuredOffsetResult
        ShowADCOffset
        WriteCalculateOffsetValueIntoModule
        WriteOffsetMeasurementsIntoGraph
        SwitchADCInputToVref_1
        WaitForSwitchingADCInputToVref_1
        ProcessMFUFSP237MeassuredGainResult
        ShowADCGain
        WriteCalculateGainValueIntoModule
        WriteGainMeasurementsIntoGraph
        SwitchADCInputToGND_2
        WaitForSwitchingADCInputToGND_2
        SwitchADCInputToVref_2
        WaitForSwitchingADCInputToVref_2
        OutputResults
        WaitForProgrammingProcessToFinish
        ''' <summary>
        ''' Forced by the watchdog at the top of the timer handler once iSomethingWentWrongTimer
        ''' reaches ciSomethingWrongTimerMax, whichever state was active.
        ''' </summary>
        SomethingWentWrong
        Aborted
        Done
        ''' <summary>
        ''' Set by btn_MeasureValues_Click. It reuses the calibration entry path with
        ''' bDontCalibrateJustMeassureValues set, so no correction is written.
        ''' </summary>
        MeasureValues
        ProcessFSP237MeassuredValues
    End Enum

    ''' <summary>
    ''' Flash programming steps. Each command written to the image generator register is followed by
    ''' the StartReading, Read and Is... polling loop. iProgramFlashNextState says where the loop
    ''' continues once the ready bit is seen.
    ''' </summary>
    Public Enum enum_ProgFlashState
        Idle
        StartFlashProgramming
        StartReading_FSPxxx_FSPImageStatus
        Read_FSPxxx_FSPImageStatus
        Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set
        InitFSPImgGen
        BulkErase
        WRFSPxxx_ADCCalibrationGAIN
        WRFSPxxx_ADCCalibrationOFFSET
        ''' <summary>
        ''' Parks the flash machine while enum_ProgFlashWriteContentState runs for one register and
        ''' finally sets bContentIsWritten.
        ''' </summary>
        WaitUntilContentIsWritten
        LoadFlashData
        Done
    End Enum

    ''' <summary>
    ''' Sub-sequence that the flash machine starts for each register to store. It selects the
    ''' register in the image generator, sets and then clears the make-image bit, and polls the
    ''' ready bit after each of the three writes.
    ''' </summary>
    Public Enum enum_ProgFlashWriteContentState
        Idle
        InitWriteProcess
        WriteProcess_Set_FSPImgMakeImage_Bit
        WriteProcess_Clr_FSPImgMakeImage_Bit
        StartReading_FSPxxx_FSPImageStatus
        Read_FSPxxx_FSPImageStatus
        Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set
        Done
    End Enum

    ''' <summary>
    ''' Ordinals match the item order added to cbo_SelectDisplayedHistogramType in InitControls and
    ''' the integers passed to GenerateADCCalibrationResultGraph. The CSV header also prints these
    ''' names, so all three must stay aligned.
    ''' </summary>
    Public Enum enum_DisplayHistogramIndex
        OffsetBEFORECalibration
        GainBEFORECalibration
        OffsetAFTERCalibration
        GainAFTERCalibration
        MeasuredValues
    End Enum

    ''' <summary>
    ''' Raised for each register read (RD) or write (WR) this control wants sent. Nothing reaches
    ''' the module unless the host handles this event. Replies come back through
    ''' mod_Events.evt_modEvents_ForwardReadFSPData.
    ''' </summary>
    Friend Event evt_WriteIntoUSBSendBuffer(sender As Object, e As USICommunication)
    ''' <summary>
    ''' Raised with True when a calibration is confirmed. It is raised with False from ReturnToIdle
    ''' when the calibration ends, including after an abort or a watchdog failure.
    ''' </summary>
    Friend Event evt_uc_StartOrEndOfCalibrationDetected(sender As Object, e As MyGenericEventArgs)
    ''' <summary>
    ''' Start and end signalling for a plain measurement run. ReturnToIdle raises this one instead
    ''' of the calibration event while bDontCalibrateJustMeassureValues is set.
    ''' </summary>
    Friend Event evt_uc_StartOrEndOfDataMeasurementDetected(sender As Object, e As MyGenericEventArgs)

    <System.ComponentModel.DefaultValue("False")> _
    <System.ComponentModel.Description("Automatische oder manuelle Kalibrierung als Standard wählen")> _
    Friend Property pchk_CalibrateManually() As Boolean
        Get
            Return Me.chk_CalibrateManually.Checked
        End Get
        Set(value As Boolean)
            Me.chk_CalibrateManually.Checked = value
            ' Calls the handler directly because assigning Checked its current value raises no
            ' CheckedChanged. Without the call, the checkbox text and the invert checkbox
            ' visibility could stay out of step with the property.
            Me.chk_CalibrateManually_CheckedChanged(Nothing, Nothing)
        End Set
    End Property

    '#########################################################################
    Private iGainResolution As Integer = 4194304  '&H400000, Standard: 1 MSB = Integer, Rest = Dezimalwert.
    ''' <summary>
    ''' Fixed-point scale for gain: the gain register value divided by this gives the factor, so
    ''' &amp;H400000 is 1.0 and &amp;H403811 is about 1.003422. The calibration path divides by this
    ''' field, while the readback in EvaluateResponseOfReadFSPxx_Event divides by the literal
    ''' &amp;H400000. Both must change together to keep the written and the displayed gain
    ''' consistent.
    ''' </summary>
    <System.ComponentModel.DefaultValue("&H400000")> _
    <System.ComponentModel.Description("Genaugkeitsangabe/Auflösung von Gain, Standard: 1 MSB = Integer, Rest = Dezimalwert.")> _
    Friend Property piGainResolution() As Integer
        Get
            Return Me.iGainResolution
        End Get
        Set(value As Integer)
            Me.iGainResolution = value
        End Set
    End Property

    '####################################################################################
    Private sFSPxxx_ADCConfiguration As String = String.Empty
    ''' <summary>
    ''' Each register name is sent unchanged in USICommunication commands. It is also turned into an
    ''' FSP number by mod_Convert_FSPStringIntoInteger to route replies. All six names must be
    ''' non-empty or uc_ADCCalibration_Shown refuses to start the timer.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ADC_Configuration")> _
    Friend Property psFSPxxx_ADCConfiguration() As String
        Get
            Return Me.sFSPxxx_ADCConfiguration
        End Get
        Set(value As String)
            Me.sFSPxxx_ADCConfiguration = value
        End Set
    End Property

    '####################################################################################
    Private sFSPxxx_ADCCalibrationGAIN As String = String.Empty
    ''' <summary>
    ''' Receives the gain correction in the &amp;H400000 fixed-point scale as six hex digits. The
    ''' reset button writes 400000, which means a gain of 1.0.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ADCCalibrationGAIN")> _
    Friend Property psFSPxxx_ADCCalibrationGAIN() As String
        Get
            Return Me.sFSPxxx_ADCCalibrationGAIN
        End Get
        Set(value As String)
            Me.sFSPxxx_ADCCalibrationGAIN = value
        End Set
    End Property

    '####################################################################################
    Private sFSPxxx_ADCCalibrationOFFSET As String = String.Empty
    ''' <summary>
    ''' Receives the negated average offset in raw counts as six hex digits. The readback puts those
    ''' digits into the top 24 bits of an Int32 before conversion.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ADCCalibrationOFFSET")> _
    Friend Property psFSPxxx_ADCCalibrationOFFSET() As String
        Get
            Return Me.sFSPxxx_ADCCalibrationOFFSET
        End Get
        Set(value As String)
            Me.sFSPxxx_ADCCalibrationOFFSET = value
        End Set
    End Property

    '####################################################################################
    Private sFSPxxx_ADCFAVResult As String = String.Empty
    ''' <summary>
    ''' Requested on every executed tick while live view runs in Idle. Its reply sets dMainADCValue,
    ''' so the label shows the reply to an earlier request.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ADCFAVResult")> _
    Friend Property psFSPxxx_ADCFAVResult() As String
        Get
            Return Me.sFSPxxx_ADCFAVResult
        End Get
        Set(value As String)
            Me.sFSPxxx_ADCFAVResult = value
        End Set
    End Property

    '####################################################################################
    Private sFSPxxx_FSPImageStatus As String = String.Empty
    ''' <summary>
    ''' Bit 0 of the second hex character of this register's reply is the ready flag that both flash
    ''' state machines poll after every command.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ImageStatus")> _
    Friend Property psFSPxxx_FSPImageStatus() As String
        Get
            Return Me.sFSPxxx_FSPImageStatus
        End Get
        Set(value As String)
            Me.sFSPxxx_FSPImageStatus = value
        End Set
    End Property

    '####################################################################################
    Private sFSPxxx_FSPImageGenerator As String = ""
    ''' <summary>
    ''' Commands written here drive flash handling: 000000, 000004 and 000001, plus the select and
    ''' make-image values built from sFSPNumberForImageGenerator.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Nummer für FSPxxx_ImageGenerator")> _
    Friend Property psFSPxxx_FSPImageGenerator() As String
        Get
            Return Me.sFSPxxx_FSPImageGenerator
        End Get
        Set(value As String)
            Me.sFSPxxx_FSPImageGenerator = value
        End Set
    End Property

    '####################################################################################
    Private iParentUSINr As Integer = -1
    ''' <summary>
    ''' -1 marks the number as unset, and Shown rejects negative values. It indexes
    ''' FriendGlobal_strctMFU_FSP237_SW_HighSpeedStream and FriendGlobal_strctModuleInfo. It is sent
    ''' as a single hex digit in the FSP237 capture command, so only values 0 to 15 fit that field.
    ''' </summary>
    <System.ComponentModel.DefaultValue("-1")> _
    <System.ComponentModel.Description("USI-Nummer des Parent-Moduls")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return Me.iParentUSINr
        End Get
        Set(value As Integer)
            Me.iParentUSINr = value
        End Set
    End Property

    '####################################################################################
    Private iParentModuleNr As Integer = -1
    ''' <summary>
    ''' -1 marks the number as unset. Together with the USI number it selects which replies are
    ''' accepted and which module attributes gate the timer.
    ''' </summary>
    <System.ComponentModel.DefaultValue("-1")> _
    <System.ComponentModel.Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return Me.iParentModuleNr
        End Get
        Set(value As Integer)
            Me.iParentModuleNr = value
        End Set
    End Property

    ''' <summary>
    ''' Name of the direct parent, captured in Shown. The timer runs the state machines only while
    ''' the TabControl's selected tab has this name.
    ''' </summary>
    Private sParentName As String = String.Empty

    ''' <summary>
    ''' Volts per raw count: 22 V spread over 16777216 counts, about 1.311 µV. A raw sample of 16
    ''' becomes about 0.000021 V. A spread of 10 counts is about 13 µV and displays as 10.0 lsb.
    ''' </summary>
    Private Const cdAD7634LSB_24Bits22V As Double = (22 / 16777216)
    ''' <summary>
    ''' Raw values written to FSP065 on USI 0, module 0 to switch the X1/X2 outputs. Which one is
    ''' sent for the GND step and which for the reference step depends on chk_InvertMFUX1X2Outputs.
    ''' </summary>
    Private Const ciSetMFUX1X2ToHigh As Integer = &H1616
    Private Const ciSetMFUX1X2ToLow As Integer = &H1717

    ''' <summary>
    ''' Empty means the FSP001 reply is still pending. ReadMFUFSP001 clears it, and the reply
    ''' handler fills it with the hex status text.
    ''' </summary>
    Private sMFU_FSP001_ModuleStatus As String

    ''' <summary>
    ''' Raw hex stream from FSP237, filled whole by the reply handler. The processing states consume
    ''' it eight characters per sample. Empty means this capture's reply has not yet arrived.
    ''' </summary>
    Private sMFU_FSP237_SWHighSpeedStream_Data As String = String.Empty
    ''' <summary>
    ''' Watchdog counted in executed ticks by waiting states and reset whenever a wait succeeds or a
    ''' new wait starts. At 40 the timer diverts calibration to SomethingWentWrong.
    ''' </summary>
    Private iSomethingWentWrongTimer As Integer = 0
    Private Const ciSomethingWrongTimerMax As Integer = 40

    ''' <summary>
    ''' False during the first offset and gain pass, whose samples go to the BEFORE lists and whose
    ''' results are written to the module. True during the verification pass, which fills the AFTER
    ''' lists and only draws graphs.
    ''' </summary>
    Private bSecondMeasurementRun As Boolean = False
    ''' <summary>
    ''' Both flags are set only by a successful Shown. The Leave validators do nothing until then,
    ''' so values typed earlier are not checked.
    ''' </summary>
    Private bUserControlCompletelyLoaded As Boolean = False
    Private bParentFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' Snapshots of the three machine states, taken when the watchdog fires. SomethingWentWrong
    ''' shows them by name to tell which wait stalled.
    ''' </summary>
    Private iSomethingWentWrongInProgramFlashWriteContentState As Integer = 0
    Private iSomethingWentWrongInProgFlashState As Integer = 0
    Private iSomethingWentWrongInADCCalibrationState As Integer = 0

    ''' <summary>
    ''' Each state field holds an enum member as an Integer. The NextState fields tell a shared
    ''' polling or capture step where to continue.
    ''' </summary>
    Private iProgramFlashState As Integer = 0
    Private iProgramFlashNextState As Integer = 0
    Private iProgramFlashWriteContentState As Integer = 0
    Private iProgramFlashWriteContentNextState As Integer = 0
    Private iADCCalibrationState As Integer = 0
    Private iADCCalibrationNextState As Integer = 0

    ''' <summary>
    ''' Set by the flash machine's Done step. WaitForProgrammingProcessToFinish polls it, and
    ''' OutputResults clears it before starting programming.
    ''' </summary>
    Private bProgrammingProcessHasEnded As Boolean = False

    ''' <summary>
    ''' Raw signed 24-bit samples per capture. ClearAllLists empties the four calibration lists and
    ''' MeasureValues empties the measured list. The graph and the CSV export read them.
    ''' </summary>
    Private lst_lADCOffsetBEFORECalibration As New List(Of Long)
    Private lst_lADCGainBEFORECalibration As New List(Of Long)
    Private lst_lADCOffsetAFTERCalibration As New List(Of Long)
    Private lst_lADCGainAFTERCalibration As New List(Of Long)
    Private lst_lADCMeassuredValues As New List(Of Long)

    ''' <summary>
    ''' Live-view minimum, maximum and spread in volts, plus the tick counter. btn_Reset_Click
    ''' zeroes all four, so the next ticks reseed them.
    ''' </summary>
    Private dCalcAverageADCValueMaxValue As Double
    Private dCalcAverageADCValueMinValue As Double
    Private dCalcAverageADCValueDifference As Double
    Private iCalcAverageADCValueCounter As Integer
    ''' <summary>
    ''' lADCOffset and lADCGain first accumulate sums of raw samples. They are then overwritten with
    ''' the averaged offset and the fixed-point gain that are written to the module.
    ''' </summary>
    Private lADCOffset As Long
    Private lADCGain As Long
    Private dADCOffset As Double
    Private dADCGain As Double

    ''' <summary>
    ''' Counts ticks in the WaitForSwitching states. With a maximum of 1 the wait state runs three
    ''' times (counter 0, 1, 2) before the capture starts.
    ''' </summary>
    Private iTimerWaitStates As Integer
    Private Const ciTimerWaitStatesMax As Integer = 1
    ''' <summary>
    ''' Ticks skipped since the last executed tick. It is compared with the send buffer fill
    ''' percentage to slow the machines when the buffer is busy.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Latest live value in volts, derived from the FAV result reply and shown only in Idle live
    ''' view.
    ''' </summary>
    Private dMainADCValue As Double

    ''' <summary>
    ''' Handshake between the machines. The flash machine clears it before each write-content run,
    ''' and the write-content Done step sets it.
    ''' </summary>
    Private bContentIsWritten As Boolean = False
    ''' <summary>
    ''' Switches the shared capture states into measurement mode. ReturnToIdle clears it after
    ''' raising the measurement end event.
    ''' </summary>
    Private bDontCalibrateJustMeassureValues As Boolean = False

    ''' <summary>
    ''' FSP number of the register being stored, as two hex digits. It is embedded in the image
    ''' generator select and make-image commands.
    ''' </summary>
    Private sFSPNumberForImageGenerator As String = String.Empty
    Private bFSPxxx_FSPImageStatus_Bit0_FSPImgReady As Boolean
    ''' <summary>
    ''' Sample count for the current run, copied from the text box in StartCalibration. It is used
    ''' for the FSP237 command, the averages and the graph guard.
    ''' </summary>
    Private iNumberOfMeasurements As Integer = 0
    ''' <summary>
    ''' Upper bound for the number of measurements text box. It also fits the four hex digits the
    ''' FSP237 command reserves for the count.
    ''' </summary>
    Private Const ciMaxNumberOfMeasurements As Integer = 65535
    Private bFSPxxx_FSPImageStatus_Bit0 As Boolean

    ''' <summary>
    ''' One histogram bin: a voltage value and how many samples had exactly that value.
    ''' </summary>
    Public Structure TmyCount
        Dim dItem As Double
        Dim iNmbOfItems As Integer
    End Structure

#Region "Main Call for Initialising and Loading all GUI elements and events"
    ''' <summary>
    ''' Fills the combo boxes and defaults with the asterisk marker suppressed, so setting initial
    ''' values is not taken as a user change. It then subscribes to forwarded register replies. The
    ''' timer is not started here; that waits for uc_ADCCalibration_Shown.
    ''' </summary>
    Private Sub LoadThisUserControl_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        'Prevent that ProjectWideVariables.bAsterisk gets an '*' for each changed FSP-Value like it is while init. if the user has started to change values.
        ProjectWideVariables.bDoNotSetAsterisk = True
        InitControls()
        iADCCalibrationState = enum_ADCCalibrationState.Idle
        Me.MyOwnProgressBar.Minimum = 0
        Me.MyOwnProgressBar.Value = 0
        ' From here on every forwarded read reply reaches EvaluateResponseOfReadFSPxx_Event, which
        ' discards replies for other modules.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ProjectWideVariables.bDoNotSetAsterisk = False

    End Sub


    '############################################################################################################################################
    ''' <summary>
    ''' This sub will be called via reflection in form2 after the form is displayed. This is helpful for doing work that should take place
    ''' after the form is visual.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub uc_ADCCalibration_Shown()
        'This makes sure that all field variables are configured like the should be and the module has been propperly connected, otherwise a MsgBox is shown to ensure this.

        If Not (Me.Parent Is Nothing) Then
            sParentName = Me.Parent.Name
        End If

        ' Every register name, both parent numbers and the parent name must be set. Otherwise only
        ' a debug warning appears and the timer is never enabled, leaving lbl_TimerNotRuning
        ' visible and all state machines and live view inactive.
        If sFSPxxx_FSPImageStatus = String.Empty Or _
            sFSPxxx_FSPImageGenerator = String.Empty Or _
            sFSPxxx_ADCConfiguration = String.Empty Or _
            sFSPxxx_ADCCalibrationGAIN = String.Empty Or _
            sFSPxxx_ADCCalibrationOFFSET = String.Empty Or _
            sFSPxxx_ADCFAVResult = String.Empty Or _
            iParentUSINr < 0 Or _
            iParentModuleNr < 0 Or _
            sParentName = String.Empty Then

            ShowMessage.ShowMessage.ShowMsg("Not all 'uc_ADCCalibration' variables initialized - DEBUG!", ShowMessage.ShowMsgImage.Warning, "DEBUG")
        Else
            ' Resets the stream value counter for this USI before any capture can start.
            FriendGlobal_strctMFU_FSP237_SW_HighSpeedStream(iParentUSINr).iValueCounter = 0
            ' Enabling the timer here, after the form is visible, starts live view and lets any
            ' state machine run.
            Me.Timer100ms.Enabled = True
            Me.lbl_TimerNotRuning.Visible = False
            bParentFormCompletelyLoaded = True
            bUserControlCompletelyLoaded = True
        End If
    End Sub

#End Region


    '############################################################################################################################################
    Private Sub InitControls()
        ' Item order must match enum_DisplayHistogramIndex, because the selected index is used as
        ' that enum in the CSV export and the graph. Index 4, selected below, is Measured values.
        cbo_SelectDisplayedHistogramType.Items.Clear()
        cbo_SelectDisplayedHistogramType.Items.Add("Offset BEFORE calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Gain BEFORE calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Offset AFTER calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Gain AFTER calibration")
        cbo_SelectDisplayedHistogramType.Items.Add("Measured Values")

        'Set default values
        cbo_SelectDisplayedHistogramType.SelectedIndex = 4
        cbo_SelectDisplayedHistogramType.BackColor = ProjectWideConstants.cColorBackUnchanged

        cbo_ADCAverageDetermination.SelectedIndex = 0
        cbo_ADCAverageDetermination.BackColor = ProjectWideConstants.cColorBackUnchanged

        ' Calls the handler directly so the live-view checkbox text and colour match its initial
        ' state, since no change event fires at load.
        chk_ADCCalibrationLiveView_CheckedChanged(Me.chk_ADCCalibrationLiveView, Nothing)
        Me.tbo_NumberOfMeasurements.Text = "10000"
        cbo_ADCAverageDetermination.BackColor = ProjectWideConstants.cColorBackUnchanged

        ' Stays disabled until a calibration reaches OutputResults with both results inside
        ' tolerance.
        Me.btn_SaveCalibrationResultsInModuleFlash.Enabled = False
    End Sub

    '#############################################################################################
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        ' Visits only the control's direct children. Text boxes or combo boxes inside nested
        ' containers keep their colour.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next
    End Sub

    '############################################################################################################################################
    Private Sub btn_Reset_Click(sender As System.Object, e As System.EventArgs) Handles btn_Reset.Click
        ' Zeroing the counter makes the next four live-view ticks reseed minimum and maximum from
        ' the current value, so the spread restarts from zero.
        dCalcAverageADCValueMaxValue = 0.0
        dCalcAverageADCValueMinValue = 0.0
        dCalcAverageADCValueDifference = 0.0
        iCalcAverageADCValueCounter = 0
    End Sub

    '############################################################################################################################################
    Private Sub chk_ADCCalibrationLiveView_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_ADCCalibrationLiveView.CheckedChanged
        If Me.chk_ADCCalibrationLiveView.Checked Then
            Me.chk_ADCCalibrationLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            Me.chk_ADCCalibrationLiveView.Text = "Live View Enabled"
        Else
            Me.chk_ADCCalibrationLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            Me.chk_ADCCalibrationLiveView.Text = "Live View Disabled"
        End If
    End Sub

    '############################################################################################################################################
    Private Sub btn_CopyCalibrationResultsToClipboard_Click() Handles btn_CopyCalibrationResultsToClipboard.Click
        ' Builds two result lines separated by CR LF from the label texts as currently shown. A
        ' separator line and the module info text for this USI and module follow.
        My.Computer.Clipboard.SetText("Offset          : " + Me.lbl_ADCCalibrationOffset.Text + Chr(13) + Chr(10) + _
        "Gain            : " + Me.lbl_ADCCalibrationGain.Text + Chr(13) + Chr(10) + _
        "------------------------------------------------------------------" + Chr(13) + Chr(10) + _
        mod_Functions_GenerateStringFromMDSInfo(Me.iParentUSINr, Me.iParentModuleNr, False))
    End Sub

    '############################################################################################################################################
    'Reads the calibration values from the module FSPs.
    Private Sub btn_LoadCalibrationValuesFromModuleFSPs_Click(sender As System.Object, e As System.EventArgs) Handles btn_LoadCalibrationValuesFromModuleFSPs.Click

        '---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain---Gain
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, sFSPxxx_ADCCalibrationGAIN, ""))
        '---Offset---Offset---Offset---Offset---Offset---Offset---Offset---Offset---Offset---Offset---Offset---Offset---Offset---Offset
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, sFSPxxx_ADCCalibrationOFFSET, ""))
        '##########################    
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, sFSPxxx_ADCConfiguration, ""))
    End Sub

    '############################################################################################################################################
    'Reads the calibration values from flash.
    Private Sub btn_LoadCalibrationValuesFromModuleFlash_Click(sender As System.Object, e As System.EventArgs) Handles btn_LoadCalibrationValuesFromModuleFlash.Click
        ' Asks before reloading, then writes 000000, 000001 and 000000 to the image generator and
        ' reads gain and offset back. The replies update the labels through
        ' EvaluateResponseOfReadFSPxx_Event.
        Dim sMsgText As String
        Dim sInfoText As String
        sMsgText = "This loads the correction values ​​for offset and gain stored in flash and then uses them to correct the measured ADC values." + Chr(13) + Chr(10) + _
                    "Different values ​​for offset and gain that may have been created in the meantime will be overwritten."
        sInfoText = "Click YES to reset offset and gain to their defaults"

        If ShowMessage.ShowMessage.ShowMsg(sMsgText, _
                                sInfoText, _
                                ShowMessage.ShowMsgImage.Warning, _
                                ShowMessage.ShowMsgButtons.YesNo, _
                                ShowMessage.ShowMsgDefaultButton.Button3, _
                                        "Load ADC's offset and gain from flash") = Windows.Forms.DialogResult.Yes Then

            ' 000001 is the same command LoadFlashData sends after programming. The surrounding
            ' 000000 writes leave the register at the value that InitFSPImgGen and Done also
            ' write.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "000000"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "000001"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "000000"))

            ' The reads are raised after the three writes so that they follow the load in the send
            ' order.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationGAIN, ""))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationOFFSET, ""))

        End If
    End Sub

    '############################################################################################################################################
    'Reset Gain and Offset values to factory defaults.
    Private Sub btn_ResetOffsetAndGain_Click(sender As System.Object, e As System.EventArgs) Handles btn_ResetOffsetAndGain.Click
        ' Msg starts as Yes, so a call while a state machine is active skips the question and
        ' resets at once. ReadModuleFSP017 calls this with Nothing arguments.
        Dim Msg As DialogResult = DialogResult.Yes
        ' Only the idle control asks the user for confirmation.
        If iADCCalibrationState = enum_ADCCalibrationState.Idle Then
            Msg = ShowMessage.ShowMessage.ShowMsg("This resets the ADC's offset and gain corrections to their default values ​​of 0 and 1." + Chr(13) + Chr(10) + "This does not change the correction values ​​(calibration results) stored in the flash.", _
                        "Click YES to reset offset and gain to their defaults", _
                        ShowMessage.ShowMsgImage.Warning, _
                        ShowMessage.ShowMsgButtons.YesNo, _
                        ShowMessage.ShowMsgDefaultButton.Button3, _
                        "Reset ADC's offset and gain to their defaults")

        End If

        If Msg = Windows.Forms.DialogResult.Yes Then
            ' 400000 is a gain of 1.0 in the &H400000 scale and 000000 is zero offset. The two
            ' reads that follow refresh both labels from the module.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationGAIN, "400000"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationOFFSET, "000000"))

            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationGAIN, ""))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationOFFSET, ""))
        End If
    End Sub

    '############################################################################################################################################
    'Programmiert die Werte im Flash entsprechend in die Module.
    Private Sub btn_SaveCalibrationResultsInModuleFlash_Click(sender As System.Object, e As System.EventArgs) Handles btn_SaveCalibrationResultsInModuleFlash.Click

        ' Starts flash programming at InitFSPImgGen rather than StartFlashProgramming. The control
        ' therefore stays enabled and the watchdog snapshots are not cleared on this path.
        If ShowMessage.ShowMessage.ShowMsg("Would you like to save the measurement results inside the module non volatile flash memory?", _
                                            "Click YES to confirm.", _
                                            ShowMessage.ShowMsgImage.Question, _
                                            ShowMessage.ShowMsgButtons.YesNo, _
                                            ShowMessage.ShowMsgDefaultButton.Button2, _
                                            "") = Windows.Forms.DialogResult.Yes Then

            ' The member count of enum_ProgFlashState is 12. The timer resets the progress bar on
            ' each executed tick anyway.
            Me.MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ProgFlashState)).Length
            ' Start program flash state machine
            iProgramFlashState = enum_ProgFlashState.InitFSPImgGen
        End If
    End Sub

    '#################################################################################################################
    'If the field is left, the entered number of bars is checked for validity and a correction or error message is made if this is not the case.
    Private Sub tbo_DontShowBarsWithLessThanXValues_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_DontShowBarsWithLessThanXValues.Leave
        ' Validates only after Shown succeeded. The bounds passed are the current number of
        ' measurements as maximum and 0 as minimum, and the returned text replaces the entry.
        If Me.bParentFormCompletelyLoaded And Me.bUserControlCompletelyLoaded = True Then
            Me.tbo_DontShowBarsWithLessThanXValues.Text = mod_Strings.mod_Strings_CheckAndFormatValue(Me.tbo_DontShowBarsWithLessThanXValues.Text, _
                                                                                                       Convert.ToDouble(Me.tbo_NumberOfMeasurements.Text), _
                                                                                                       0, _
                                                                                                       "The number of values must not", _
                                                                                                       "", _
                                                                                                       "0", _
                                                                                                       Me.Name + "-" + mod_Functions_StringRight(Me.tbo_DontShowBarsWithLessThanXValues.Name, Me.tbo_DontShowBarsWithLessThanXValues.Name.Length - 4), _
                                                                                                       False)
        End If
    End Sub

    '#################################################################################################################
    Private Sub btn_ShowHistogram_Click(sender As System.Object, e As System.EventArgs) Handles btn_ShowHistogram.Click
        GenerateADCCalibrationResultGraph(Me.cbo_SelectDisplayedHistogramType.SelectedIndex)
    End Sub

    '#################################################################################################################
    'Sends a change of the average determination
    Private Sub chk_USISyncMode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_USISyncMode.CheckedChanged
        ' Any sync mode change is sent to the module at once. This includes a change made by
        ' EvaluateResponseOfReadFSPxx_Event when it applies a readback.
        Me.btn_SetAverageDeterminationSettings_Click(Nothing, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Friend entry point so code outside the control can send the current averaging settings.
    ''' </summary>
    Friend Sub f_SetAverageDeterminationSettings(sender As System.Object, e As System.EventArgs)
        Me.btn_SetAverageDeterminationSettings_Click(sender, e)
    End Sub

    Private Sub btn_SetAverageDeterminationSettings_Click(sender As System.Object, e As System.EventArgs) Handles btn_SetAverageDeterminationSettings.Click
        ' Encodes the checkboxes and combo index with
        ' ADCConfiguration_SetGet_AverageDeterminationInfo and requests two hex digits. For
        ' example, outliers on, sync off and index 3 give 19, hex 13.
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCConfiguration, mod_Convert_LongToHexString(Me.ADCConfiguration_SetGet_AverageDeterminationInfo(), 2)))
    End Sub

    '#################################################################################################################
    'If the field is left, the entered number of measurements is checked for validity.
    Private Sub tbo_NumberOfMeasurements_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_NumberOfMeasurements.Leave
        Dim sMsgText As String

        ' An empty box becomes 0 first, so the later CInt comparison does not fail on empty text.
        If tbo_NumberOfMeasurements.Text = "" Then
            tbo_NumberOfMeasurements.Text = "0"
        End If

        If Me.bParentFormCompletelyLoaded And Me.bUserControlCompletelyLoaded = True Then
            ' Passes 65535 and 1 as bounds, so the count fits the four hex digits of the FSP237
            ' command.
            Me.tbo_NumberOfMeasurements.Text = mod_Strings.mod_Strings_CheckAndFormatValue(Me.tbo_NumberOfMeasurements.Text, _
                                                                                           ciMaxNumberOfMeasurements, _
                                                                                           1, _
                                                                                           "The ""Number of measurements"" value must not", _
                                                                                           "", _
                                                                                           "0", _
                                                                                           Me.Name + "-" + mod_Functions_StringRight(Me.tbo_NumberOfMeasurements.Name, Me.tbo_NumberOfMeasurements.Name.Length - 4), _
                                                                                           False)
            ' Keeps the bar threshold no larger than the measurement count; otherwise the
            ' histogram could hide every bar.
            If CInt(Me.tbo_NumberOfMeasurements.Text) < CInt(Me.tbo_DontShowBarsWithLessThanXValues.Text) Then
                Me.tbo_DontShowBarsWithLessThanXValues.Text = Me.tbo_NumberOfMeasurements.Text

                sMsgText = "The entered ""Number of measurements"" is less than the value for ""Don't show bars with less than x values""." + Chr(13) + Chr(10) + _
                           "Its value will be adjusted accordingly."

                ShowMessage.ShowMessage.ShowMsg(sMsgText, _
                                                ShowMessage.ShowMsgImage.Warning, _
                                                Me.Name + "-" + mod_Functions_StringRight(Me.tbo_NumberOfMeasurements.Name, Me.tbo_NumberOfMeasurements.Name.Length - 4))

            End If
        End If
    End Sub

    '#######################################################################################
    'If the field is left, the entered number of bars is tested for validity and corrected or error message made if not the case.
    Private Sub tbo_ReferenceVoltage_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_ReferenceVoltage.Leave

        ' Bounds are -10.5 V and 10.5 V, formatted with two decimals. The value is later parsed
        ' for the expected gain count.
        If Me.bParentFormCompletelyLoaded And Me.bUserControlCompletelyLoaded = True Then
            Me.tbo_ReferenceVoltage.Text = mod_Strings.mod_Strings_CheckAndFormatValue(Me.tbo_ReferenceVoltage.Text, _
                                                                                       10.5, _
                                                                                       -10.5, _
                                                                                       "The ""Reference voltage"" must not", _
                                                                                       "V", _
                                                                                       "0.00", _
                                                                                       Me.Name + "-" + mod_Functions_StringRight(Me.tbo_ReferenceVoltage.Name, Me.tbo_ReferenceVoltage.Name.Length - 4), _
                                                                                       False)
        End If
    End Sub

    '############################################################################################################################################
    'Starts the measurement of values via the state machine.
    Private Sub btn_MeasureValues_Click(sender As System.Object, e As System.EventArgs) Handles btn_MeasureValues.Click
        ' Live view is turned off so the Idle readout does not resume polling after the run ends.
        ' The handler call refreshes the checkbox text and colour.
        Me.chk_ADCCalibrationLiveView.Checked = False
        chk_ADCCalibrationLiveView_CheckedChanged(Me.chk_ADCCalibrationLiveView, Nothing)

        ''Raise an event to signal start of Measuring
        RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(True, 0, String.Empty, Nothing))
        ' The next executed tick enters MeasureValues, which sets measurement mode and continues
        ' at ReadMFUFSP001.
        iADCCalibrationState = enum_ADCCalibrationState.MeasureValues
    End Sub

    '############################################################################################################################################
    'This will generate a CSV file out of the just made measurements.
    Private Sub btn_WriteMeasuredValuesIntoCSVFile_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteMeasuredValuesIntoCSVFile.Click
        ' Exports the list chosen in the histogram combo box, one row per sample with index, hex
        ' value and volts, separated by semicolons.
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim oStreamWriter As IO.StreamWriter
        Dim i As Integer
        Dim MyListOfValues As New List(Of Long)

        'Generate suggestion for path
        If ProjectWideVariables.sMeasuredADCValuesFile_Path = String.Empty Then
            ' The first use defaults to a subfolder of Documents, created if missing. Later saves
            ' reuse the folder last chosen.
            ProjectWideVariables.sMeasuredADCValuesFile_Path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

            ProjectWideVariables.sMeasuredADCValuesFile_Path = IO.Path.Combine(ProjectWideVariables.sMeasuredADCValuesFile_Path, "PowerConfigAdvanced\ADCCalibration")
            If Not IO.Directory.Exists(ProjectWideVariables.sMeasuredADCValuesFile_Path) Then
                IO.Directory.CreateDirectory(ProjectWideVariables.sMeasuredADCValuesFile_Path)
            End If
        End If

        SaveFileDialog1.InitialDirectory = ProjectWideVariables.sMeasuredADCValuesFile_Path
        SaveFileDialog1.FileName = "ReadADCValues_" + mod_Functions_SuggestionForFileName() + "_" + DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") + ".csv"
        SaveFileDialog1.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
        'Show Dialog
        If (SaveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            ' An existing target is first copied to a timestamped .xbak name, built by cutting the
            ' last four characters, and then deleted, so CreateText starts a new file.
            If IO.File.Exists(SaveFileDialog1.FileName) Then
                ' backup existing file with copy
                IO.File.Copy(SaveFileDialog1.FileName, SaveFileDialog1.FileName.Substring(0, SaveFileDialog1.FileName.Length - 4) + "_" + DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") + ".xbak")
                ' Then delete the original file
                IO.File.Delete(SaveFileDialog1.FileName)
            End If

            ' Assigns the field list itself, not a copy, so the export reflects the list as it
            ' currently stands.
            Select Case Me.cbo_SelectDisplayedHistogramType.SelectedIndex
                Case enum_DisplayHistogramIndex.OffsetBEFORECalibration
                    MyListOfValues = lst_lADCOffsetBEFORECalibration
                Case enum_DisplayHistogramIndex.GainBEFORECalibration
                    MyListOfValues = lst_lADCGainBEFORECalibration
                Case enum_DisplayHistogramIndex.OffsetAFTERCalibration
                    MyListOfValues = lst_lADCOffsetAFTERCalibration
                Case enum_DisplayHistogramIndex.GainAFTERCalibration
                    MyListOfValues = lst_lADCGainAFTERCalibration
                Case enum_DisplayHistogramIndex.MeasuredValues
                    MyListOfValues = lst_lADCMeassuredValues
            End Select
            ' The first line is the enum name for the selected index, then the column header, then
            ' one line per sample.
            oStreamWriter = IO.File.CreateText(SaveFileDialog1.FileName)
            'Write the measured values into the chosen file.
            oStreamWriter.Write([Enum].GetName(GetType(enum_DisplayHistogramIndex), Me.cbo_SelectDisplayedHistogramType.SelectedIndex) + vbNewLine)
            oStreamWriter.Write("ValueNo;")
            oStreamWriter.Write("ValueInHex ;")
            oStreamWriter.Write("ValueInV" + vbNewLine)
            For i = 0 To MyListOfValues.Count - 1
                oStreamWriter.Write(i.ToString("000000") + ";")
                oStreamWriter.Write(mod_Convert_LongToHexString(MyListOfValues(i), 8) + "H;")
                ' Example: raw 16 gives 16 × 22 / 16777216 ≈ 0.0000210 V, written as 00.000021.
                oStreamWriter.Write((MyListOfValues(i) * cdAD7634LSB_24Bits22V).ToString("00.000000") + vbNewLine)
            Next
            oStreamWriter.Flush()
            oStreamWriter.Close()

            ' Remembers the chosen folder for the next export in this session.
            ProjectWideVariables.sMeasuredADCValuesFile_Path = IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
            ShowMessage.ShowMessage.ShowMsg("The data has been saved successfully.", _
                                            ShowMessage.ShowMsgImage.Info, _
                                            "Data saved in file")
        End If
    End Sub

    '#################################################################################################################
    'Switches the MFU X1 X2 outputs
    Private Sub chk_X1X2Handling_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_InvertMFUX1X2Outputs.CheckedChanged

        ' Sends the high value when the state display and invert checkboxes differ, and the low
        ' value when they match. The target is FSP065 on USI 0, module 0, not this module.
        If chk_X1X2OutputsCurrentState.Checked <> chk_InvertMFUX1X2Outputs.Checked Then
            chk_X1X2OutputsCurrentState.Text = "MFU X1 X2 outputs are high"
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToHigh), 4)))
        Else
            chk_X1X2OutputsCurrentState.Text = "MFU X1 X2 outputs are low"
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToLow), 4)))
        End If
    End Sub

    '#################################################################################################################
    Private Sub chk_CalibrateManually_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_CalibrateManually.CheckedChanged
        ' The invert option only matters when the relays are switched automatically, so it is
        ' hidden in manual mode.
        If chk_CalibrateManually.Checked Then
            chk_CalibrateManually.Text = "Calibrate manually"
            chk_InvertMFUX1X2Outputs.Visible = False
        Else
            chk_CalibrateManually.Text = "Calibrate automatically"
            chk_InvertMFUX1X2Outputs.Visible = True
        End If
    End Sub

    '############################################################################################################################################
    'Sends the calibration process start information out.
    Private Sub btn_StartCalibration_Click(sender As System.Object, e As System.EventArgs) Handles btn_StartCalibration.Click
        ' ret defaults to OK, so a manual calibration starts without this question.
        Dim ret As DialogResult = DialogResult.OK

        If chk_CalibrateManually.Checked = False Then
            ret = ShowMessage.ShowMessage.ShowMsg("Automatic calibration is selected. Is everything prepared for this?", _
                                        "Click CONTINUE to continue." + vbNewLine + _
                                        "Click CANCLE to abort.", _
                                       ShowMessage.ShowMsgImage.Question, _
                                       ShowMessage.ShowMsgButtons.OKCancel, _
                                       ShowMessage.ShowMsgDefaultButton.Button3, _
                                       "Automatic calibration")

        End If
        If ret = Windows.Forms.DialogResult.OK Then
            ''Raise an event to signal start of calibration
            RaiseEvent evt_uc_StartOrEndOfCalibrationDetected(Me, New MyGenericEventArgs(True, 0, String.Empty, Nothing))

            'Switch Live View off
            Me.chk_ADCCalibrationLiveView.Checked = False
            ' Live view is turned off and its look refreshed so the Idle readout stops once the
            ' run ends.
            chk_ADCCalibrationLiveView_CheckedChanged(Me.chk_ADCCalibrationLiveView, Nothing)

            ' The next executed tick requests the MFU status. From there the calibration advances
            ' one state per executed tick.
            iADCCalibrationState = enum_ADCCalibrationState.ReadMFUFSP001
        End If
    End Sub

    ''' <summary>
    ''' Generates the graph for the ADC callibration results
    ''' </summary>
    ''' <param name="HistogramType"></param>
    Private Sub GenerateADCCalibrationResultGraph(HistogramType As Integer)
        ' Draws a histogram of one sample list. Raw counts are converted to volts, equal values
        ' are merged into TmyCount bins, bins below the threshold are hidden, and average,
        ' minimum, maximum and spread are added as text. The starting extremes of -11 and 11 V are
        ' replaced by real samples.
        Dim mylst_dADCValue_HighestValue As Double = -11        'Highest ADC value
        Dim mylst_dADCValue_LowestValue As Double = 11          'Lowest ADC value
        Dim mylst_dADCValue As New List(Of Double)
        Dim iMeasurementIndex As Integer
        Dim mylstADCCAlibValues As New List(Of TmyCount)
        Dim mylst_oPPL_RangeValues As New ZedGraph.PointPairList
        Dim i As Integer
        Dim index As Integer
        Dim ADCAverageValue As Double = 0.0

        Try
            mylst_dADCValue.Clear()
            'Clear all entries in lists
            mylstADCCAlibValues.Clear()

            ' Nothing is drawn unless the current run captured more than one sample, so the old
            ' graph stays visible.
            If iNumberOfMeasurements > 1 Then
                ' Reads as many entries as the text box states. The selected list must hold at
                ' least that many, or the resulting exception lands in the Catch message.
                For iMeasurementIndex = 0 To Convert.ToInt32(Me.tbo_NumberOfMeasurements.Text) - 1

                    Select Case HistogramType
                        Case enum_DisplayHistogramIndex.OffsetBEFORECalibration
                            mylst_dADCValue.Add(lst_lADCOffsetBEFORECalibration.Item(iMeasurementIndex) * cdAD7634LSB_24Bits22V)
                        Case enum_DisplayHistogramIndex.GainBEFORECalibration
                            mylst_dADCValue.Add(lst_lADCGainBEFORECalibration.Item(iMeasurementIndex) * cdAD7634LSB_24Bits22V)
                        Case enum_DisplayHistogramIndex.OffsetAFTERCalibration
                            mylst_dADCValue.Add(lst_lADCOffsetAFTERCalibration.Item(iMeasurementIndex) * cdAD7634LSB_24Bits22V)
                        Case enum_DisplayHistogramIndex.GainAFTERCalibration
                            mylst_dADCValue.Add(lst_lADCGainAFTERCalibration.Item(iMeasurementIndex) * cdAD7634LSB_24Bits22V)
                        Case enum_DisplayHistogramIndex.MeasuredValues
                            mylst_dADCValue.Add(lst_lADCMeassuredValues.Item(iMeasurementIndex) * cdAD7634LSB_24Bits22V)
                    End Select
                Next

                ' Bins by exact Double equality with a linear FindIndex, so the cost grows with
                ' samples times distinct values. Equal raw counts always give equal voltages.
                ' Example: 0.1, 0.2, 0.1 gives bins 0.1×2 and 0.2×1.
                For i = 0 To mylst_dADCValue.Count - 1
                    Dim tmp As Double = mylst_dADCValue.Item(i)
                    index = mylstADCCAlibValues.FindIndex(Function(c) c.dItem = tmp)
                    If index < 0 Then
                        Dim tx As TmyCount = Nothing
                        tx.dItem = tmp
                        tx.iNmbOfItems = 1
                        mylstADCCAlibValues.Add(tx)
                    Else
                        ' TmyCount is a structure, so the bin is read out, incremented and stored
                        ' back to update the list entry.
                        Dim tx As TmyCount = mylstADCCAlibValues(index)
                        tx.iNmbOfItems = tx.iNmbOfItems + 1
                        mylstADCCAlibValues.Item(index) = tx
                    End If

                    If mylst_dADCValue_HighestValue < mylstADCCAlibValues.Item(mylstADCCAlibValues.Count - 1).dItem Then
                        'highest value
                        mylst_dADCValue_HighestValue = mylstADCCAlibValues.Item(mylstADCCAlibValues.Count - 1).dItem
                    End If
                    If mylst_dADCValue_LowestValue > mylstADCCAlibValues.Item(mylstADCCAlibValues.Count - 1).dItem Then
                        'lowest value
                        mylst_dADCValue_LowestValue = mylstADCCAlibValues.Item(mylstADCCAlibValues.Count - 1).dItem
                    End If
                Next

                '' Initialise the graph
                Me.zgc_CalibrationZedGraphControl.GraphPane.CurveList.Clear()
                Me.zgc_CalibrationZedGraphControl.GraphPane.GraphObjList.Clear()
                mylst_oPPL_RangeValues.Clear()

                '' Add all the values to it
                For i = 0 To mylstADCCAlibValues.Count - 1
                    ' With a threshold of 2, the 0.2 bin in the example above is not plotted,
                    ' though its samples still count in the average.
                    If mylstADCCAlibValues.Item(i).iNmbOfItems >= mod_Convert.mod_Convert_StringToInteger(Me.tbo_DontShowBarsWithLessThanXValues.Text) Then
                        mylst_oPPL_RangeValues.Add(mylstADCCAlibValues.Item(i).dItem, mylstADCCAlibValues.Item(i).iNmbOfItems)
                    End If
                Next

                With Me.zgc_CalibrationZedGraphControl.GraphPane
                    Dim oBarsPPL As ZedGraph.BarItem
                    Dim oBarsPPLTextArr As ZedGraph.TextObj
                    Dim oBarsPPLTextMin As ZedGraph.TextObj
                    Dim oBarsPPLTextMax As ZedGraph.TextObj
                    Dim oBarsPPLTextDiff As ZedGraph.TextObj

                    oBarsPPL = .AddBar("Number of values", mylst_oPPL_RangeValues, Drawing.Color.Red)

                    Select Case HistogramType
                        Case enum_DisplayHistogramIndex.OffsetBEFORECalibration
                            .Title.Text = "Offset BEFORE calibration"
                        Case enum_DisplayHistogramIndex.GainBEFORECalibration
                            .Title.Text = "Gain BEFORE calibration"
                        Case enum_DisplayHistogramIndex.OffsetAFTERCalibration
                            .Title.Text = "Offset AFTER calibration"
                        Case enum_DisplayHistogramIndex.GainAFTERCalibration
                            .Title.Text = "Gain AFTER calibration"
                        Case enum_DisplayHistogramIndex.MeasuredValues
                            .Title.Text = "Measured values"
                    End Select

                    .XAxis.Title.Text = "Meassured voltage"
                    .YAxis.Title.Text = "Number of values"
                    ' Set the Chart background color
                    .Chart.Fill = New ZedGraph.Fill(Color.White)
                    ' Add gridlines to the plot, and make them white
                    .YAxis.MajorGrid.IsZeroLine = True
                    .XAxis.MajorGrid.IsZeroLine = True
                    .XAxis.MajorGrid.IsVisible = True
                    .YAxis.MajorGrid.IsVisible = True
                    .XAxis.MajorGrid.Color = Color.White
                    .YAxis.MajorGrid.Color = Color.White
                    ' Pads the axis by 50 µV on each side so the outermost bars lie inside the
                    ' range.
                    .XAxis.Scale.Max = mylst_dADCValue_HighestValue + 0.00005
                    .XAxis.Scale.Min = mylst_dADCValue_LowestValue - 0.00005

                    ' Labels each bar with its count as a whole number.
                    ZedGraph.BarItem.CreateBarLabels(Me.zgc_CalibrationZedGraphControl.GraphPane, False, "f0")
                    For i = 0 To mylst_dADCValue.Count - 1
                        ADCAverageValue = ADCAverageValue + mylst_dADCValue.Item(i)
                    Next
                    ' Divides the sum of all converted samples by the text box count, not by the
                    ' number of bins.
                    ADCAverageValue = ADCAverageValue / Convert.ToDouble(Me.tbo_NumberOfMeasurements.Text)


                    oBarsPPLTextArr = New ZedGraph.TextObj("Average value: " + ADCAverageValue.ToString("00.000000") + "V", 0.01, 0.05, ZedGraph.CoordType.ChartFraction)
                    oBarsPPLTextArr.Location.AlignH = ZedGraph.AlignH.Left
                    oBarsPPLTextArr.Location.AlignV = ZedGraph.AlignV.Bottom
                    oBarsPPLTextArr.FontSpec.Border.IsVisible = False
                    oBarsPPLTextArr.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    .GraphObjList.Add(oBarsPPLTextArr)

                    oBarsPPLTextMin = New ZedGraph.TextObj("Min. value: " + mylst_dADCValue_LowestValue.ToString("00.000000") + "V", 0.01, 0.09, ZedGraph.CoordType.ChartFraction)
                    oBarsPPLTextMin.Location.AlignH = ZedGraph.AlignH.Left
                    oBarsPPLTextMin.Location.AlignV = ZedGraph.AlignV.Bottom
                    oBarsPPLTextMin.FontSpec.Border.IsVisible = False
                    oBarsPPLTextMin.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    .GraphObjList.Add(oBarsPPLTextMin)


                    oBarsPPLTextMax = New ZedGraph.TextObj("Max. value: " + mylst_dADCValue_HighestValue.ToString("00.000000") + "V", 0.01, 0.13, ZedGraph.CoordType.ChartFraction)
                    oBarsPPLTextMax.Location.AlignH = ZedGraph.AlignH.Left
                    oBarsPPLTextMax.Location.AlignV = ZedGraph.AlignV.Bottom
                    oBarsPPLTextMax.FontSpec.Border.IsVisible = False
                    oBarsPPLTextMax.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    .GraphObjList.Add(oBarsPPLTextMax)

                    ' Shows the spread in µV and in steps of 22/16777216 V. For example, 10 counts
                    ' is about 13 µV.
                    oBarsPPLTextDiff = New ZedGraph.TextObj("Difference: " + ((mylst_dADCValue_HighestValue - mylst_dADCValue_LowestValue) * 1000000).ToString("00") + "µV " + ((mylst_dADCValue_HighestValue - mylst_dADCValue_LowestValue) / cdAD7634LSB_24Bits22V).ToString("0.0") + " 18 bits lsb", 0.01, 0.17, ZedGraph.CoordType.ChartFraction)
                    oBarsPPLTextDiff.Location.AlignH = ZedGraph.AlignH.Left
                    oBarsPPLTextDiff.Location.AlignV = ZedGraph.AlignV.Bottom
                    oBarsPPLTextDiff.FontSpec.Border.IsVisible = False
                    oBarsPPLTextDiff.FontSpec.Fill = New ZedGraph.Fill(Color.White)
                    .GraphObjList.Add(oBarsPPLTextDiff)

                End With

                'Upate the graph
                Me.zgc_CalibrationZedGraphControl.AxisChange()
                Me.zgc_CalibrationZedGraphControl.Invalidate()

                ' Keeps the combo box on the drawn type, so a following CSV export writes the same
                ' list.
                Me.cbo_SelectDisplayedHistogramType.SelectedIndex = HistogramType
            End If

        Catch ex As Exception
            ' Any failure while reading the lists or drawing is reported as no measurement for the
            ' selection.
            ShowMessage.ShowMessage.ShowMsg("No measurement has yet been carried out for the selection made.", _
                                              ShowMessage.ShowMsgImage.Info)
        End Try
    End Sub

    '#################################################################################################################
    'Generates a long value that can be written in the Configuration class.
    Friend Function ADCConfiguration_SetGet_AverageDeterminationInfo() As Long
        ' Packs the averaging settings into one byte: the combo index in the low bits, 16 for
        ' outlier removal and 32 for sync mode. The reply handler unpacks the same layout, so only
        ' indexes 0 to 15 round-trip.
        Dim lTmpValue As Long = 0

        If chk_RemoveOutliers.Checked Then
            lTmpValue = lTmpValue + 16
        End If

        If chk_USISyncMode.Checked Then
            lTmpValue = lTmpValue + 32
        End If

        ' Example: outliers on, sync on and index 2 give 16 + 32 + 2 = 50, hex 32.
        lTmpValue = lTmpValue + cbo_ADCAverageDetermination.SelectedIndex

        Return lTmpValue
    End Function

    '#################################################################################################################
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)
        ' Stores or displays each forwarded read reply. Replies for this module pass the filter,
        ' as do MFU replies from USI 0, module 0 for FSP 1 and 237. Case values are computed from
        ' the configured names on each call, and the first matching Case wins.
        Dim tmpADCValue As Double

        Try
            If (Not (Me.Parent Is Nothing) And e.iUSINr = Me.iParentUSINr And e.iModuleNr = Me.iParentModuleNr) Or
               (Not (Me.Parent Is Nothing) And e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 1) Or
               (Not (Me.Parent Is Nothing) And e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 237) Then
                Select Case e.iFSP
                    Case 1
                        ' A non-empty value releases ProcessMFUFSP001Response on its next tick.
                        sMFU_FSP001_ModuleStatus = e.sData
                    ' Only the second hex character's bit 0 is examined: a reply starting 01 sets
                    ' the ready flag, and one starting 02 leaves it clear.
                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_FSPImageStatus)
                        'Check whether bit0 is set
                        bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(e.sData.Substring(1, 1), 16), 0)

                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCConfiguration)
                        ' Reverse of ADCConfiguration_SetGet_AverageDeterminationInfo: reply 13
                        ' gives index 3 and outliers on. Changing the sync checkbox here raises
                        ' its handler, which writes the configuration back.
                        cbo_ADCAverageDetermination.SelectedIndex = Convert.ToInt32(e.sData.Substring(1, 1), 16)
                        chk_RemoveOutliers.Checked = mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(e.sData.Substring(0, 1), 16), 0)
                        chk_USISyncMode.Checked = mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(e.sData.Substring(0, 1), 16), 1)

                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCCalibrationGAIN)
                        ' The first six hex digits divided by &H400000: 400000 gives 1.000000 and
                        ' 403811 gives about 1.003422.
                        tmpADCValue = Convert.ToDouble(Convert.ToInt64(e.sData.Substring(0, 6), 16) / &H400000)
                        lbl_ADCCalibrationGain.Text = tmpADCValue.ToString("00.000000")
                        lbl_ADCCalibrationGain.BackColor = ProjectWideConstants.cColorBackUnchanged

                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCCalibrationOFFSET)
                        ' Appending 00 moves the 24-bit field to the top of an Int32, so its sign
                        ' bit becomes the Int32 sign before mod_Convert_IntegerToDouble32BitScale
                        ' converts it.
                        tmpADCValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                        lbl_ADCCalibrationOffset.Text = tmpADCValue.ToString("00.000000") + "V"
                        lbl_ADCCalibrationOffset.BackColor = ProjectWideConstants.cColorBackUnchanged

                    Case mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCFAVResult)
                        ' Scaled by 11/2147483648 to volts for the live view labels.
                        dMainADCValue = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6) * (11 / 2147483648.0)

                    Case mod_Convert_FSPStringIntoInteger("FSP237_SW_HighSpeedStream")
                        ' The whole stream arrives as one string. WaitForResultMFUFSP237 only
                        ' checks that it is non-empty.
                        sMFU_FSP237_SWHighSpeedStream_Data = e.sData

                End Select
            End If
        Catch ex As Exception
            ' Conversion errors from malformed replies are shown as warnings, and the reply is
            ' dropped.
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_ADCCalibration - EvaluateResponseOfReadFSPxx_Event", ShowMessage.ShowMsgImage.Warning)
        End Try
    End Sub

    '#################################################################################################################
    ' The Timer will be disabled if one of the USI has lost its connection. Then this Timer will be disabled.
    Private Sub TimerXXXms_Tick(sender As System.Object, e As System.EventArgs) Handles Timer100ms.Tick
        ' Sole driver of all three state machines. Each executed tick runs one step of each, in
        ' the order write-content, flash, calibration. A flag set by an earlier machine is seen in
        ' the same tick, while a state started by a later one begins next tick. Ticks run only
        ' while the device is open and no parameter writing or MFU flash job is active.
        Try
            If ProjectWideVariables.bFT_DeviceOpen And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
                ' Throttle: the tick executes only when the skip counter has reached the send
                ' buffer fill percentage. At 0% every tick runs; at 30% the counter climbs from 0
                ' to 30, so one tick in 31 runs.
                If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                    iSkipTimerExecutionCounter = 0

                    ' Further gates: the own tab is selected, the form is not minimized and is the
                    ' active window, and bit &H10000 of the module attributes is set. Otherwise
                    ' nothing runs. The direct parent must be a TabPage inside a TabControl for
                    ' these casts.
                    If sParentName = CType(CType(Me.Parent, System.Windows.Forms.TabPage).Parent, System.Windows.Forms.TabControl).SelectedTab.Name And _
                        Not Me.ParentForm.WindowState = FormWindowState.Minimized And _
                        GetActiveWindow() = Me.ParentForm.Handle And _
                        Convert.ToBoolean(FriendGlobal_strctModuleInfo(Me.iParentUSINr, Me.iParentModuleNr).iAttributes And &H10000) Then

                        ' Check for any other failures also and divert the control to the calibration process
                        If iSomethingWentWrongTimer >= ciSomethingWrongTimerMax Then
                            ' At 40 counted waiting ticks the current states are saved for the
                            ' message, and calibration is forced into SomethingWentWrong even when
                            ' the stall was in a flash machine.
                            iSomethingWentWrongInProgramFlashWriteContentState = iProgramFlashWriteContentState
                            iSomethingWentWrongInProgFlashState = iProgramFlashState
                            iSomethingWentWrongInADCCalibrationState = iADCCalibrationState
                            iADCCalibrationState = enum_ADCCalibrationState.SomethingWentWrong
                        End If

                        ' Show the progress of the active state machine
                        If iProgramFlashWriteContentState <> enum_ProgFlashWriteContentState.Idle Then
                            ' Progress shows the innermost active machine: write-content first,
                            ' then flash, then calibration. It uses the state's ordinal as value
                            ' and the member count as maximum.
                            Me.MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ProgFlashWriteContentState)).Length
                            Me.MyOwnProgressBar.Value = iProgramFlashWriteContentState
                            Me.MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_ProgFlashWriteContentState), iProgramFlashWriteContentState) + " (" + iSomethingWentWrongTimer.ToString + ")"


                        ElseIf iProgramFlashState <> enum_ProgFlashState.Idle Then
                            Me.MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ProgFlashState)).Length
                            Me.MyOwnProgressBar.Value = iProgramFlashState
                            Me.MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_ProgFlashState), iProgramFlashState) + " (" + iSomethingWentWrongTimer.ToString + ")"


                        ElseIf iADCCalibrationState <> enum_ADCCalibrationState.Idle Then
                            Me.MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ADCCalibrationState)).Length
                            Me.MyOwnProgressBar.Value = iADCCalibrationState
                            Me.MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_ADCCalibrationState), iADCCalibrationState) + " (" + iSomethingWentWrongTimer.ToString + ")"


                        Else
                            Me.MyOwnProgressBar.Maximum = 100
                            Me.MyOwnProgressBar.Value = 0
                            Me.MyOwnProgressBar.Text = "Idle"
                        End If

                        ' This is the state machine for Writing the program content
                        Select Case iProgramFlashWriteContentState

                            Case enum_ProgFlashWriteContentState.Idle
                            Case enum_ProgFlashWriteContentState.InitWriteProcess
                                ' Selects the register in the image generator as 00, two hex
                                ' digits of the FSP number, then 00. If the number were 18, the
                                ' three writes would be 001200, 001202 and 001200.
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "00" + sFSPNumberForImageGenerator + "00"))
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.StartReading_FSPxxx_FSPImageStatus
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.WriteProcess_Set_FSPImgMakeImage_Bit

                            Case enum_ProgFlashWriteContentState.WriteProcess_Set_FSPImgMakeImage_Bit
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "00" + sFSPNumberForImageGenerator + "02"))
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.StartReading_FSPxxx_FSPImageStatus
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.WriteProcess_Clr_FSPImgMakeImage_Bit

                            Case enum_ProgFlashWriteContentState.WriteProcess_Clr_FSPImgMakeImage_Bit
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "00" + sFSPNumberForImageGenerator + "00"))
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.StartReading_FSPxxx_FSPImageStatus
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.Done


                                ' This is a reading check loop
                            Case enum_ProgFlashWriteContentState.StartReading_FSPxxx_FSPImageStatus
                                ' The watchdog restarts for each new poll.
                                iSomethingWentWrongTimer = 0
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.Read_FSPxxx_FSPImageStatus

                            Case enum_ProgFlashWriteContentState.Read_FSPxxx_FSPImageStatus
                                ' Cleared before every request, so the flag must be set again by a
                                ' reply that arrives after this point.
                                bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = False
                                ' Request data
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageStatus, ""))

                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set

                            Case enum_ProgFlashWriteContentState.Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set
                                ' Each check counts toward the watchdog, and each poll round takes
                                ' two executed ticks: request, then check.
                                iSomethingWentWrongTimer = iSomethingWentWrongTimer + 1
                                If bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = True Then
                                    iSomethingWentWrongTimer = 0
                                    iProgramFlashWriteContentState = iProgramFlashWriteContentNextState
                                Else
                                    iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.Read_FSPxxx_FSPImageStatus
                                End If

                            ' Signals the flash machine, which sees bContentIsWritten later in
                            ' this same tick because it runs after this one.
                            Case enum_ProgFlashWriteContentState.Done
                                ' Write the content has been successfully completed
                                bContentIsWritten = True
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.Idle
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.Idle
                        End Select

                        ' This is the state machine for Flash programming 
                        Select Case iProgramFlashState
                            Case enum_ProgFlashState.Idle
                                ' Do not do anything
                            Case enum_ProgFlashState.StartFlashProgramming
                                ' Disables user input for the whole programming run. It is
                                ' re-enabled by the calibration ReturnToIdle.
                                Me.Enabled = False
                                iSomethingWentWrongInProgramFlashWriteContentState = 0
                                iSomethingWentWrongInProgFlashState = 0
                                iSomethingWentWrongInADCCalibrationState = 0
                                ' Waits for the ready bit before the first command.
                                iProgramFlashState = enum_ProgFlashState.StartReading_FSPxxx_FSPImageStatus
                                iProgramFlashNextState = enum_ProgFlashState.InitFSPImgGen
                                ' This is a reading check loop
                            Case enum_ProgFlashState.StartReading_FSPxxx_FSPImageStatus
                                ' In this machine the flag is cleared once on entering the loop,
                                ' not before every repeated read.
                                bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = False
                                iSomethingWentWrongTimer = 0
                                iProgramFlashState = enum_ProgFlashState.Read_FSPxxx_FSPImageStatus

                            Case enum_ProgFlashState.Read_FSPxxx_FSPImageStatus
                                ' Request data
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageStatus, ""))

                                iProgramFlashState = enum_ProgFlashState.Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set

                            Case enum_ProgFlashState.Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set
                                iSomethingWentWrongTimer = iSomethingWentWrongTimer + 1
                                If bFSPxxx_FSPImageStatus_Bit0_FSPImgReady = True Then
                                    iSomethingWentWrongTimer = 0
                                    iProgramFlashState = iProgramFlashNextState
                                Else
                                    iProgramFlashState = enum_ProgFlashState.Read_FSPxxx_FSPImageStatus
                                End If

                            Case enum_ProgFlashState.InitFSPImgGen
                                ' Command order, each followed by a ready poll: 000000, then
                                ' 000004 bulk erase, then the gain and offset content, then
                                ' 000001, then 000000 in Done.
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "000000"))
                                iProgramFlashState = enum_ProgFlashState.StartReading_FSPxxx_FSPImageStatus
                                iProgramFlashNextState = enum_ProgFlashState.BulkErase

                            Case enum_ProgFlashState.BulkErase
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "000004"))
                                iProgramFlashState = enum_ProgFlashState.StartReading_FSPxxx_FSPImageStatus
                                iProgramFlashNextState = enum_ProgFlashState.WRFSPxxx_ADCCalibrationGAIN

                            Case enum_ProgFlashState.WRFSPxxx_ADCCalibrationGAIN
                                ' Hands the register to write-content, and this machine parks
                                ' until bContentIsWritten is set.
                                sFSPNumberForImageGenerator = mod_Convert_LongToHexString(mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCCalibrationGAIN), 2)
                                bContentIsWritten = False
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.InitWriteProcess
                                iProgramFlashState = enum_ProgFlashState.WaitUntilContentIsWritten
                                iProgramFlashNextState = enum_ProgFlashState.WRFSPxxx_ADCCalibrationOFFSET

                            Case enum_ProgFlashState.WRFSPxxx_ADCCalibrationOFFSET
                                sFSPNumberForImageGenerator = mod_Convert_LongToHexString(mod_Convert_FSPStringIntoInteger(Me.sFSPxxx_ADCCalibrationOFFSET), 2)
                                bContentIsWritten = False

                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.InitWriteProcess
                                iProgramFlashState = enum_ProgFlashState.WaitUntilContentIsWritten
                                iProgramFlashNextState = enum_ProgFlashState.LoadFlashData

                            Case enum_ProgFlashState.WaitUntilContentIsWritten
                                ' This state and the write-content poll both increment the same
                                ' counter in a tick. Write-content resets it on each new poll and
                                ' on each successful check.
                                iSomethingWentWrongTimer = iSomethingWentWrongTimer + 1
                                If bContentIsWritten = True Then
                                    iSomethingWentWrongTimer = 0
                                    iProgramFlashState = iProgramFlashNextState
                                End If

                            Case enum_ProgFlashState.LoadFlashData
                                ' The same 000001 command is used by the load-from-flash button.
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "000001"))
                                iProgramFlashState = enum_ProgFlashState.StartReading_FSPxxx_FSPImageStatus
                                iProgramFlashNextState = enum_ProgFlashState.Done

                            Case enum_ProgFlashState.Done
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_FSPImageGenerator, "000000"))
                                ' The timer is stopped while the modal message is open, because a
                                ' Forms timer keeps ticking during a modal dialog and would
                                ' re-enter the state machines.
                                Me.Timer100ms.Enabled = False
                                ShowMessage.ShowMessage.ShowMsg("The FSPxx image was successfully saved inside the module non volatile flash memory.", ShowMessage.ShowMsgImage.Info, "Calibration process - User input required")
                                Me.Timer100ms.Enabled = True

                                ' Releases WaitForProgrammingProcessToFinish when programming was
                                ' started from OutputResults.
                                bProgrammingProcessHasEnded = True
                                iProgramFlashState = enum_ProgFlashState.Idle
                        End Select

                        ' This is the state machine for ADC calibration :-)
                        Select Case iADCCalibrationState
                            Case enum_ADCCalibrationState.Idle
                                ' Live view requests a new FAV value each executed tick, and the
                                ' labels show the value from an earlier reply.
                                If chk_ADCCalibrationLiveView.Checked = True Then
                                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCFAVResult, ""))
                                    ' Wraps the counter to 0 at Integer.MaxValue instead of
                                    ' overflowing.
                                    If iCalcAverageADCValueCounter < Integer.MaxValue Then
                                        iCalcAverageADCValueCounter = iCalcAverageADCValueCounter + 1
                                    Else
                                        iCalcAverageADCValueCounter = 0
                                    End If
                                    ' Counts 1 to 4 reseed minimum and maximum from the current
                                    ' value, dropping start-up readings. From count 5 on they only
                                    ' widen.
                                    If iCalcAverageADCValueCounter < 5 Then
                                        dCalcAverageADCValueMaxValue = dMainADCValue
                                        dCalcAverageADCValueMinValue = dMainADCValue
                                    Else
                                        If dCalcAverageADCValueMaxValue < dMainADCValue Then
                                            dCalcAverageADCValueMaxValue = dMainADCValue
                                        End If
                                        If dCalcAverageADCValueMinValue > dMainADCValue Then
                                            dCalcAverageADCValueMinValue = dMainADCValue
                                        End If
                                    End If
                                    mod_Functions_FormatAndColorLabel(Me.lbl_CalCurrentADCValue, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                                    mod_Functions_FormatAndColorLabel(Me.lbl_CalADCMaxValue, dCalcAverageADCValueMaxValue, Color.Black, Color.Blue, "00.000000", "V")
                                    mod_Functions_FormatAndColorLabel(Me.lbl_CalADCMinValue, dCalcAverageADCValueMinValue, Color.Black, Color.Blue, "00.000000", "V")

                                    dCalcAverageADCValueDifference = dCalcAverageADCValueMaxValue - dCalcAverageADCValueMinValue
                                    ' Example: a spread of 0.0000131 V shows as 013µV 10.0lsb.
                                    Me.lbl_CalAccuracy.Text = (dCalcAverageADCValueDifference * 1000000).ToString("000") + "µV " + (dCalcAverageADCValueDifference / cdAD7634LSB_24Bits22V).ToString("0.0") + "lsb"
                                    Me.lbl_CalNmbOfMeasValues.Text = iCalcAverageADCValueCounter.ToString("0")
                                Else
                                    Me.lbl_CalCurrentADCValue.Text = " - - - "
                                    Me.lbl_CalADCMaxValue.Text = " - - - "
                                    Me.lbl_CalADCMinValue.Text = " - - - "
                                    Me.lbl_CalAccuracy.Text = " - - - "
                                    Me.lbl_CalNmbOfMeasValues.Text = " - - - "
                                End If

                            Case enum_ADCCalibrationState.ReturnToIdle
                                ' Re-enables the control disabled by StartCalibration or
                                ' StartFlashProgramming.
                                Me.Enabled = True
                                If bDontCalibrateJustMeassureValues = False Then
                                    RaiseEvent evt_uc_StartOrEndOfCalibrationDetected(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
                                Else
                                    RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
                                    bDontCalibrateJustMeassureValues = False
                                End If

                                iADCCalibrationState = enum_ADCCalibrationState.Idle

                            Case enum_ADCCalibrationState.ReadMFUFSP001
                                ' Cleared so that only a fresh reply moves
                                ' ProcessMFUFSP001Response on.
                                sMFU_FSP001_ModuleStatus = String.Empty
                                'read in FSP001 in order to check whether the MFU is in 'local' mode or not.
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                iSomethingWentWrongTimer = 0
                                iADCCalibrationState = enum_ADCCalibrationState.ProcessMFUFSP001Response

                            Case enum_ADCCalibrationState.ProcessMFUFSP001Response
                                'Wait until the answer from FSP001 is received.
                                If sMFU_FSP001_ModuleStatus <> String.Empty Then
                                    ' Aborts when bit 21 is set. Otherwise the run continues only
                                    ' if the nibble returned for position 16 equals 2; any other
                                    ' value aborts after a status message.
                                    Dim ulMFU_FSP001_ModuleStatus As UInt64 = Convert.ToUInt64(sMFU_FSP001_ModuleStatus, 16)
                                    If mod_Functions_CheckIfSpecificBitIsSet(ulMFU_FSP001_ModuleStatus, 21) Then
                                        'Bit 21 is set, which switches the RS232 output to LOCAL on off -> abort.
                                        Me.Timer100ms.Enabled = False
                                        ShowMessage.ShowMessage.ShowMsg("The MFU must be switched to 'Local'.", ShowMessage.ShowMsgImage.Info, "MFU is NOT in local mode")
                                        Me.Timer100ms.Enabled = True
                                        iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                    Else
                                        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulMFU_FSP001_ModuleStatus, 16)

                                            Case 2 'Offset measurement can be started
                                                'In order to carry out the calibration 'live'  the outputs X1X2 must be set to low. This is done in another state.
                                                If bDontCalibrateJustMeassureValues = False Then
                                                    ' Calibration first clears its four lists.
                                                    ' Measurement mode goes straight to
                                                    ' StartCalibration, its list already cleared in
                                                    ' MeasureValues.
                                                    iADCCalibrationState = enum_ADCCalibrationState.ClearAllLists

                                                Else
                                                    iADCCalibrationState = enum_ADCCalibrationState.StartCalibration

                                                End If

                                            Case Else
                                                Me.Timer100ms.Enabled = False
                                                ShowMessage.ShowMessage.ShowMsg("The MFU does not receive a 'Unit is switched Off' status.", ShowMessage.ShowMsgImage.Info, "Incorrect device status")
                                                Me.Timer100ms.Enabled = True
                                                iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                        End Select
                                    End If

                                Else
                                    iSomethingWentWrongTimer = iSomethingWentWrongTimer + 1
                                End If

                            Case enum_ADCCalibrationState.ClearAllLists
                                lst_lADCOffsetBEFORECalibration.Clear()
                                lst_lADCGainBEFORECalibration.Clear()
                                lst_lADCOffsetAFTERCalibration.Clear()
                                lst_lADCGainAFTERCalibration.Clear()
                                Me.btn_SaveCalibrationResultsInModuleFlash.Enabled = False
                                iADCCalibrationState = enum_ADCCalibrationState.StartCalibration
                                iADCCalibrationNextState = enum_ADCCalibrationState.ReadModuleFSP017

                            Case enum_ADCCalibrationState.StartCalibration
                                Me.Enabled = False
                                ' Copies the count once, so text box edits during the run do not
                                ' change the capture. Invalid text throws into the tick handler's
                                ' Catch.
                                iNumberOfMeasurements = Convert.ToInt32(Me.tbo_NumberOfMeasurements.Text)
                                'Set average determination
                                btn_SetAverageDeterminationSettings_Click(Nothing, Nothing)
                                If bDontCalibrateJustMeassureValues = False Then
                                    iADCCalibrationState = enum_ADCCalibrationState.ReadModuleFSP017
                                Else
                                    'Do not calibrate just measure values
                                    iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                End If

                            Case enum_ADCCalibrationState.ReadModuleFSP017
                                ' Called while not Idle, so it writes gain 400000 and offset
                                ' 000000 without asking. The first pass therefore measures
                                ' uncorrected values.
                                btn_ResetOffsetAndGain_Click(Nothing, Nothing)
                                iADCCalibrationState = enum_ADCCalibrationState.SetGainAndOffsetToDefaults

                            Case enum_ADCCalibrationState.SetGainAndOffsetToDefaults
                                bSecondMeasurementRun = False 'We start with offset measurements and no second run
                                ' Manual mode asks the user to wire the input; automatic mode
                                ' switches the relays and waits a few ticks.
                                If Me.chk_CalibrateManually.Checked = True Then
                                    'Wait until the user has taken the probe away and answers yes or no.
                                    Me.Timer100ms.Enabled = False

                                    If ShowMessage.ShowMessage.ShowMsg("Please connect 50 Ohms resistors between the ADC input and GND. ", _
                                                                        "Click CONTINUE.", _
                                                                        ShowMessage.ShowMsgImage.Question, _
                                                                        ShowMessage.ShowMsgButtons.OKCancel, _
                                                                        ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                        "Offset measurement") = Windows.Forms.DialogResult.OK Then
                                        iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredOffsetResult
                                    Else
                                        'Calibration process must be aborted
                                        iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                    End If
                                    Me.Timer100ms.Enabled = True
                                Else
                                    'Switch Relesrs for X1X2 Outputs to low.
                                    If chk_InvertMFUX1X2Outputs.Checked = False Then
                                        ' For the GND step the high value is sent unless inverted;
                                        ' the reference step sends the opposite.
                                        ' chk_X1X2OutputsCurrentState records which was sent.
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToHigh), 4)))
                                    Else
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToLow), 4)))
                                    End If
                                    ' Setting Checked here does not send a command, because only
                                    ' chk_InvertMFUX1X2Outputs has the switching handler.
                                    chk_X1X2OutputsCurrentState.Checked = True
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.WaitForSwitchingADCInputToGND_1
                                End If

                            ' Waits a few executed ticks after switching before the capture
                            ' starts.
                            Case enum_ADCCalibrationState.WaitForSwitchingADCInputToGND_1
                                'wait some timer cycles (must be filtered for restart of FAV buffer in order to have a good start value).
                                If iTimerWaitStates <= ciTimerWaitStatesMax Then
                                    iTimerWaitStates = iTimerWaitStates + 1
                                Else
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredOffsetResult
                                End If

                            ' Empties the stream buffer so the wait sees only this capture's
                            ' reply, and zeroes both sums. The FSP237 command is the USI number as
                            ' one hex digit, the count as four, then 0: USI 2 with 10000 samples
                            ' gives 227100.
                            Case enum_ADCCalibrationState.StartDataCapturing
                                'Prepare for new capture from FSP237
                                sMFU_FSP237_SWHighSpeedStream_Data = String.Empty
                                'Start the sums of the new capture at zero
                                lADCOffset = 0
                                lADCGain = 0
                                'Configure FSP237
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP237_MFU_SW_HighSpeedStream", mod_Convert_LongToHexString(Me.iParentUSINr, 1) + mod_Convert_LongToHexString(Convert.ToInt64(Me.iNumberOfMeasurements), 4) + "0"))
                                'Read out the read back register so that automatically the result queue is filled with 32 bit entries.
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP237_MFU_SW_HighSpeedStream", ""))
                                ' Restarts the watchdog for the reply wait.
                                iSomethingWentWrongTimer = 0
                                iADCCalibrationState = enum_ADCCalibrationState.WaitForResultMFUFSP237

                            Case enum_ADCCalibrationState.WaitForResultMFUFSP237
                                'wait until the answer from FSP237 is received.
                                If sMFU_FSP237_SWHighSpeedStream_Data <> String.Empty Then
                                    ' Continues at the processing state chosen by whichever state
                                    ' started the capture.
                                    iADCCalibrationState = iADCCalibrationNextState
                                Else
                                    iSomethingWentWrongTimer = iSomethingWentWrongTimer + 1
                                End If

                                ' Read and evaluate results from MFU
                            Case enum_ADCCalibrationState.ProcessMFUFSP237MeassuredOffsetResult
                                Dim sDATAREAD As String
                                Dim bDataOK As Boolean

                                bDataOK = True

                                ' Consumes the buffer until fewer than eight characters remain.
                                While bDataOK

                                    If sMFU_FSP237_SWHighSpeedStream_Data.Length >= 8 Then
                                        ' Takes eight characters as one sample and drops them from
                                        ' the buffer; only the first six are used. FFFFFE12
                                        ' becomes FFFFFE00 = -512, shifted right by 8 to -2, and
                                        ' 00001012 gives 16.
                                        sDATAREAD = sMFU_FSP237_SWHighSpeedStream_Data.Substring(0, 8)
                                        sMFU_FSP237_SWHighSpeedStream_Data = sMFU_FSP237_SWHighSpeedStream_Data.Substring(8, sMFU_FSP237_SWHighSpeedStream_Data.Length - 8)
                                        'change the value to place the sign bit as MSB of Int32 then it automatically gets sign extended
                                        'when shifting back.
                                        Dim newval As Int64 = Convert.ToInt64(Convert.ToInt32(sDATAREAD.Substring(0, 6) + "00", 16) >> 8)

                                        'Add it to the counter
                                        lADCOffset = lADCOffset + newval
                                        If Me.bSecondMeasurementRun = False Then
                                            lst_lADCOffsetBEFORECalibration.Add(newval)
                                        Else
                                            lst_lADCOffsetAFTERCalibration.Add(newval)
                                        End If
                                    Else
                                        bDataOK = False
                                    End If
                                End While
                                'calculate average
                                lADCOffset = Convert.ToInt64(lADCOffset / iNumberOfMeasurements)
                                ' The sum was divided by the requested count, not the parsed
                                ' sample count, and rounded to even. A first-pass result is shown
                                ' and written; a second-pass result is only graphed.
                                If Me.bSecondMeasurementRun = False Then
                                    iADCCalibrationState = enum_ADCCalibrationState.ShowADCOffset
                                Else
                                    iADCCalibrationState = enum_ADCCalibrationState.WriteOffsetMeasurementsIntoGraph
                                End If

                            Case enum_ADCCalibrationState.ShowADCOffset
                                'show the measured value for the offset
                                dADCOffset = Convert.ToDouble(lADCOffset * cdAD7634LSB_24Bits22V)
                                ' The label shows the correction, the negated offset: an average
                                ' of -2 counts is about -0.0000026 V and displays as 00.000003V.
                                mod_Functions_FormatAndColorLabel(Me.lbl_ADCCalibrationOffset, dADCOffset * -1, Color.Black, Color.Blue, "00.000000", "V")
                                iADCCalibrationState = enum_ADCCalibrationState.WriteCalculateOffsetValueIntoModule

                            ' Writes the negated average in counts as six hex digits, the layout
                            ' that EvaluateResponseOfReadFSPxx_Event reads back.
                            Case enum_ADCCalibrationState.WriteCalculateOffsetValueIntoModule
                                'Write offset value into module
                                'This is the new value for offset
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationOFFSET, mod_Convert_LongToHexString((lADCOffset * -1), 6)))
                                iADCCalibrationState = enum_ADCCalibrationState.WriteOffsetMeasurementsIntoGraph

                            Case enum_ADCCalibrationState.WriteOffsetMeasurementsIntoGraph
                                ' Histogram 0 is offset BEFORE and 2 is offset AFTER calibration.
                                If Me.bSecondMeasurementRun = False Then
                                    GenerateADCCalibrationResultGraph(0)
                                    iADCCalibrationState = enum_ADCCalibrationState.SwitchADCInputToVref_1
                                Else
                                    GenerateADCCalibrationResultGraph(2)
                                    iADCCalibrationState = enum_ADCCalibrationState.SwitchADCInputToVref_2
                                End If

                            Case enum_ADCCalibrationState.SwitchADCInputToVref_1
                                ' Manual mode prompts for the reference voltage; automatic mode
                                ' switches the relays the other way from the GND step.
                                If Me.chk_CalibrateManually.Checked = True Then

                                    Me.Timer100ms.Enabled = False

                                    If ShowMessage.ShowMessage.ShowMsg("Please connect a " + Me.tbo_ReferenceVoltage.Text + " volts reference to the ADC input.", _
                                                                        "Click CONTINUE.", _
                                                                        ShowMessage.ShowMsgImage.Question, _
                                                                        ShowMessage.ShowMsgButtons.OKCancel, _
                                                                        ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                        "Gain measurement") = Windows.Forms.DialogResult.OK Then
                                        iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredGainResult
                                    Else
                                        'Calibration process must be aborted
                                        iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                    End If
                                    Me.Timer100ms.Enabled = True
                                Else
                                    'Switch Relesrs for X1X2 Outputs to high.
                                    If chk_InvertMFUX1X2Outputs.Checked = False Then
                                        ' The opposite of the GND step's value, matching the low
                                        ' value that chk_X1X2Handling_CheckedChanged sends when
                                        ' the checkboxes match.
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToLow), 4)))
                                    Else
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToHigh), 4)))
                                    End If
                                    chk_X1X2OutputsCurrentState.Checked = False
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.WaitForSwitchingADCInputToVref_1
                                End If

                            Case enum_ADCCalibrationState.WaitForSwitchingADCInputToVref_1
                                'wait some timer cycles (must be filtered for restart of FAV buffer in order to have a good start value).
                                If iTimerWaitStates <= ciTimerWaitStatesMax Then
                                    iTimerWaitStates = iTimerWaitStates + 1
                                Else
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredGainResult
                                End If

                            Case enum_ADCCalibrationState.ProcessMFUFSP237MeassuredGainResult
                                Dim MyRawADC_values_in_V As Double
                                Dim sDATAREAD As String
                                Dim newval As Int64
                                Dim bDataOK As Boolean

                                bDataOK = True

                                ' Expected raw count for the entered reference, volts / 11 ×
                                ' 8388607. For 10.0 V this is about 7626006.
                                MyRawADC_values_in_V = mod_Convert_StringToDouble(tbo_ReferenceVoltage.Text) / 11 * 8388607

                                While bDataOK
                                    If sMFU_FSP237_SWHighSpeedStream_Data.Length >= 8 Then
                                        sDATAREAD = sMFU_FSP237_SWHighSpeedStream_Data.Substring(0, 8)
                                        sMFU_FSP237_SWHighSpeedStream_Data = sMFU_FSP237_SWHighSpeedStream_Data.Substring(8, sMFU_FSP237_SWHighSpeedStream_Data.Length - 8)

                                        newval = Convert.ToInt64(Convert.ToInt32(sDATAREAD.Substring(0, 6) + "00", 16) >> 8)
                                        ' In calibration, samples go to the BEFORE or AFTER gain
                                        ' list and into the sum; in measurement mode they go only
                                        ' to the measured list.
                                        If bDontCalibrateJustMeassureValues = False Then

                                            If Me.bSecondMeasurementRun = False Then
                                                lst_lADCGainBEFORECalibration.Add(newval)
                                            Else
                                                lst_lADCGainAFTERCalibration.Add(newval)
                                            End If

                                            lADCGain = lADCGain + newval
                                        Else
                                            lst_lADCMeassuredValues.Add(newval)
                                        End If
                                    Else
                                        bDataOK = False
                                    End If

                                End While


                                ' A zero sum aborts instead of dividing by zero.
                                If bDontCalibrateJustMeassureValues = False Then
                                    If lADCGain = 0 Then
                                        iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                    Else
                                        'calculate average
                                        lADCGain = Convert.ToInt64(MyRawADC_values_in_V / (Convert.ToDouble(lADCGain) / Convert.ToDouble(iNumberOfMeasurements)) * Convert.ToDouble(iGainResolution))
                                        ' Gain is the expected count over the measured average, in
                                        ' &H400000 units. Example: expected 7626006 and average
                                        ' 7600000 give about 1.003422, so lADCGain is about
                                        ' 4208657 (hex 403811). dADCGain is taken before the clamp
                                        ' below.
                                        dADCGain = Convert.ToDouble(lADCGain / iGainResolution)
                                        ' The gain is then limited to the range from 0 to the
                                        ' constant difference, and the limited value is the one
                                        ' written.
                                        If lADCGain > 567108094 - 298672639 Then
                                            lADCGain = 567108094 - 298672639
                                        End If

                                        If lADCGain < 0 Then
                                            lADCGain = 0
                                        End If

                                        If Me.bSecondMeasurementRun = False Then
                                            iADCCalibrationState = enum_ADCCalibrationState.ShowADCGain
                                        Else
                                            iADCCalibrationState = enum_ADCCalibrationState.WriteGainMeasurementsIntoGraph
                                        End If
                                    End If
                                Else
                                    ' Measurement mode draws histogram 4 and ends the run through
                                    ' Aborted, Done and ReturnToIdle.
                                    GenerateADCCalibrationResultGraph(4)
                                    iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                End If


                            Case enum_ADCCalibrationState.ShowADCGain
                                'show the measured value for the gain
                                mod_Functions_FormatAndColorLabel(Me.lbl_ADCCalibrationGain, dADCGain, Color.Black, Color.Blue, "00.000000", "")
                                iADCCalibrationState = enum_ADCCalibrationState.WriteCalculateGainValueIntoModule

                            Case enum_ADCCalibrationState.WriteCalculateGainValueIntoModule
                                ' Sent through mod_Events directly rather than the event. The gain
                                ' is padded to eight hex digits and the last six kept: 4208657
                                ' becomes 00403811, then 403811.
                                mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", Me.iParentUSINr, Me.iParentModuleNr, Me.sFSPxxx_ADCCalibrationGAIN, mod_Functions_StringRight(("00000000" + (Convert.ToInt64(lADCGain)).ToString("X")), 8).Substring(2, 6))
                                iADCCalibrationState = enum_ADCCalibrationState.WriteGainMeasurementsIntoGraph

                            Case enum_ADCCalibrationState.WriteGainMeasurementsIntoGraph
                                If Me.bSecondMeasurementRun = False Then
                                    ' Histogram 1 is gain BEFORE and 3 is gain AFTER; the second
                                    ' pass ends at OutputResults.
                                    GenerateADCCalibrationResultGraph(1)
                                    iADCCalibrationState = enum_ADCCalibrationState.SwitchADCInputToGND_2
                                Else
                                    GenerateADCCalibrationResultGraph(3)
                                    iADCCalibrationState = enum_ADCCalibrationState.OutputResults
                                End If

                            Case enum_ADCCalibrationState.SwitchADCInputToGND_2
                                ' From here on, offset and gain results are only graphed and not
                                ' written again.
                                bSecondMeasurementRun = True  'If a second run is made, then we have a 2nd offset and gain measurement. This changes the behavior of the state machine.
                                If Me.chk_CalibrateManually.Checked = True Then
                                    Me.Timer100ms.Enabled = False

                                    If ShowMessage.ShowMessage.ShowMsg("Please connect again a 50 Ohms resistor between the ADC Input and GND.", _
                                                                        "Click CONTINUE.", _
                                                                        ShowMessage.ShowMsgImage.Question, _
                                                                        ShowMessage.ShowMsgButtons.OKCancel, _
                                                                        ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                        "2nd Offset measurement") = Windows.Forms.DialogResult.OK Then
                                        iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredOffsetResult
                                    Else
                                        'Calibration process must be aborted
                                        iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                    End If
                                    Me.Timer100ms.Enabled = True
                                Else
                                    'Switch Relesrs for X1X2 Outputs to low.
                                    If chk_InvertMFUX1X2Outputs.Checked = False Then
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToHigh), 4)))
                                    Else
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToLow), 4)))
                                    End If

                                    chk_X1X2OutputsCurrentState.Checked = True
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.WaitForSwitchingADCInputToGND_2
                                End If

                            Case enum_ADCCalibrationState.WaitForSwitchingADCInputToGND_2
                                'wait some timer cycles (must be filtered for restart of FAV buffer in order to have a good start value).
                                If iTimerWaitStates <= ciTimerWaitStatesMax Then
                                    iTimerWaitStates = iTimerWaitStates + 1
                                Else
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredOffsetResult
                                End If

                            Case enum_ADCCalibrationState.SwitchADCInputToVref_2
                                bSecondMeasurementRun = True  'If a second run is made, then we have a 2nd offset and gain measurement. This changes the behavior of the state machine.
                                If Me.chk_CalibrateManually.Checked = True Then
                                    Me.Timer100ms.Enabled = False
                                    If ShowMessage.ShowMessage.ShowMsg("Please connect again a " + Me.tbo_ReferenceVoltage.Text + " volts reference to the ADC input.", _
                                                                        "Click CONTINUE.", _
                                                                        ShowMessage.ShowMsgImage.Question, _
                                                                        ShowMessage.ShowMsgButtons.OKCancel, _
                                                                        ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                        "2nd gain measurement") = Windows.Forms.DialogResult.OK Then
                                        iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                        iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredGainResult
                                    Else
                                        'Calibration process must be aborted
                                        iADCCalibrationState = enum_ADCCalibrationState.Aborted

                                    End If
                                    Me.Timer100ms.Enabled = True
                                Else
                                    'Switch Relesrs for X1X2 Outputs to high.
                                    If chk_InvertMFUX1X2Outputs.Checked = False Then
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToLow), 4)))
                                    Else
                                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(CLng(ciSetMFUX1X2ToHigh), 4)))
                                    End If

                                    chk_X1X2OutputsCurrentState.Checked = False
                                    iADCCalibrationState = enum_ADCCalibrationState.WaitForSwitchingADCInputToVref_2
                                End If

                            Case enum_ADCCalibrationState.WaitForSwitchingADCInputToVref_2
                                'wait some timer cycles (must be filtered for restart of FAV buffer in order to have a good start value).
                                If iTimerWaitStates <= ciTimerWaitStatesMax Then
                                    iTimerWaitStates = iTimerWaitStates + 1
                                Else
                                    iTimerWaitStates = 0
                                    iADCCalibrationState = enum_ADCCalibrationState.StartDataCapturing
                                    iADCCalibrationNextState = enum_ADCCalibrationState.ProcessMFUFSP237MeassuredGainResult
                                End If

                            Case enum_ADCCalibrationState.OutputResults
                                ' Tolerance: the gain label must lie strictly between 0.5 and 1.5,
                                ' and the offset label strictly between -0.3 and 0.3 V. Both
                                ' labels hold first-pass values, since the Show states run only
                                ' then.
                                If mod_Convert_StringToDouble(Me.lbl_ADCCalibrationGain.Text) >= 1.5 Or mod_Convert_StringToDouble(Me.lbl_ADCCalibrationGain.Text) <= 0.5 Then

                                    Me.lbl_ADCCalibrationGain.BackColor = ProjectWideConstants.cColorLightCoral
                                Else
                                    Me.lbl_ADCCalibrationGain.BackColor = ProjectWideConstants.cColorLightGreen
                                End If

                                If mod_Convert_StringToDouble(Me.lbl_ADCCalibrationOffset.Text) >= 0.3 Or mod_Convert_StringToDouble(Me.lbl_ADCCalibrationOffset.Text) <= -0.3 Then
                                    Me.lbl_ADCCalibrationOffset.BackColor = ProjectWideConstants.cColorLightCoral
                                Else
                                    Me.lbl_ADCCalibrationOffset.BackColor = ProjectWideConstants.cColorLightGreen
                                End If

                                ' Saving is offered only when both labels turned green.
                                If Me.lbl_ADCCalibrationGain.BackColor <> ProjectWideConstants.cColorLightGreen Or Me.lbl_ADCCalibrationOffset.BackColor <> ProjectWideConstants.cColorLightGreen Then
                                    ShowMessage.ShowMessage.ShowMsg("The calibration results are outside the tolerances. Saving the results in the Flash module is not possible.", _
                                                                    ShowMessage.ShowMsgImage.Warning, _
                                                                    "Calibration failed")
                                    iADCCalibrationState = enum_ADCCalibrationState.Done
                                Else
                                    Me.Timer100ms.Enabled = False
                                    ' The button stays enabled, so results can be stored later if
                                    ' the user answers No.
                                    Me.btn_SaveCalibrationResultsInModuleFlash.Enabled = True
                                    If ShowMessage.ShowMessage.ShowMsg("Would you like to save the measurement results inside the module non volatile flash memory?", _
                                                                "Click YES to confirm.", _
                                                                ShowMessage.ShowMsgImage.Question, _
                                                                ShowMessage.ShowMsgButtons.YesNo, _
                                                                ShowMessage.ShowMsgDefaultButton.Button1, _
                                                                "Save calibration results") = Windows.Forms.DialogResult.Yes Then
                                        bProgrammingProcessHasEnded = False
                                        ' StartFlashProgramming disables the control and clears
                                        ' the watchdog snapshots. Calibration then waits for
                                        ' bProgrammingProcessHasEnded.
                                        iProgramFlashState = enum_ProgFlashState.StartFlashProgramming
                                        iADCCalibrationState = enum_ADCCalibrationState.WaitForProgrammingProcessToFinish
                                    Else
                                        iADCCalibrationState = enum_ADCCalibrationState.Done
                                    End If
                                    Me.Timer100ms.Enabled = True
                                End If

                            Case enum_ADCCalibrationState.WaitForProgrammingProcessToFinish
                                'Calibration process will wait here until the results has been saved in the module's flash.
                                If bProgrammingProcessHasEnded = True Then
                                    iADCCalibrationState = enum_ADCCalibrationState.Done
                                End If

                                ' General handler to resolve a failed case, returns the control to Idle.
                            Case enum_ADCCalibrationState.SomethingWentWrong
                                'No response - something went wrong. The Calibration process is therefore aborted.
                                Me.Timer100ms.Enabled = False
                                ' The timer is stopped around the modal message. The state moves
                                ' to Aborted when the dialog result converts to True.
                                If Convert.ToBoolean(ShowMessage.ShowMessage.ShowMsg("Something went wrong." + Chr(13) + Chr(10) + _
                                                                         "The calibration process is therefore aborted." + Chr(13) + Chr(10) + _
                                                                         "iProgramFlashWriteContent: " + [Enum].GetName(GetType(enum_ProgFlashWriteContentState), iSomethingWentWrongInProgramFlashWriteContentState) + Chr(13) + Chr(10) + _
                                                                         "iProgFlashState: " + [Enum].GetName(GetType(enum_ProgFlashState), iSomethingWentWrongInProgFlashState) + Chr(13) + Chr(10) + _
                                                                         "iADCCalibrationState: " + [Enum].GetName(GetType(enum_ADCCalibrationState), iSomethingWentWrongInADCCalibrationState), _
                                                                         ShowMessage.ShowMsgButtons.OK, _
                                                                         "Something went wrong", _
                                                                         ShowMessage.ShowMsgImage.Question)) Then
                                    iSomethingWentWrongTimer = 0
                                    'going to some other state
                                    iADCCalibrationState = enum_ADCCalibrationState.Aborted
                                End If
                                Me.Timer100ms.Enabled = True


                            Case enum_ADCCalibrationState.Aborted
                                ' Resets both flash machines so a stalled programming run stops.
                                ' Calibration then ends via Done and ReturnToIdle.
                                iProgramFlashState = enum_ProgFlashState.Idle
                                iProgramFlashWriteContentState = enum_ProgFlashWriteContentState.Idle
                                iProgramFlashWriteContentNextState = enum_ProgFlashWriteContentState.Idle

                                iADCCalibrationState = enum_ADCCalibrationState.Done
                            Case enum_ADCCalibrationState.Done
                                'calibration is Done
                                iADCCalibrationState = enum_ADCCalibrationState.ReturnToIdle

                            Case enum_ADCCalibrationState.MeasureValues
                                bDontCalibrateJustMeassureValues = True
                                lst_lADCMeassuredValues.Clear()
                                ' Reuses the calibration entry. ProcessMFUFSP001Response skips
                                ' ClearAllLists in this mode, and the capture then jumps to the
                                ' next state set below.
                                iADCCalibrationState = enum_ADCCalibrationState.ReadMFUFSP001
                                'Start filling FSP237 buffer
                                iADCCalibrationNextState = enum_ADCCalibrationState.ProcessFSP237MeassuredValues

                            Case enum_ADCCalibrationState.ProcessFSP237MeassuredValues
                                Dim sDATAREAD As String
                                Dim bDataOK As Boolean

                                bDataOK = True

                                While bDataOK
                                    If sMFU_FSP237_SWHighSpeedStream_Data.Length >= 8 Then
                                        sDATAREAD = sMFU_FSP237_SWHighSpeedStream_Data.Substring(0, 8)
                                        sMFU_FSP237_SWHighSpeedStream_Data = sMFU_FSP237_SWHighSpeedStream_Data.Substring(8, sMFU_FSP237_SWHighSpeedStream_Data.Length - 8)

                                        ' The same 24-bit sign extension as the offset step, with
                                        ' no averaging.
                                        lst_lADCMeassuredValues.Add(Convert.ToInt64(Convert.ToInt32(sDATAREAD.Substring(0, 6) + "00", 16) >> 8))
                                    Else
                                        bDataOK = False
                                    End If
                                End While

                                ' Draws histogram 4, then ends through Aborted, which leads via
                                ' Done to ReturnToIdle and the measurement end event.
                                GenerateADCCalibrationResultGraph(4)
                                iADCCalibrationState = enum_ADCCalibrationState.Aborted

                        End Select
                        ' End of the ADC Calibration Process

                    End If

                Else
                    ' Counts skipped ticks until the throttle threshold is reached.
                    iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                End If
            End If
        Catch ex As Exception
            ' An exception in a tick stops the timer while the message is open, then restarts it.
            ' The state machines keep their states and retry on the next tick.
            Me.Timer100ms.Enabled = False
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_ADCCalibration - Timer.Tick", ShowMessage.ShowMsgImage.Warning)
            Me.Timer100ms.Enabled = True
        End Try
    End Sub

End Class
End Namespace
