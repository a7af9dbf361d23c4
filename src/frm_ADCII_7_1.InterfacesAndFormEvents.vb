' Provides one ADCII module form's interlock state, module name and "add configuration" choice to
' the rest of the program through small interfaces, and handles the form's load, first show and
' closing. On load the form reads its USI and module numbers out of its own Name. It then passes
' those numbers and the FSP parameter names to its embedded user controls, runs the helper
' initialisers and starts the temperature timer. strctModulePosition is read by most members here
' and is filled in the load handler, so the module numbers they report only make sense after load.
' When the user closes the form, it is normally minimised instead.
#Region "Imports"

Imports ACU_Controls
Imports System.Windows.Forms.DataVisualization.Charting
Imports Power_Config_Advanced.mod_Constants
Imports System.ComponentModel

#End Region 'Imports

Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
        IInterlockNotPending,
        IInterlockNotMemorized,
        Iplst_AllInterlockTexts,
        IpsModuleName,
        Ichk_AddConfigurationToParameters,
        ISendModuleConfiguration

#Region "Controls"

#End Region 'Controls

#Region "PublicInterface"

    ''' <summary>
    ''' Queues a read request for FSP004_ModuleInterlocks, then walks interlock slots 0 to 4 and
    ''' returns one encoded string per active interlock. For example, slot 2 on USI 1, module 3,
    ''' type 7, not pending True, not memorized False, name X gives
    ''' "Interlock002USI01Module03Type007Pending1Memorized0NameX". The digits after Pending and
    ''' Memorized carry the NotPending and NotMemorized flags, with 1 for True.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst_Interlocks As New List(Of String)()

            'request all interlocks first
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            For iInterlock As Integer = 0 To 4
                InterlocklistControl.ReadInterlockDataFromInterlockList(iInterlock)
                ' Or evaluates both flags. A slot is listed when either flag is False, meaning it
                ' is pending or memorized. If every slot is clear, the result is an empty list.
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then
                    lst_Interlocks.Add("Interlock" & iInterlock.ToString("000") _
                                    & "USI" & strctModulePosition.iUSINr.ToString("00") _
                                    & "Module" & strctModulePosition.iModuleNr.ToString("00") _
                                    & "Type" & InterlocklistControl.piInterlockType.ToString("000") _
                                    & "Pending" & Math.Abs(System.Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") _
                                    & "Memorized" & Math.Abs(System.Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") _
                                    & "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next

            Return lst_Interlocks
        End Get
    End Property

    ''' <summary>
    ''' Looks up one interlock bit directly in the list control, without the read request the list
    ''' property sends.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Always returns five names in slot order, so the list index equals the interlock bit. Slots
    ''' that are not active are included.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lstAllCurrentlyDisplayedInterlocks As New List(Of String)

            For iInterlockBit As Integer = 0 To 4
                lstAllCurrentlyDisplayedInterlocks.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockBit))
            Next

            Return lstAllCurrentlyDisplayedInterlocks
        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return Me.tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return Me.chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Replays the PI configuration button handler with no sender, then writes the interlock masks,
    ''' ADC averaging settings, correction factors and USI2RAM bridge data, in that order.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        btn_SetTempContrPIConfiguration_Click(Nothing, Nothing)
        WriteFSP011_InterlockMasksConfiguration()
        UserControl_ADCCalibration.f_SetAverageDeterminationSettings(Me, Nothing)
        WriteFSP064_CorrectionFactorConfiguration()
        UserControl_USI2RAM_Bridge.WriteFSPxxx_USI2RAM_Bridge_Data()
    End Sub

#End Region 'PublicInterface

#Region "Privates"

#Region "FormEventHandling"

#Region "Form Events"

    ''' <summary>
    ''' A single handler serves the send requests of both user controls and passes their fields
    ''' unchanged into the shared USB send buffer.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer, UserControl_USI2RAM_Bridge.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub

    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The USI2RAM tab is removed from view, but the bridge control is still configured below
        ' and written by SendModuleParameters.
        Me.ADCTabControl.TabPages.RemoveByKey("TabUSI2RAM")

        ''get module location from form name
        If Me.Name.Contains("USI No.:") = True Then
            ' Expects a Name containing "USI No.:" and "Module No.:", each followed by two decimal
            ' characters. For example, "USI No.:03" gives USI 3.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure the module position is left unchanged and loading continues, so later
            ' steps use whatever strctModulePosition already holds.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADCII]", ShowMessage.ShowMsgImage.Error)
        End If

        ''initialize window title
        Me.Text = Me.Name

        ''initialize environment liveview
        Me.chk_TemperaturesLiveView.Checked = False
        ' Setting Checked to a value it already has raises no CheckedChanged event, so the handler
        ' is called directly to apply the initial state.
        chk_LiveView_CheckedChanged(Me.chk_TemperaturesLiveView, Nothing)

        Me.chk_EnvironmentLiveView.Checked = False
        chk_LiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        ''initialize add current configuration to parameters
        Me.chk_AddConfigurationToParameters.Checked = True
        ' Called directly for the same reason, so the colour, text, mux state and main-form menu
        ' colour match the checkbox from the start.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' Must follow the name parsing, because the calibration control addresses its FSP requests
        ' with these numbers.
        Me.UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        Me.UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr

        ' The calibration control is told which FSP parameter names to use for image status,
        ' generator, configuration, gain, offset and result.
        Me.UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        Me.UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"

        Me.UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        Me.UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        Me.UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        Me.UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"

        Me.UserControl_ADCCalibration.pchk_CalibrateManually = False

        Me.UserControl_USI2RAM_Bridge.piParentUSINr = strctModulePosition.iUSINr
        Me.UserControl_USI2RAM_Bridge.piParentModuleNr = strctModulePosition.iModuleNr
        Me.UserControl_USI2RAM_Bridge.psFSPXXX_USI2RAM = "FSP078_USI2RAM_Bridge"


        ' Subsystems are initialised before the interlock prefix is set, event handlers are
        ' attached and the timer is started.
        DataLogger_Init()

        InitInterlockListControl()

        InitPIController()

        InitGraph()

        MuxCorrFactorInitAndEnterItems()

        ' Sets the interlock name prefix once, now that the module position is known.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached late, so forwarded FSP data and data-logger requests only reach a
        ' fully initialised form.
        AddHandlers()

        'start temperature updates
        TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on the first display. bFormCompletelyLoaded is set only after the user controls' shown
    ''' routines have run.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        UserControl_DataLogger.uc_DataLogger_Shown()

        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only UserClosing is acted on; the other close reasons fall through and let the form close.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'check CloseReason and Cancel closing if appropiate
        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                'cancel closing if it should not really close
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    'If not, cancel closing and minimize it
                    e.Cancel = True
                    ' The form stays alive and keeps its event subscriptions while minimised.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Handlers are removed only when the form really closes, so the shared events
                    ' stop calling into a disposed form.
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close attempt, so the next close minimises
                ' again unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown

        End Select

    End Sub

#End Region 'Form Events

    ''' <summary>
    ''' Subscribes to module-wide events. RemoveHandlers must unsubscribe exactly the same
    ''' delegates.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

#Region "UserControlHandling"

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' Builds the prefix from the module name, a space, and the USI and module numbers in hex
        ' with no padding. For example, "Pump" with USI 10 and module 3 gives "Pump A3".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub


    ''' <summary>
    ''' Updates the checkbox colour and text. It then disables live view on the correction-factor
    ''' selector, reruns its expand routine and has the main form recolour this module's
    ''' direct-access menu item.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADCII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADCII configuration to parameters"
        End If
        mux_CorrFactorSelector.pbLiveViewEnabled = False
        mux_CorrFactorSelector.chk_ExpandControl_DoWork()
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

#End Region 'UserControlHandling

#End Region 'FormEventHandling

#Region "Declaration"

#End Region 'Declaration

#End Region 'Privates

End Class
End Namespace
