' Gives the rest of the program access to this module's interlock state, interlock names, module
' name and the "add configuration" flag through interfaces, and sends the module's configuration
' as queued USI "WR" requests. On Load it decodes its USI and module numbers from the form name,
' runs each area's initialiser and then attaches global event handlers. On Shown it notifies the
' user controls and sets bFormCompletelyLoaded, which the INA237 handlers check before touching
' the module. A user close minimizes the form unless a global flag asks for a real close, and only
' a real close detaches the handlers.
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "plst_AllCurrentlyPendingOrMemorizedInterlocks"
    ''' <summary>
    ''' Builds a new list on every read, one entry per interlock that is pending or memorized, so an
    ''' empty list means none of the five is active.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            plst_AllCurrentlyPendingOrMemorizedInterlocks = New List(Of String)
            Dim i As Integer
            ' Queues a read request for FSP004_ModuleInterlocks on this module's USI and module
            ' position before the interlock list control is queried below.
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))
            ' Interlocks are indexed 0 to 4; ReadInterlockDataFromInterlockList loads one of them
            ' into the control's pb/pi/ps properties, which are read right after.
            For i = 0 To 4
                InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(i)
                ' The flags are "not" flags, so False means the interlock is pending or memorized.
                If InterlocklistControlVII_7_1.pbInterlockNotPending = False Or InterlocklistControlVII_7_1.pbInterlockNotMemorized = False Then
                    ' Convert.ToInt32 turns a Boolean into 0 or 1 and Math.Abs keeps the digit
                    ' unsigned. For example, interlock 3 on USI 1 module 2, type 5, pending and
                    ' not memorized, gives
                    ' "Interlock003USI01Module02Type005Pending0Memorized1Name" followed by the
                    ' displayed name.
                    plst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & i.ToString("000") &
                                                                  "USI" & Me.strctModulePosition.iUSINr.ToString("00") &
                                                                  "Module" & Me.strctModulePosition.iModuleNr.ToString("00") &
                                                                  "Type" & InterlocklistControlVII_7_1.piInterlockType.ToString("000") &
                                                                  "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotPending)).ToString("0") &
                                                                  "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotMemorized)).ToString("0") &
                                                                  "Name" & InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)

                End If
            Next i
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Passes the bit index straight to the interlock list control; True means the interlock at
    ''' that bit is not pending.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        InterlockNotPending = InterlocklistControlVII_7_1.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Same as InterlockNotPending, but for the memorized state of the given interlock bit.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        InterlockNotMemorized = InterlocklistControlVII_7_1.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

