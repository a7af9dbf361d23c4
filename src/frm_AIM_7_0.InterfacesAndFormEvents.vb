' Exposes this module form's interlock state, name, configuration checkbox and parameter upload
' through the interfaces it implements, and initializes the form when it opens. Interlock data is
' read entry by entry from InterlocklistControl for indexes 0 to 15. On load, the USI and module
' numbers are parsed from the form's Name into strctModulePosition. Later reads, such as the
' interlock request, use that position. Handlers and the timer are started last, after the
' controls are filled, and the completion flag is set only in Shown.
Imports System.Math

Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Interface Implementation"

    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) _
        Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get

            Dim lst_AllCurrentlyPendingOrMemorizedInterlocks As New List(Of String)

            ' Sends an "RD" request for FSP004_ModuleInterlocks, addressed with the USI and module
            ' numbers parsed at load.
            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                              strctModulePosition.iUSINr, _
                                              strctModulePosition.iModuleNr, _
                                              "FSP004_ModuleInterlocks", _
                                              "")


            For i As Integer = 0 To 15

                Call InterlocklistControl.ReadInterlockDataFromInterlockList(i)

                ' An entry is listed when it is pending or memorized, that is, when either "Not"
                ' flag is False.
                If ((Not InterlocklistControl.pbInterlockNotPending) Or _
                    (Not InterlocklistControl.pbInterlockNotMemorized)) Then

                    ' Convert.ToInt32(True) gives 1, so a digit of 1 means "not". Example: i=3,
                    ' USI 1, module 2, type 5, pending and not memorized gives
                    ' "Interlock003USI01Module02Type005Pending0Memorized1Name…".
                    lst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & i.ToString("000") & _
                                                            "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                                            "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                                            "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                                            "Pending" & Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                                            "Memorized" & Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                                            "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If


            Next

            Return lst_AllCurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the interlock at this bit index is not pending.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean _
        Implements IInterlockNotPending.InterlockNotPending

        If InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit) Then
            'Interlock is not pending
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns True when the interlock at this bit index is not memorized.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean _
        Implements IInterlockNotMemorized.InterlockNotMemorized
        If InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit) Then
            'Interlock is not memorized
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Always returns 16 display names, with list index equal to interlock index.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) _
    Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get

            Dim lst_AllInterlockTexts As New List(Of String)

            For i As Integer = 0 To 15

                lst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(i))

            Next

            Return lst_AllInterlockTexts
        End Get
    End Property

    Public ReadOnly Property psModuleName As String _
        Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean _
        Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Writes interlock masks, then temperature thresholds, then DAC settings, then comparator
    ''' settings, in that order.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) _
        Implements ISendModuleConfiguration.SendModuleParameters

        WriteFSP011_InterlockMasksConfiguration()

        WriteTemperaturesThresholdSetValue()

        WriteDACSettingsIntoModule()
        WriteComparatorSettingsIntoModuleRAM()
    End Sub

#End Region

    Private Sub LoadThisForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Combined Sub for Form Controls Initialization

        'Take the Form Name to extract the position of the USI and Module
        If Me.Name.Contains("USI No.:") Then

            ' Takes the two characters right after "USI No.:" and after "Module No.:". For
            ' example, "…USI No.:03 Module No.:07" gives USI 3 and module 7. Convert.ToInt32
            ' throws if those characters are not digits.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' When the marker is missing, the user is only warned and the position stays at its
            ' prior value.
            Call ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [AIM]", ShowMessage.ShowMsgImage.Critical)
        End If

        Me.Text = Me.Name

        'Live View Init for the Environment sensor
        chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        ' Checked is set before the DAC, interlock and comparator controls are initialized, and
        ' set again below.
        chk_AddConfigurationToParameters.Checked = True

        Call FillDACMuxComboBoxesControls()

        Call InitInterlockListControl()

        Call tbo_ComparatorThresholdSetValueXn_Init()

        Call cbo_ComparatorEnableDisableXn()

        'Set the Module description

        tbo_ModuleName.Text = "AIM"

        ' All three temperature thresholds start at 70.
        tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text = "70"
        tbo_TemperaturesThresholdFPGASetValue.Text = "70"
        tbo_TemperaturesThresholdEnvironmentSetValue.Text = "70"

        chk_AddConfigurationToParameters.Checked = True

        'Init DAC Offset Limit settings
        Call mod_Functions_InitDACOffsetGainSettings(Me)

        ' Runs the name-change handler explicitly for the "AIM" name set above.
        Call tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after every control is initialized, so incoming data never
        ' finds half-built controls.
        Call AddHandlers()

        ' The timer starts last, once handlers and the module position are in place.
        Me.Timer.Enabled = True

    End Sub

    Private Sub AddHandlers()
        ' The event source keeps a reference to this form until RemoveHandlers detaches the same
        ' delegate.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        Call mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Mirrors AddHandlers and must use the same method and _handler to actually detach them.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        Call mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Shown fires after Load completes, so bFormCompletelyLoaded becomes True only once
    ''' initialization has finished.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Indicates that the Form Load has been completed
        bFormCompletelyLoaded = True

    End Sub


End Class
End Namespace
