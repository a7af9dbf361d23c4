' Implements the interfaces through which other parts of the program read this ADCII module form's
' interlock states and names, its module name and its "add configuration" checkbox, and make it
' send its configuration. It also runs the form's load, shown and closing events. On load, the USI
' and module numbers are parsed from the form name into strctModulePosition. Every later request
' to the shared USB send buffer addresses the module through those numbers. Closing by the user
' only minimizes the form unless a global flag asks for a real close, and only that real close
' unregisters the shared event handlers.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    'required to read the status if the interlocks are pending or memorized.
    Implements Iplst_AllInterlockTexts
    'required to read the interlock display names from InterlocklistControl.
    Implements IpsModuleName
    'required to access the module name textbox from outside.
    Implements Ichk_AddConfigurationToParameters
    'required to access the checkbox to decide if configuration should be added to parameter list.
    Implements ISendModuleConfiguration
    'required to send module parameters from UC_DataLogger.


#Region "    'shared subs and functions"
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            ' Only interlocks with a cleared flag are added, so the list is empty when all five
            ' are inactive.
            Dim returnList As New List(Of String)

            ' This only queues a read of the interlock FSP. The loop below reads whatever
            ' InterlocklistControl currently holds, not the reply to this request.
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
            ' Interlock indices 0 to 4, five in all.
            For i As Integer = 0 To 4
                InterlocklistControl.ReadInterlockDataFromInterlockList(i)
                'only add active interlocks to the list. Inactive interlocks are default values, which would occur in order to decrease performance.
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then
                    ' Example: index 2, USI 3, module 5, type 7, not pending True, not memorized
                    ' False gives "Interlock002USI03Module05Type007Pending1Memorized0Name" plus
                    ' the display name. Math.Abs keeps the flag digit at 0 or 1.
                    returnList.Add("Interlock" & i.ToString("000") & _
                                   "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                   "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                   "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                   "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                   "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                   "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next

            Return returnList
        End Get
    End Property
    ''' <summary>
    ''' Delegates to InterlocklistControl for one interlock index. No range check is made here.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function
    ''' <summary>
    ''' Always returns five entries, one display name per interlock index 0 to 4, including inactive
    ''' ones.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim returnList As New List(Of String)
            For i As Integer = 0 To 4
                returnList.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(i))
            Next
            Return returnList
        End Get
    End Property
    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Sends, in this order, the PI controller settings, the interlock masks and the ADC averaging
    ''' settings.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Reuses the write button handler. It ignores sender and e, so passing Nothing is enough
        ' to queue its four FSP writes.
        btn_SetTempContrPIConfiguration_Click(Nothing, Nothing)

        WriteFSP011_InterlockMasksConfiguration()

        UserControl_ADCCalibration.f_SetAverageDeterminationSettings(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Forwards requests raised by the ADC calibration control into the same shared send buffer
    ''' that the form itself uses, unchanged.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub
#End Region

#Region " 'form events"
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

#Region " 'extract USI/module numbers from form name"
        ' Two characters are taken after each marker. For example, a name containing "USI No.:03"
        ' and "Module No.:05" gives USI 3 and module 5. Only the USI marker is checked before
        ' parsing. Without it, an error message is shown and loading continues with
        ' strctModulePosition unchanged.
        If Me.Name.Contains("USI No.:") Then
            'get USI number from formname.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            'show message to user.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADCII]", ShowMessage.ShowMsgImage.Msg_Error)
        End If
#End Region

        ' The window title shows the same string that carried the position.
        Me.Text = Me.Name

#Region " 'init some checkboxes, so controls will not be enabled"
        ' The handler is called directly after each assignment because CheckedChanged is not
        ' raised when Checked already has that value. The direct call makes the colors, texts and
        ' placeholder labels match the state in every case.
        chk_TemperaturesLiveView.Checked = False
        chk_LiveView_CheckedChanged(chk_TemperaturesLiveView, Nothing)
        chk_EnvironmentLiveView.Checked = False
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        chk_AddConfigurationToParameters.Checked = True
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)
#End Region

#Region " 'init user control ADCCalibration"
        ' Must run after the name decoding above, since the control addresses its own requests
        ' with these numbers.
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr

        ' FSP names the calibration control uses when it builds its read and write requests.
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"

        ' Manual calibration starts switched off.
        UserControl_ADCCalibration.pchk_CalibrateManually = False
#End Region


        DataLogger_Init()

        InitInterlockListControl()

        InitPIController()
        InitGraph()

        ' Called once by hand so the interlock name prefix uses the USI and module numbers decoded
        ' above, even if the textbox text never changes.
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)

        ' Handlers for the shared events are registered only after all initialisation above. Data
        ' forwarded to this form then meets initialised controls.
        AddHandlers()

        ' The periodic timer is started last.
        TimerXXXms.Enabled = True
    End Sub
    ''' <summary>
    ''' Must stay symmetric with RemoveHandlers. Anything added here and not removed there keeps
    ''' this form attached to the shared events after it is really closed.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions.mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions.mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
    ''' <summary>
    ''' Shown is raised once, at the first display. The loaded flag is set only after both user
    ''' controls have refreshed their graphs.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown

        'refresh graphs.
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()

        bFormCompletelyLoaded = True
    End Sub
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The application-exit, task-manager and shutdown cases do nothing. The close proceeds and
        ' RemoveHandlers is not called on those paths.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'used when closing the whole application.

            Case CloseReason.TaskManagerClosing
                'used when closing the whole application.

            Case CloseReason.UserClosing
                'user wants to close this form, so we just minimize it.
                If Not mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    ' Cancelling keeps the form and its event handlers alive, so it can be
                    ' restored later with its state intact.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The global flag is cleared after every user close. The next user close minimizes
                ' again unless the flag is set anew.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown
                'used when closing the whole application.

        End Select
    End Sub
#End Region

#Region " 'module name"
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' Prefix is the module name, a space, then USI and module number in hexadecimal without
        ' padding or separator. For example, name "ADC", USI 10 and module 3 give "ADC A3".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub
    ''' <summary>
    ''' Besides recoloring the checkbox, reports its state to the main form, which recolors that
    ''' module's direct-access tool strip item.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADCII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADCII configuration to parameters"
        End If

        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub
#End Region

#Region " 'LiveView"
    ''' <summary>
    ''' Shared by both live view checkboxes, which are told apart by their Name strings. Renaming
    ''' either control stops its labels from being reset.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_TemperaturesLiveView.CheckedChanged
        Dim chk_LiveView_Control As CheckBox = sender

        'change frontcolor if checkstate changed.
        If chk_LiveView_Control.Checked = True Then
            chk_LiveView_Control.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_LiveView_Control.Text = "Live View Enabled"
        Else
            chk_LiveView_Control.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_LiveView_Control.Text = "Live View Disabled"
        End If

        ' Unchecking resets the displayed values to placeholders so stale readings are not shown.
        ' Temperature labels only get their text reset.
        If chk_LiveView_Control.Name = "chk_TemperaturesLiveView" And chk_LiveView_Control.Checked = False Then
            lbl_TempControl_SetValue.Text = " - - - "
            lbl_TempControl_ActValue.Text = " - - - "
            lbl_TempControlDifferenceInC.Text = " - - - "
            lbl_TempControlDifferenceInV.Text = " - - - "
            lbl_TempControl_PI_Controller_P_Part.Text = " - - - "
            lbl_TempControl_PI_Controller_I_Part.Text = " - - - "
            lbl_TempControl_PI_Controller_PI_Part.Text = " - - - "
        End If

        ' Environment labels also get their background colors reset. The voltage labels go to
        ' white and the temperature and status labels to light grey.
        If chk_LiveView_Control.Name = "chk_EnvironmentLiveView" And chk_LiveView_Control.Checked = False Then
            lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos12_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerNeg12_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = Color.White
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

    End Sub
#End Region

#Region " 'PI Control"
    ''' <summary>
    ''' Invalidate forces the control to redraw after the property changes.
    ''' </summary>
    Private Sub InitPIController()
        With PiControllerControl
            .psControlName = "PI controller"
            .pbP2PartSupported = False
            .pbchk_ExpertMode_Visible = False
            .pbStaticValueOutComparatorEnable = False
            .BorderStyle = BorderStyle.None
            .Invalidate()
        End With
    End Sub
#Region " 'frmTECII/frmTC/frmTCII"
    Private Sub btn_SetTempContrPIConfiguration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SetTempContrPIConfiguration.Click
        ' The set value text is parsed with CDbl, which raises an exception if it is not a number.
        ' It is divided by 23.181818181818183 before conversion, and the remaining arguments are
        ' passed to the converter as they stand. The four writes are queued in this order: set
        ' value, limits, PI settings, comparator limits.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert.mod_Convert_DoubleToHexString(CDbl(tbo_SetValue_A.Text) / 23.181818181818183, 6, 11, -11, 32, 22 / 4294967296L))
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl.f_sPI_ControllerUoLimits)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", PiControllerControl.f_sPI_ControllerSettings)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds)
    End Sub
    ''' <summary>
    ''' Queues read requests for the same four FSPs in the same order as the write button. Their
    ''' replies are not handled here.
    ''' </summary>
    Private Sub btn_ReadTempContrPIConfiguration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ReadTempContrPIConfiguration.Click
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", "")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", "")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", "")
    End Sub
#End Region
#End Region


End Class
End Namespace