#Region "plst_AllInterlockTexts"
    ''' <summary>
    ''' Returns the displayed names of all five interlocks in index order, unfiltered, so index i in
    ''' the list matches interlock i.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            plst_AllInterlockTexts = New List(Of String)
            Dim i As Integer
            For i = 0 To 4
                plst_AllInterlockTexts.Add(InterlocklistControlVII_7_1.f_sReadInterlockTFTDisplayNameFromInterlockList(i))
            Next i
        End Get
    End Property
#End Region

#Region "psModuleName"
    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            psModuleName = tbo_ModuleName.Text
        End Get
    End Property
#End Region

#Region "pbchk_AddConfigurationToParameters"
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property
#End Region

#Region "Shared stuff"
    ''' <summary>
    ''' Writes each configuration area in a fixed order: PI temperature control (by calling the
    ''' button handler with no sender), interlock masks, ADC time base and averaging, serial
    ''' settings, DCCT correction factor, INA237 configuration and redundant DCCT settings.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        btn_SetTempContrPIConfiguration_Click(Nothing, Nothing)
        WriteFSP011_InterlockMasksConfiguration()
        UserControl_ADCCalibration_24Bits.f_SetTimeBaseANDAverageDetermination(Me, Nothing)
        UserControl_SerialCom_2x.f_WriteSerialComSettings_IntoMFU()
        WriteFSP064_CorrectionFactorConfiguration()
        WriteFSP067_INA237_cfg()

        Write_FSP083_FSP084_RedundantDCCTSettings()
    End Sub
#End Region

    ''' <summary>
    ''' One handler serves three user controls and forwards the original sender, so their requests
    ''' go through the same send path as the form's own.
    ''' </summary>
    Private Sub evt_UserControl_xxx_evt_WriteIntoUSBSendBuffer(sender As Object, e As USICommunication) Handles UserControl_DataStorage.evt_WriteIntoUSBSendBuffer, UserControl_ADCCalibration_24Bits.evt_WriteIntoUSBSendBuffer, UserControl_SerialCom_2x.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

#Region "Load Me"
    Private Sub LoadThisForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The name must contain "USI No.:" and "Module No.:", each followed by exactly two digits.
        ' For example, "USI No.:03 ... Module No.:12" gives iUSINr 3 and iModuleNr 12.
        If Me.Name.Contains("USI No.:") Then
            Me.strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            Me.strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' In this case the position numbers are left unchanged and loading continues.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADCII]", ShowMessage.ShowMsgImage.Critical)
        End If
        Me.Text = Me.Name
        SerialCom_Init()
        DataLogger_Init()
        DataStorage_Init()
        ADCCalibration_Init()
        EnvironmentData_Init()
        InterlockConfigurtion_Init()
        TemperatureControl_Init()
        Redundant_DCCT_Init()

        ' Called directly so the interlock name prefix is built with the USI and module numbers
        ' decoded above.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        ' Handlers are attached only after every initialiser has run, so global events do not
        ' reach partly set up controls.
        Call AddHandlers()

        'Enable all timers
        Me.TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' The user controls receive their Shown calls first. bFormCompletelyLoaded is set last, so
    ''' handlers that check it ignore the changes made during loading.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        UserControl_ADCCalibration_24Bits.uc_ADCCalibration_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()
        UserControl_DataStorage.uc_DataStorage_Shown()
        UserControl_SerialCom_2x.uc_SerialCom_2x_Shown()
        Me.bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'This would be the place to do something before this form closes
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' Without the global flag a user close only minimizes the form, and its handlers
                ' stay attached.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so it allows only one real close and
                ' the next close minimizes again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    ''' <summary>
    ''' Must stay paired with RemoveHandlers. Each AddHandler here needs a matching RemoveHandler
    ''' with the same method, or the global events keep calling into a closed form.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        'For common objects handlers
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        'For common objects handlers
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

#End Region

#Region "Enviromnent"
    Private Sub EnvironmentData_Init()
        chk_EnvironmentLiveView.Checked = False
        ' The handler is called explicitly because setting Checked to a value it already has does
        ' not raise CheckedChanged, and the placeholder labels still need resetting.
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        Me.chk_AddConfigurationToParameters.Checked = True
        ' Called explicitly for the same reason, so the colour, text and main-form menu colour
        ' always match the initial checked state.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' Formatted with three decimals, this shows 255.875. Then 255.875 / 0.125 = 2047, and
        ' the text stays within the limit used by the Leave check.
        Me.tbo_INA237TempSensThresholdValue.Text = (255.875).ToString("0.000") 'On power ON set maximum TempSensorDomainValue
        ' Fills the correction factor selector. Its index 0/1 decides A or B in
        ' WriteFSP064_CorrectionFactorConfiguration.
        Me.MuxCorrFactorInitAndEnterItems()

    End Sub

    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As EventArgs) Handles tbo_ModuleName.TextChanged
        ' "X0" writes the numbers in hex without padding and without a separator. For example,
        ' name "PSU", USI 10 and module 3 give the prefix "PSU A3".
        InterlocklistControlVII_7_1.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & Me.strctModulePosition.iUSINr.ToString("X0") & Me.strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Besides colour and text, this collapses the correction factor selector and tells the main
    ''' form to recolour this module's direct-access menu item to match the checkbox.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADC 24 bits Class 2 configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADC 24 bits Class 2 configuration to parameters"
        End If

        Me.mux_CorrFactorSelector.pbLiveViewEnabled = False
        Me.mux_CorrFactorSelector.chk_ExpandControl_DoWork()

        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(Me.strctModulePosition.iUSINr, Me.strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Shared by three live-view checkboxes. Each one, when unchecked, resets only its own group of
    ''' labels to placeholders so that no stale readings stay visible.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_TemperaturesLiveView.CheckedChanged, chk_EnvironmentLiveView.CheckedChanged, chk_RedundantDCCTLiveView.CheckedChanged
        Dim chk_sender = DirectCast(sender, CheckBox)
        If chk_sender.Checked Then
            chk_sender.BackColor = ProjectWideConstants.cColorLightGreen
            chk_sender.Text = "Live View Enabled"
        Else
            chk_sender.BackColor = ProjectWideConstants.cColorLightCoral
            chk_sender.Text = "Live View Disabled"
        End If

        If chk_sender.Name = "chk_EnvironmentLiveView" And Not chk_sender.Checked Then
            Me.lbl_TabEnvironment_SelectedCorrFactor.Text = "- - -"
            Me.lbl_INA237TempSensorMeasValue.Text = "- - -"
            Me.lbl_INA237TempSensorMeasAlarm.BackColor = Color.Beige
            Me.lbl_Environment_InputVoltagePosUnfiltered.Text = "- - -"
            Me.lbl_Environment_InputValuePosFiltered.Text = "- - -"
            Me.lbl_Environment_InputValueNegUnfiltered.Text = "- - -"
            Me.lbl_Environment_InputValueNegFiltered.Text = "- - -"
            Me.lbl_Environment_ThresholdPosUnfiltered.Text = "- - -"
            Me.lbl_Environment_ThresholdPosFiltered.Text = "- - -"
            Me.lbl_Environment_ThresholdNegUnfiltered.Text = "- - -"
            Me.lbl_Environment_ThresholdNegFiltered.Text = "- - -"
            Me.lbl_TabEnvironmentADCTemperatureValue.Text = "- - -"
            Me.lbl_DCCTSerialNumberRead.Text = "- - -"
            Me.lbl_DCCTSerialNumberRead.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_DCCTTemperature.Text = "- - -"
            Me.lbl_TabEnvironmentADCTemperatureValue.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_Environment_ActualValueADC.Text = "- - -"
            Me.lbl_ModuleSerialNumber.Text = "- - -"
            Me.lbl_Errors.Text = "- - -"
            Me.lbl_Warnings.Text = "- - -"
            Me.lbl_USIInHighspeed.Text = "- - -"
            Me.lbl_Interlocks.Text = "- - -"
            Me.lbl_ModuleReady.Text = "- - -"
            Me.lbl_CheckSum.Text = "- - -"
            Me.lbl_Parameters.Text = "- - -"
            Me.lbl_Errors.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_Warnings.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_USIInHighspeed.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_Interlocks.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_ModuleReady.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_CheckSum.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
            Me.lbl_Parameters.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
        End If

        If chk_sender.Name = "chk_TemperaturesLiveView" And Not chk_sender.Checked Then
            Me.lbl_TempControl_SetValue.Text = " - - - "
            Me.lbl_TempControl_ActValue.Text = " - - - "
            Me.lbl_TempControl_Difference.Text = " - - - "
            Me.lbl_TempControl_PI_Controller_P_Part.Text = " - - - "
            Me.lbl_TempControl_PI_Controller_I_Part.Text = " - - - "
            Me.lbl_TempControl_PI_Controller_PI_Part.Text = " - - - "
        End If

        If chk_sender.Name = "chk_RedundantDCCTLiveView" And Not chk_sender.Checked Then
            ' Turning off redundant DCCT live view also clears the radio button together with the
            ' delta label.
            rdo_RedundantDCCT.Checked = False
            Me.lbl_DeltaAct.Text = "- - -"
        End If
    End Sub

    ''' <summary>
    ''' Item order matters: index 0 is factor A and index 1 is factor B.
    ''' </summary>
    Private Sub MuxCorrFactorInitAndEnterItems()
        mux_CorrFactorSelector.pcboMuxItems.Clear()
        mux_CorrFactorSelector.pcboMuxItems.Add("Act value A factor")
        mux_CorrFactorSelector.pcboMuxItems.Add("Act value B factor")

        mux_CorrFactorSelector.piMuxSelectedIndex = 0
        mux_CorrFactorSelector.pbExpandControlButtonVisible = True
        mux_CorrFactorSelector.pbchk_ExpandControl = False
        mux_CorrFactorSelector.pbInvertedOutputCheckBoxVisible = False


        mux_CorrFactorSelector.psControlName = "Correction Factor"
        mux_CorrFactorSelector.psToolTip = "Select which correction factor (A or B) has to be used. For more information about the correction factor values,please check MFU PSU Data tab."
        'Change background color of control to make sure that content of the control is not shown as modified
        mux_CorrFactorSelector.ChangeAllFieldBackColorsToUnchangedFieldContent()
    End Sub

    ''' <summary>
    ''' Converts the factor to fixed point with 24 fractional bits. For example, 1.0 gives 16777216
    ''' (hex 1000000) and 0.5 gives 8388608. CType rounds any remainder to the nearest Long.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long

        Return CType((DCCT_Factor * 2 ^ 24), Long)
    End Function

    Private Sub WriteFSP064_CorrectionFactorConfiguration()
        ' Index 0 sends factor A. Any other index sends factor B. Both factors are read from
        ' project-wide strings, not from this form.
        If mux_CorrFactorSelector.piMuxSelectedIndex = 0 Then
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                      Me.strctModulePosition.iUSINr,
                                                      Me.strctModulePosition.iModuleNr,
                                                      "FSP064_DCCT_CorrectionFactor",
                                                      mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(ProjectWideVariables.sCorrectionFactor_A)), 8)))
        Else
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                      Me.strctModulePosition.iUSINr,
                                                      Me.strctModulePosition.iModuleNr,
                                                      "FSP064_DCCT_CorrectionFactor",
                                                      mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(ProjectWideVariables.sCorrectionFactor_B)), 8)))
        End If
    End Sub

    Private Sub btn_MigrateReadDCCTSNIntoExpectedSN_Click(sender As Object, e As EventArgs) Handles btn_MigrateReadDCCTSNIntoExpectedSN.Click
        ' Copies whatever text the read serial number label currently shows into the expected
        ' serial number box.
        tbo_DCCTSerialNumberExpected.Text = lbl_DCCTSerialNumberRead.Text
    End Sub

    '------------------------------------
    'INA237 Temperature Sensor
    '------------------------------------
    Private Sub btn_INA237TempSensSetThreshold_Click(sender As Object, e As EventArgs) Handles btn_INA237TempSensSetThreshold.Click
        WriteFSP067_INA237_cfg()
    End Sub

    ''' <summary>
    ''' Sends FSP067 twice. The first write carries the threshold together with the position 16 and
    ''' 20 flags set. The second write carries the same threshold with position 16 taken from the
    ''' enable checkbox and position 20 cleared.
    ''' </summary>
    Private Sub WriteFSP067_INA237_cfg()
        Dim dTempSensDomainValue As Double

        dTempSensDomainValue = Convert.ToDouble(tbo_INA237TempSensThresholdValue.Text)
        ' Temperature is in steps of 0.125. For example, 255.875 / 0.125 = 2047.
        dTempSensDomainValue = dTempSensDomainValue / 0.125 'Convert TempVoltage to TempSensorDomainValue
        ' Convert.ToInt32 rounds halves to even, so a threshold of 0.0625 gives 0.
        Dim iTempSensTempData As Integer = Convert.ToInt32(dTempSensDomainValue) 'convert to INT 
        ' The threshold value occupies the bits above the low four. For example, 2047 << 4 =
        ' 32752, hex 7FF0.
        iTempSensTempData = iTempSensTempData << 4
        iTempSensTempData = iTempSensTempData Or Convert.ToInt32(mod_Functions_GenerateBitValue(16, True))
        iTempSensTempData = iTempSensTempData Or Convert.ToInt32(mod_Functions_GenerateBitValue(20, True))
        Dim sTemp As String = iTempSensTempData.ToString("X")
        ' Padding ensures at least six hex digits, so small thresholds still produce a six-digit
        ' field.
        sTemp = sTemp.PadLeft(6, "0"c)
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                   Me.strctModulePosition.iUSINr,
                                                                   Me.strctModulePosition.iModuleNr,
                                                                   "FSP067_INA237_cfg",
                                                                   sTemp))
        ' Clears position 16 before OR-ing in the checkbox state. Without the clear, a disabled
        ' sensor would keep the bit set by the first write.
        iTempSensTempData = iTempSensTempData And Not Convert.ToInt32(mod_Functions_GenerateBitValue(16, True))  ' make the temp bit pos 16 = 0
        iTempSensTempData = iTempSensTempData Or Convert.ToInt32(mod_Functions_GenerateBitValue(16, chk_INA237TempSensEnable.Checked))
        iTempSensTempData = iTempSensTempData And Not Convert.ToInt32(mod_Functions_GenerateBitValue(20, True))
        sTemp = iTempSensTempData.ToString("X")
        sTemp = sTemp.PadLeft(6, "0"c)
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                   Me.strctModulePosition.iUSINr,
                                                                   Me.strctModulePosition.iModuleNr,
                                                                   "FSP067_INA237_cfg",
                                                                   sTemp))
    End Sub

    Private Sub chk_INA237TempSensEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chk_INA237TempSensEnable.CheckedChanged
        ' Only after loading. The handler records that the checkbox changed and requests the
        ' current FSP067 value instead of writing a new one straight away.
        If (Me.bFormCompletelyLoaded) Then
            Me.bchk_INA237TempSensEnableCheckedChanged = True
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                   Me.strctModulePosition.iUSINr,
                                                                   Me.strctModulePosition.iModuleNr,
                                                                   "FSP067_INA237_cfg",
                                                                   ""))

        End If
    End Sub

    ''' <summary>
    ''' Takes the register value as a hex string and changes only position 16 to match the checkbox.
    ''' Every other bit, including position 20, is written back as read.
    ''' </summary>
    Private Sub chk_INA237TempSensEnable_Modify(ByVal s As String)
        ' Throws if s is not valid hex or does not fit in an Int32.
        Dim iTempSensTempData As Integer = Convert.ToInt32(s, 16) 'convert to INT 
        iTempSensTempData = iTempSensTempData And Not Convert.ToInt32(mod_Functions_GenerateBitValue(16, True))  ' make the temp bit pos 16 = 0
        iTempSensTempData = iTempSensTempData Or Convert.ToInt32(mod_Functions_GenerateBitValue(16, chk_INA237TempSensEnable.Checked))
        Dim sTemp As String = iTempSensTempData.ToString("X")
        sTemp = sTemp.PadLeft(6, "0"c)
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                   Me.strctModulePosition.iUSINr,
                                                                   Me.strctModulePosition.iModuleNr,
                                                                   "FSP067_INA237_cfg",
                                                                   sTemp))
        ' When the sensor is disabled, its reading and alarm colour are reset so that no old
        ' measurement remains on screen.
        If Not chk_INA237TempSensEnable.Checked Then
            Me.lbl_INA237TempSensorMeasValue.Text = "- - -"
            Me.lbl_INA237TempSensorMeasAlarm.BackColor = Color.Beige
        End If

    End Sub

    ''' <summary>
    ''' Runs on Leave, not on every keystroke. The first four characters of the control name are
    ''' dropped ("tbo_"), leaving "INA237TempSensThresholdValue" for the message text.
    ''' </summary>
    Private Sub tbo_INA237TempSensThresholdValue_TextChanged(sender As Object, e As EventArgs) Handles tbo_INA237TempSensThresholdValue.Leave
        Dim Name = mod_Functions_StringRight(tbo_INA237TempSensThresholdValue.Name, tbo_INA237TempSensThresholdValue.Name.Length - 4)
        If Me.bFormCompletelyLoaded Then
            ' The text is checked and rewritten with limits 255.875 and 0.0 and format "0.000",
            ' matching the value set at startup and the 0.125 scaling in WriteFSP067_INA237_cfg.
            tbo_INA237TempSensThresholdValue.Text = mod_Strings_CheckAndFormatValue(tbo_INA237TempSensThresholdValue.Text, 255.875, 0.0, "The " & Name & " must not", "C°", "0.000", Name, False)
        End If
    End Sub

    ''' <summary>
    ''' Called from Load between the ADC calibration and temperature control initialisers.
    ''' </summary>
    Private Sub InterlockConfigurtion_Init()
        'interlocklist control initialisation
        InitInterlockListControl()
    End Sub

#End Region

End Class
End Namespace
