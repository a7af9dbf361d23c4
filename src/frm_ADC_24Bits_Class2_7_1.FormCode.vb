Imports ZedGraph
Imports ACU_Controls
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_1
    Inherits System.Windows.Forms.Form

#Region "The form's own code (after frm_ADC_24Bits_Class2_7_2, without its DCCT serial number part)"
    '''In this structure the values delivered by the ADC are stored
    Public Structure strct_TemperatureValues
        Public dTemperature As Double
        Public dControllerP As Double
        Public dControllerI As Double
        Public dControllerPI As Double
    End Structure

    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            plst_AllCurrentlyPendingOrMemorizedInterlocks = New List(Of String)
            Dim i As Integer
            ' The read request is issued first. The entries are then built from what the interlock
            ' list control holds at that moment.
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))
            ' Five interlocks, 0 to 4. plst_AllInterlockTexts must use the same range.
            For i = 0 To 4
                ' This call loads the piInterlockType, pb... and ps... properties used below for
                ' interlock i. It must run before they are read.
                InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(i)
                ' An entry is added only when the interlock is pending or memorized. When neither
                ' holds, the list is empty.
                If InterlocklistControlVII_7_1.pbInterlockNotPending = False Or InterlocklistControlVII_7_1.pbInterlockNotMemorized = False Then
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

    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        InterlockNotPending = InterlocklistControlVII_7_1.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        InterlockNotMemorized = InterlocklistControlVII_7_1.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            plst_AllInterlockTexts = New List(Of String)
            Dim i As Integer
            For i = 0 To 4
                plst_AllInterlockTexts.Add(InterlocklistControlVII_7_1.f_sReadInterlockTFTDisplayNameFromInterlockList(i))
            Next i
        End Get
    End Property

    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            psModuleName = tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Button and control handlers are invoked here with Nothing arguments, so they must not
        ' read sender or e. The writes are queued in this order.
        btn_SetTempContrPIConfiguration_Click(Nothing, Nothing)
        WriteFSP011_InterlockMasksConfiguration()
        UserControl_ADCCalibration_24Bits.f_SetTimeBaseANDAverageDetermination(Me, Nothing)
        UserControl_SerialCom_2x.f_WriteSerialComSettings_IntoMFU()
        WriteFSP064_CorrectionFactorConfiguration()
        WriteFSP067_INA237_cfg()

        Write_FSP083_FSP084_RedundantDCCTSettings()
    End Sub

    ''' <summary>
    ''' Send requests from the child controls go into the same buffer as this form's own requests.
    ''' </summary>
    Private Sub evt_UserControl_xxx_evt_WriteIntoUSBSendBuffer(sender As Object, e As USICommunication) Handles UserControl_DataStorage.evt_WriteIntoUSBSendBuffer, UserControl_ADCCalibration_24Bits.evt_WriteIntoUSBSendBuffer, UserControl_SerialCom_2x.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

    Private Sub LoadThisForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Me.Name.Contains("USI No.:") Then
            ' The form name must hold "USI No.:" and "Module No.:", each followed by exactly two
            ' digits. Example: "USI No.:03 Module No.:12" gives USI 3, module 12. If "USI No.:" is
            ' absent, both numbers stay 0 and loading still continues.
            Me.strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            Me.strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADCII]", ShowMessage.ShowMsgImage.Critical)
        End If
        ' The init steps below run only after the module position is set.
        ' chk_AddConfigurationToParameters_CheckedChanged passes that position to frm_Main, and
        ' the interlock name prefix uses it.
        Me.Text = Me.Name
        SerialCom_Init()
        DataLogger_Init()
        DataStorage_Init()
        ADCCalibration_Init()
        EnvironmentData_Init()
        InterlockConfigurtion_Init()
        TemperatureControl_Init()
        Redundant_DCCT_Init()

        ' Called directly so the interlock name prefix is built with the decoded position even
        ' when the name text never changes.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        ' Handlers are attached and the timer is started only after all init steps are done.
        Call AddHandlers()

        'Enable all timers
        Me.TimerXXXms.Enabled = True
    End Sub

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
                ' A user close only minimizes the form, unless the global flag is set. The flag is
                ' reset after every user close, so each real close needs it set again.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Handlers are removed only on a real user close. The other close reasons
                    ' leave them attached.
                    RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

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

    Private Sub EnvironmentData_Init()
        chk_EnvironmentLiveView.Checked = False
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        Me.chk_AddConfigurationToParameters.Checked = True
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' Formatted with three decimals, this shows 255.875. Then 255.875 / 0.125 = 2047, and
        ' the text stays within the limit used by the Leave check.
        Me.tbo_INA237TempSensThresholdValue.Text = (255.875).ToString("0.000") 'On power ON set maximum TempSensorDomainValue
        Me.MuxCorrFactorInitAndEnterItems()

    End Sub

    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As EventArgs) Handles tbo_ModuleName.TextChanged
        ' The position is appended in hex. Example: name "PSU", USI 1, module 12 gives "PSU 1C".
        InterlocklistControlVII_7_1.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & Me.strctModulePosition.iUSINr.ToString("X0") & Me.strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADC 24 bits Class 2 configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADC 24 bits Class 2 configuration to parameters"
        End If

        ' Every change of this checkbox turns off the mux live view and refreshes its expand
        ' state. It also updates the matching item colour in frm_Main.
        Me.mux_CorrFactorSelector.pbLiveViewEnabled = False
        Me.mux_CorrFactorSelector.chk_ExpandControl_DoWork()

        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(Me.strctModulePosition.iUSINr, Me.strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    Private Sub chk_LiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_TemperaturesLiveView.CheckedChanged, chk_EnvironmentLiveView.CheckedChanged, chk_RedundantDCCTLiveView.CheckedChanged
        ' One handler serves three checkboxes and tells them apart by Name. Renaming a checkbox
        ' stops its labels from being reset. The sender must be a CheckBox.
        Dim chk_sender = DirectCast(sender, CheckBox)
        If chk_sender.Checked Then
            chk_sender.BackColor = ProjectWideConstants.cColorLightGreen
            chk_sender.Text = "Live View Enabled"
        Else
            chk_sender.BackColor = ProjectWideConstants.cColorLightCoral
            chk_sender.Text = "Live View Disabled"
        End If

        ' Unchecking environment live view puts placeholders in every environment and status label
        ' so stale values are not shown.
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
            ' Unchecking redundant DCCT live view clears rdo_RedundantDCCT and puts a placeholder
            ' in lbl_DeltaAct.
            rdo_RedundantDCCT.Checked = False
            Me.lbl_DeltaAct.Text = "- - -"
        End If
    End Sub

    Private Sub MuxCorrFactorInitAndEnterItems()
        mux_CorrFactorSelector.pcboMuxItems.Clear()
        ' Item order is fixed: index 0 is A and index 1 is B.
        ' WriteFSP064_CorrectionFactorConfiguration depends on it.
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

    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long

        ' Fixed point with 24 fractional bits, sent as 8 hex digits. Example: 1.0 gives 16777216 =
        ' &H01000000, and 1.5 gives 25165824 = &H01800000. CType rounds halves to even.
        Return CType((DCCT_Factor * 2 ^ 24), Long)
    End Function

    Private Sub WriteFSP064_CorrectionFactorConfiguration()
        ' Index 0 selects factor A, and any other index selects factor B. This relies on the item
        ' order set in MuxCorrFactorInitAndEnterItems.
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

    Private Sub btn_INA237TempSensSetThreshold_Click(sender As Object, e As EventArgs) Handles btn_INA237TempSensSetThreshold.Click
        WriteFSP067_INA237_cfg()
    End Sub

    Private Sub WriteFSP067_INA237_cfg()
        Dim dTempSensDomainValue As Double

        dTempSensDomainValue = Convert.ToDouble(tbo_INA237TempSensThresholdValue.Text)
        ' The threshold is entered in °C and one sensor step is 0.125 °C. Example: 255.875 / 0.125
        ' = 2047, and 2047 << 4 = 32752 = &H7FF0. Convert.ToInt32 rounds halves to even, so 0.0625
        ' °C gives 0.5 and then 0. Text that does not parse in the current culture throws here.
        dTempSensDomainValue = dTempSensDomainValue / 0.125 'Convert TempVoltage to TempSensorDomainValue
        Dim iTempSensTempData As Integer = Convert.ToInt32(dTempSensDomainValue) 'convert to INT 
        iTempSensTempData = iTempSensTempData << 4
        iTempSensTempData = iTempSensTempData Or Convert.ToInt32(mod_Functions_GenerateBitValue(16, True))
        iTempSensTempData = iTempSensTempData Or Convert.ToInt32(mod_Functions_GenerateBitValue(20, True))
        Dim sTemp As String = iTempSensTempData.ToString("X")
        sTemp = sTemp.PadLeft(6, "0"c)
        ' The first write carries the threshold with the bit 16 and bit 20 flags both set. The
        ' second write below sends the same threshold with bit 20 cleared and bit 16 taken from
        ' the enable checkbox. The module receives the writes in this order, so swapping them
        ' changes the state the module is left in.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR",
                                                                   Me.strctModulePosition.iUSINr,
                                                                   Me.strctModulePosition.iModuleNr,
                                                                   "FSP067_INA237_cfg",
                                                                   sTemp))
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
        ' bFormCompletelyLoaded becomes True only in the Shown handler. Checkbox changes made
        ' during init therefore send nothing to the module.
        If (Me.bFormCompletelyLoaded) Then
            Me.bchk_INA237TempSensEnableCheckedChanged = True
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD",
                                                                   Me.strctModulePosition.iUSINr,
                                                                   Me.strctModulePosition.iModuleNr,
                                                                   "FSP067_INA237_cfg",
                                                                   ""))

        End If
    End Sub

    Private Sub chk_INA237TempSensEnable_Modify(ByVal s As String)
        ' This is a read-modify-write on the hex text read back from the module. Only the bit 16
        ' flag changes, so the threshold and all other bits stay as the module reported them. Text
        ' that is not hex throws here.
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
        If Not chk_INA237TempSensEnable.Checked Then
            ' Placeholders replace the measured value only when the sensor is disabled.
            Me.lbl_INA237TempSensorMeasValue.Text = "- - -"
            Me.lbl_INA237TempSensorMeasAlarm.BackColor = Color.Beige
        End If

    End Sub

    ''' <summary>
    ''' Runs on Leave, not on every keystroke. The limits are 0.0 to 255.875 °C, and before the form
    ''' is shown no check is made.
    ''' </summary>
    Private Sub tbo_INA237TempSensThresholdValue_TextChanged(sender As Object, e As EventArgs) Handles tbo_INA237TempSensThresholdValue.Leave
        ' Drops the "tbo_" prefix, giving "INA237TempSensThresholdValue" for the message text.
        Dim Name = mod_Functions_StringRight(tbo_INA237TempSensThresholdValue.Name, tbo_INA237TempSensThresholdValue.Name.Length - 4)
        If Me.bFormCompletelyLoaded Then
            tbo_INA237TempSensThresholdValue.Text = mod_Strings_CheckAndFormatValue(tbo_INA237TempSensThresholdValue.Text, 255.875, 0.0, "The " & Name & " must not", "C°", "0.000", Name, False)
        End If
    End Sub

    Private Sub InterlockConfigurtion_Init()
        'interlocklist control initialisation
        InitInterlockListControl()
    End Sub

    ''' <summary>
    ''' Every interlock is built by setting the control's shared properties and then calling
    ''' AddNewInterlockToInterlockList. The five entries are added in a fixed order, and
    ''' WriteFSP011_InterlockMasksConfiguration walks bit indexes 0 to 4 over them.
    ''' </summary>
    Private Sub InitInterlockListControl()

        InterlocklistControlVII_7_1.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControlVII_7_1.piMaxNumberOfTripLines = 1
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Visible = False
        ' The new interlock model is forced on, and its checkbox is hidden so it cannot be
        ' switched off here.
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Checked = True

        '   Interlock 1: Comp Neg 2 Average (Channel 4)
        InterlocklistControlVII_7_1.piInterlockType = 1
        InterlocklistControlVII_7_1.psInterlockName = "Comp Neg 2 Average (Channel 4)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
        ' The negative comparators use -10.2 and the positive ones use +10.2. The sign flag and
        ' the threshold sign go together.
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


        '   Interlock 2: Comp Neg 1 (Channel 3)
        InterlocklistControlVII_7_1.piInterlockType = 1
        InterlocklistControlVII_7_1.psInterlockName = "Comp Neg 1 (Channel 3)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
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


        '   Interlock 3: Comp Pos 2 Average (Channel 2)
        InterlocklistControlVII_7_1.piInterlockType = 1
        InterlocklistControlVII_7_1.psInterlockName = "Comp Pos 2 Average (Channel 2)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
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


        '   Interlock 4: Comp Pos 1 (Channel 1)
        InterlocklistControlVII_7_1.piInterlockType = 1
        InterlocklistControlVII_7_1.psInterlockName = "Comp Pos 1 (Channel 1)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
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

        '   Interlock 5: DCCT Error
        InterlocklistControlVII_7_1.piInterlockType = 2
        ' Unlike the four comparator entries, this one does not assign pbHWDisableJumperAvailable
        ' or pbInterlockComparatorValuePositive. The add call sees whatever values the control
        ' still holds for those properties.
        InterlocklistControlVII_7_1.psInterlockName = "DCCT Error"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 0.0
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

    Private Sub btn_WriteInterlockSettingsIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoModuleRAM.Click

        WriteFSP011_InterlockMasksConfiguration()

    End Sub

    ''' <summary>
    ''' Writes both masks in one FSP011 write, memorized mask first, then pending mask, each as two
    ''' hex digits. Five bits fit in two digits (at most 0x1F). Worked example: pending capture off
    ''' for bits 0 and 2 gives pending 0x05, so with all memorized captures on the payload is
    ''' "0005".
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()

        Dim lCapturePendingInterlockMask As Long = 0
        Dim lCaptureMemorizedInterlockMask As Long = 0

        ' The bound 4 must match the five interlocks added in InitInterlockListControl. Adding or
        ' removing an interlock there needs this loop changed too.
        For iInterlockBit = 0 To 4

            ' The index has to be set before the read, because the read fills the shared pb...
            ' properties for that bit, and the next two lines take their flags from them.
            InterlocklistControlVII_7_1.piInterlockBitIndex = iInterlockBit

            '   Read interlock data from interlock list for the subject module into according interlock variables
            InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)

            ' The capture flag is inverted before it goes into the mask, so both masks record the
            ' interlocks whose capture is switched off. When every capture flag is True, both
            ' masks are 0.
            lCapturePendingInterlockMask = lCapturePendingInterlockMask + mod_Functions_GenerateBitValue(iInterlockBit, Not InterlocklistControlVII_7_1.pbCapturePendingInterlock)
            lCaptureMemorizedInterlockMask = lCaptureMemorizedInterlockMask + mod_Functions_GenerateBitValue(iInterlockBit, Not InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock)

        Next

        '   Capture memorized and pending interlock masks
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lCaptureMemorizedInterlockMask, 2) & _
                                                                                                                                                                        mod_Convert_LongToHexString(lCapturePendingInterlockMask, 2)))

    End Sub

    Private Sub SerialCom_Init()

        UserControl_SerialCom_2x.piParentUSINr = strctModulePosition.iUSINr
        UserControl_SerialCom_2x.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_SerialCom_2x.pMco_SerialCom_1_SerialComRcvdVisible = True
        UserControl_SerialCom_2x.pMco_SerialCom_2_SerialComRcvdVisible = True
        UserControl_SerialCom_2x.psFSPXXX_SerialComDt2SendSel = "FSP078_SerialComDt2SendSel"

        ' Each list is cleared before filling so that a repeated init does not duplicate the
        ' items.
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("ADC_CorrectedValue[23..0]")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("PayloadRx_1_data[23..0]")
        ' Index 0 selects "Disabled" by default.
        UserControl_SerialCom_2x.piMco_SerialCom_1_SerialComSendMuxSelectedIndex = 0

        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Add("PayloadRx_1_data[23..0]")
        UserControl_SerialCom_2x.piMco_SerialCom_1_SerialComRcvdMuxSelectedIndex = 0

        UserControl_SerialCom_2x.psFSPXXX_SerialCom_1_ErrorGenCfg = "FSP079_SerialCom_1_ErrorGenCfg"
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_1_Status = "FSP080_SerialCom_1_Status"

        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("ADC_CorrectedValue[23..0]")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("PayloadRx_2_data[23..0]")
        UserControl_SerialCom_2x.piMco_SerialCom_2_SerialComSendMuxSelectedIndex = 0

        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Add("PayloadRx_2_data[23..0]")
        UserControl_SerialCom_2x.piMco_SerialCom_2_SerialComRcvdMuxSelectedIndex = 0

        UserControl_SerialCom_2x.psFSPXXX_SerialCom_2_ErrorGenCfg = "FSP081_SerialCom_2_ErrorGenCfg"
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_2_Status = "FSP082_SerialCom_2_Status"

    End Sub

    Private Sub TemperatureControl_Init()

        '   Init temperature live view
        chk_TemperaturesLiveView.Checked = False
        ' Setting Checked to False raises CheckedChanged only if the box was True. The handler is
        ' therefore called directly so the live-view state is always set up at init.
        chk_LiveView_CheckedChanged(chk_TemperaturesLiveView, Nothing)

        InitPIController()

        InitGraph()

    End Sub

    Private Sub InitPIController()

        PiControllerControl.psControlName = "PI controller"
        PiControllerControl.pbP2PartSupported = False
        PiControllerControl.pbchk_ExpertMode_Visible = False
        PiControllerControl.pbStaticValueOutComparatorEnable = False
        '   Frame setting
        PiControllerControl.BorderStyle = BorderStyle.None
        ' Repaints the control after the border change.
        PiControllerControl.Invalidate()

    End Sub

    Private Sub btn_SetTempContrPIConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetTempContrPIConfiguration.Click, btn_SendTempContrConfig.Click

        ' Resends the setpoint from the text box first, so the set value is queued ahead of the
        ' limits and the PI settings. The handler ignores its sender and e arguments.
        btn_SendSetValueA_Click(Nothing, Nothing)

        'FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl.f_sPI_ControllerUoLimits))

        'FSP074_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", PiControllerControl.f_sPI_ControllerSettings))

        'FSP075_Controller1_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds))

    End Sub

    Private Sub btn_ReadTempContrPIConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadTempContrPIConfiguration.Click, btn_ReadTempContrConfig.Click

        'FSP030_SetValue_A
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", ""))

        'FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", ""))

        'FSP074_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", ""))

        'FSP075_Controller1_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", ""))

    End Sub

    Private Sub tbo_SetValue_A_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValue_A.Leave

        Dim sTempString As String
        ' Drops the four-character control prefix for use in the message text, e.g.
        ' "tbo_SetValue_A" becomes "SetValue_A".
        sTempString = mod_Functions_StringRight(tbo_SetValue_A.Name, tbo_SetValue_A.Name.Length - 4)

        ' The value is checked and reformatted only after the form has finished loading. Text set
        ' during setup is left as it is.
        If bFormCompletelyLoaded Then

            ' The limits 60.0 and 0.0 and the "0.0" format apply to degrees Celsius. Anything
            ' outside that range would make the conversion in btn_SendSetValueA_Click produce
            ' something other than four hex digits.
            tbo_SetValue_A.Text = mod_Strings_CheckAndFormatValue(tbo_SetValue_A.Text, 60.0, 0.0, "The " & sTempString & " must not", "C°", "0.0", sTempString, False)

        End If

    End Sub

    Private Sub btn_SendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendSetValueA.Click

        Dim dParamInMk2Unislips As Double
        '   f = (((x C°) + 40) / 165) * 65536
        dParamInMk2Unislips = (Convert.ToDouble(tbo_SetValue_A.Text) + 40.0) / 165.0 * 65536.0

        Dim iParamInMk2Unislips As Integer = Convert.ToInt32(dParamInMk2Unislips)
        Dim sToBeSentToModule As String
        sToBeSentToModule = iParamInMk2Unislips.ToString("X")
        ' PadRight appends zeros on the right, so "64D9" is sent as "64D900", which is the value
        ' times 256. Over 0.0 to 60.0 the value runs from 15888 (0x3E10) to 39719 (0x9B27), so it
        ' is always four hex digits and always gains exactly two zeros.
        sToBeSentToModule = sToBeSentToModule.PadRight(6, "0"c)
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", sToBeSentToModule))

    End Sub

    Private Sub InitGraph()

        GenerateGraph()

    End Sub

    Private Sub GenerateGraph()

        zgppl_Temperature.Clear()
        zgppl_ControllerP.Clear()
        zgppl_ControllerI.Clear()
        zgppl_ControllerPI.Clear()
        ' The curves are removed before DrawGraph adds them again. Without this, each regeneration
        ' would stack a duplicate set of four curves.
        zgc.GraphPane.CurveList.Clear()

        ' Entry 0 is never plotted, so the array needs at least lTemperatureControllerValuesMax +
        ' 1 elements. Convert.ToInt32 throws OverflowException if the Long is above
        ' Int32.MaxValue.
        For iDataLogEntry = 1 To Convert.ToInt32(lTemperatureControllerValuesMax)

            If strctTemperatureControllerValues(iDataLogEntry).dTemperature <> 0.0 Then

                ' X is the log entry index, not a timestamp, even though the axis is titled
                ' "Time".
                zgppl_Temperature.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dTemperature)
                zgppl_ControllerP.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dControllerP)
                zgppl_ControllerI.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dControllerI)
                zgppl_ControllerPI.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dControllerPI)

            End If

        Next

        '   Draw Graph
        DrawGraph(zgc)
        ' Repaints the control so the rebuilt curves show.
        zgc.Invalidate()

    End Sub

    Private Sub DrawGraph(ByVal zgc_Temp As ZedGraphControl)

        Dim myPane As GraphPane = zgc_Temp.GraphPane

        ' Set the Titles
        myPane.Title.Text = "Temperature values"
        myPane.XAxis.Title.Text = "Time"
        myPane.YAxis.Title.Text = "Temperature"
        myPane.Y2Axis.Title.Text = "Controller values"

        ' Generate the curves without symbols
        Dim Temperature As LineItem = myPane.AddCurve("Temperature Value",
                                                       zgppl_Temperature, Color.Blue, SymbolType.None)

        Dim ControllerP As LineItem = myPane.AddCurve("Controller P Out",
                                                       zgppl_ControllerP, Color.Purple, SymbolType.None)

        Dim ControllerI As LineItem = myPane.AddCurve("Controller I Out",
                                                       zgppl_ControllerI, Color.Red, SymbolType.None)

        Dim ControllerPI As LineItem = myPane.AddCurve("Controller PI Out",
                                                       zgppl_ControllerPI, Color.GreenYellow, SymbolType.None)

        myPane.Chart.Fill = New Fill(Color.White)

        '   Controller curves use the Y2 axis
        ControllerP.IsY2Axis = True
        ControllerI.IsY2Axis = True
        ControllerPI.IsY2Axis = True

        '--   X axis
        myPane.XAxis.Scale.Min = 0
        myPane.XAxis.MajorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.Color = Color.White
        '   Y axis
        myPane.YAxis.MajorGrid.IsZeroLine = True
        myPane.YAxis.MajorGrid.IsVisible = True
        myPane.YAxis.MajorGrid.Color = Color.White
        myPane.YAxis.Scale.MinAuto = True
        myPane.YAxis.Scale.MaxAuto = True

        '--   Y2 Axis
        myPane.Y2Axis.IsVisible = True
        myPane.Y2Axis.Scale.FontSpec.FontColor = Color.Red
        myPane.Y2Axis.Title.FontSpec.FontColor = Color.Red
        myPane.Y2Axis.MajorTic.IsOpposite = False
        myPane.Y2Axis.MinorTic.IsOpposite = False
        myPane.Y2Axis.MajorGrid.IsVisible = True
        myPane.Y2Axis.Scale.Align = AlignP.Inside
        '   Set y2 axis range
        myPane.Y2Axis.Scale.Max = 12
        myPane.Y2Axis.Scale.Min = -12

        zgc_Temp.IsShowHScrollBar = True
        zgc_Temp.IsShowVScrollBar = True
        zgc_Temp.IsAutoScrollRange = True
        zgc_Temp.IsEnableHPan = True
        zgc_Temp.IsEnableHZoom = True
        zgc_Temp.IsEnableVPan = True
        zgc_Temp.IsEnableVZoom = True
        ' AxisChange comes after all scale settings so that the automatic ranges are recalculated
        ' from the new curves.
        zgc_Temp.AxisChange()

    End Sub

    Private Sub DataLogger_Init()
        ' Index 0 is "Disabled". The other texts must keep the substrings that
        ' DataLogger_RecordData looks for.
        Dim lstDataLoggerEntrys = New List(Of String)
        With lstDataLoggerEntrys
            .Clear()
            .Add("Disabled")

            .Add("Temperature ADC frontend")
            .Add("Environment temperature")
            .Add("Main 24Bit ADC")
            .Add("Interl. direct value pos.")
            .Add("Interl. filtered value pos.")
            .Add("Interl. direct value neg.")
            .Add("Interl. filtered value neg.")
            .Add("Interl. direct value thresh. pos.")
            .Add("Interl. filtered value thresh. pos.")
            .Add("Interl. direct value thresh. neg.")
            .Add("Interl. filtered value thresh. neg.")
        End With

        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys

    End Sub

    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Requests are only queued while logging is active and the device is open. Otherwise the
        ' tick does nothing.
        If ProjectWideVariables.bDataLoggerCapturesData AndAlso ProjectWideVariables.bFT_DeviceOpen Then


            ' The data logger channels are indexes 1 to 20. Index 0 is not used.
            For iDataLogEntry = 1 To 20

                ' Only channels assigned to this form cause requests, matched by this form's Name
                ' containing the stored form name. Because And is used, both sides are always
                ' evaluated.
                If FriendGlobal_strctDataLogger(iDataLogEntry).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(iDataLogEntry).sDLChannelInUseByThisForm) Then

                    With FriendGlobal_strctDataLogger(iDataLogEntry)

                        ' The matching uses case-sensitive substrings of the names added in
                        ' DataLogger_Init. Renaming an entry there silently stops its requests.
                        ' "Disabled" matches no branch and sends nothing.
                        If .sDLCurrentChannelName.Contains("Interl.") Then
                            'FSP051_PotiValues
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", ""))
                            'FSP052_ComparatorValues
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", ""))

                        ElseIf .sDLCurrentChannelName.Contains("Temperature ADC") Then
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", ""))

                        ElseIf .sDLCurrentChannelName.Contains("Main 24Bit ADC") Then

                            'FSP063_ADCFAVResult
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", ""))

                        ElseIf .sDLCurrentChannelName.Contains("Environment temperature") Then

                            'FSP068_INA237_Temp
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP068_INA237_Temp", ""))

                        End If

                    End With

                End If

            Next

        End If

    End Sub

    Private Sub DataLogger_Fill()
        ' Only entries 1 to 20 are scanned, and entry 0 is never touched.
        For a As Integer = 1 To 20
            ' The owner check is a substring match on this form's name. Both conditions are always
            ' evaluated because this uses `And`, not `AndAlso`.
            If FriendGlobal_strctDataLogger(a).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(a).sDLChannelInUseByThisForm) = True Then
                ' Channel names must match these literals exactly. An unmatched name leaves the
                ' entry's value, unit and format as they were.
                Select Case FriendGlobal_strctDataLogger(a).sDLCurrentChannelName
                    Case "Interl. direct value thresh. pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value thresh. pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. direct value thresh. neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value thresh. neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. direct value pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. direct value neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Temperature ADC frontend"
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dFSP053_HDC1080_TemperatureValues
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "00"

                    ' Six decimals keep the fine resolution of the 24-bit reading, while
                    ' temperatures are shown in whole degrees.
                    Case "Main 24Bit ADC"
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dMainADCValue
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "00.000000"

                    Case "Environment temperature"
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dFSP068_INA237_TemperatureValues
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "00"
                End Select
            End If
        Next a
    End Sub

    ''' <summary>
    ''' strctModulePosition must be set before this runs, or the control is bound to the wrong USI
    ''' and module numbers.
    ''' </summary>
    Private Sub DataStorage_Init()

        UserControl_DataStorage.piParentUSINr = strctModulePosition.iUSINr
        UserControl_DataStorage.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_DataStorage.piBitPerAddress = 32

        Dim plstDataSourceEntries As New List(Of MultiDimList)
        Dim plstChannelNames As New List(Of String)

        ' The list is new, so this Clear has no effect.
        plstChannelNames.Clear()
        plstChannelNames.Add("ADC result")
        ' `/` is floating-point division in VB, so the third argument is about 1.311E-06 (11
        ' divided by 2^23). Integer division `\` would give 0.
        plstDataSourceEntries.Add(New MultiDimList("ADC results", _
                                                   New uc_DS_Filter_1(12, 16, 11 / 8388608), _
                                                   plstChannelNames))


        UserControl_DataStorage.plstDataSourceEntriesADV = plstDataSourceEntries


    End Sub

    Private Sub Redundant_DCCT_Init()
        cc_Redundant_DCCT_Thrs.pbchk_ExpandControl = False
        cc_Redundant_DCCT_Thrs.psControlName = "Redundant DCCT Thresholds"
        cc_Redundant_DCCT_Thrs.pbchk_ComparatorActivated = False


        ' This applies the expand and activate settings above to the control. It then marks every
        ' field as unchanged so the defaults are not flagged as edits.
        cc_Redundant_DCCT_Thrs.chk_ExpandControl_DoWork()
        cc_Redundant_DCCT_Thrs.ChangeAllFieldBackColorsToUnchangedFieldContent()

        cbo_DataSource_Difference_Calculator_Redundant.Items.Clear()
        cbo_DataSource_Difference_Calculator_Redundant.Items.Add("PayloadRx_1_data[23..0]")
        cbo_DataSource_Difference_Calculator_Redundant.Items.Add("PayloadRx_2_data[23..0]")
        ' With the default selection, bit 7 of FSP084 stays clear until the user picks the second
        ' source.
        cbo_DataSource_Difference_Calculator_Redundant.SelectedIndex = 0
        cbo_DataSource_Difference_Calculator_Redundant.BackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged
    End Sub

    Private Sub btn_WriteRedundantDCCTSettingsIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteRedundantDCCTSettingsIntoModuleRAM.Click
        Write_FSP083_FSP084_RedundantDCCTSettings()
    End Sub

    Private Sub Write_FSP083_FSP084_RedundantDCCTSettings()

        Dim lDataValue As Long = 0

        ' The limits are queued before FSP084, which holds the enable bit, so the comparator is
        ' not switched on by this routine ahead of its limits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Redundant_DCCT_Thrs", cc_Redundant_DCCT_Thrs.f_sFSPxxx_ComparatorLimits())
        ' Index 1 ("PayloadRx_2_data") sets bit 7 and index 0 leaves it clear, so reordering the
        ' combo items flips the data source sent to the module.
        If cbo_DataSource_Difference_Calculator_Redundant.SelectedIndex = 1 Then
            lDataValue += mod_Functions_GenerateBitValue(7, True)
        End If
        ' Bit 0 carries the comparator enable. Each bit is added at most once, so `+=` acts like
        ' Or here.
        lDataValue += mod_Functions_GenerateBitValue(0, cc_Redundant_DCCT_Thrs.pbchk_ComparatorActivated)

        ' The width argument is 2, so the bits must stay within 7..0.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Redundant_DCCT_Cfg", mod_Convert_LongToHexString(lDataValue, 2))
    End Sub

    ''' <summary>
    ''' As in DataStorage_Init, strctModulePosition must already hold the module's position.
    ''' </summary>
    Private Sub ADCCalibration_Init()
        UserControl_ADCCalibration_24Bits.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration_24Bits.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration_24Bits.psParentName = Me.TabCalibration.Name

        ' These strings name module registers and must match the module's FSP names exactly.
        UserControl_ADCCalibration_24Bits.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration_24Bits.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
        UserControl_ADCCalibration_24Bits.psFSPxxx_OnChipADCScale = "FSP065_OnChipScale"
        UserControl_ADCCalibration_24Bits.pchk_CalibrateManually = False

        UserControl_ADCCalibration_24Bits.pbtn_FlushFifo_Visible = True

    End Sub

    ''' <summary>
    ''' Decodes one FSP reply for this module into fields and labels. Each branch catches its own
    ''' exceptions, so one bad reply does not stop later ones.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)
        Dim iLastQueriedFSP As Integer                      'Type of response


        ' Events arrive for every module, so only replies from this form's USI and module number
        ' are handled.
        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then


            iLastQueriedFSP = e.iFSP


            ' The FSP names must match the names known to mod_Convert_FSPStringIntoInteger
            ' exactly. An unknown reply falls through to the data logger call with nothing
            ' decoded.
            If iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus") Then

                Try
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The reply is parsed only while the environment live view is checked, so
                        ' with it off a malformed reply raises no error. A parse failure throws
                        ' before any label changes.
                        Dim u64ModuleStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData, 16)

                        ' For every status bit, set means the good state (green) and clear means
                        ' coral.
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 8) = True Then '*** Module status
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If


                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 5) = True Then
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Interlocks.Text = "Tripline OK"
                        Else
                            lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Interlocks.Text = "Tripline tripped"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 4) = True Then
                            lbl_Errors.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Errors.Text = "No Errors"
                        Else
                            lbl_Errors.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Errors.Text = "Errors"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 3) = True Then
                            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Warnings.Text = "No Warnings"
                        Else
                            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Warnings.Text = "warnings"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 2) = True Then
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_ModuleReady.Text = "Module Ready"
                        Else
                            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleReady.Text = "Module not Ready"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 1) = True Then
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_CheckSum.Text = "Checksum OK"
                        Else
                            lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_CheckSum.Text = "Checksum failed"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(u64ModuleStatusFX8320, 0) = True Then
                            lbl_Parameters.BackColor = ProjectWideConstants.cColorLightGreen
                            lbl_Parameters.Text = "Parameters loaded"
                        Else
                            lbl_Parameters.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_Parameters.Text = "Parameters NOT loaded"
                        End If
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP001_ModuleStatus", ShowMessage.ShowMsgImage.Error)
                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks") Then

                'Periodisch abgefragt im Tab Interlock

                Try

                    'Interlock information
                    Dim u64ModuleInterlockMemorizedStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
                    ' The first two hex characters are the memorized mask and the next two are the
                    ' pending mask. Only bits 0 to 4 are used, one per interlock.
                    Dim u64ModuleInterlockPendingStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(2, 2), 16)

                    For i = 0 To 4
                        Call InterlocklistControlVII_7_1.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i,
                                                                                     Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockPendingStatusFX8320, i)),
                                                                                     Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockMemorizedStatusFX8320, i)))
                    Next

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP004_ModuleInterlocks", ShowMessage.ShowMsgImage.Error)
                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber") Then
                Try
                    ' Characters 0 to 3 are skipped. A reply shorter than 12 characters throws and
                    ' leaves the label unchanged.
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP009_ModuleSerialNumber", ShowMessage.ShowMsgImage.Error)
                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n") Then ' Added for Interlock help

                'Interlock information

                Try
                    Dim u64ModuleInterlockMemorizedStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 2), 16)
                    Dim u64ModuleInterlockPendingStatusFX8320 As UInt64 = Convert.ToUInt64(e.sData.Substring(2, 2), 16)

                    For i = 4 To 0 Step -1

                        ' Each pass sets the index, reads the entry, sets the capture flags and
                        ' copies it back through the control's properties. These steps must stay
                        ' together and in this order within one pass.
                        InterlocklistControlVII_7_1.piInterlockBitIndex = i
                        Call InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)
                        ' The capture flags are the inverse of the received status bits.
                        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockMemorizedStatusFX8320, i)
                        InterlocklistControlVII_7_1.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(u64ModuleInterlockPendingStatusFX8320, i)

                        Call InterlocklistControlVII_7_1.CopyInterlockIntoInterlockList()
                    Next

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP011_ModuleInterlocksMask_n", ShowMessage.ShowMsgImage.Error)
                End Try
                'Parameter = Temperaturcontroller_Temperature   **HE301TEC**
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP030_SetValue_A") Then


                Try
                    ' The raw value is unsigned, so the result ranges from -40 °C at 0x0000 to
                    ' about 125 °C at 0xFFFF. For example, 0x8000 gives 0.5 * 165 - 40 = 42.5 °C.
                    strctTemperaturControlPIController.dTCPICReadBackSetValue = Convert.ToUInt16(e.sData.Substring(0, 4), 16) / 65536 * 165 - 40
                    If chk_TemperaturesLiveView.Checked = True Then
                        lbl_TempControl_SetValue.Text = strctTemperaturControlPIController.dTCPICReadBackSetValue.ToString("0.0") & "°C"
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP030_SetValue_A", ShowMessage.ShowMsgImage.Error)
                End Try

                'Parameter = Potentiometers   **HE301TEC**
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP051_PotiValues") Then

                Try
                    ' Convert.ToInt16 reads the 4 hex digits as two's complement, so thresholds
                    ' can be negative. For example, "7FFF" gives 32767 * 0.000335693359375 ≈
                    ' 10.9997 V and "8000" gives -11.0 V. The fields are updated even when no live
                    ' view is checked.
                    dThresholdAnIntlkNegFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkPosFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                    dThresholdAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)

                    If chk_EnvironmentLiveView.Checked = True Then
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdNegFiltered, dThresholdAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdNegUnfiltered, dThresholdAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdPosFiltered, dThresholdAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ThresholdPosUnfiltered, dThresholdAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If
                    ' The comparator list is written only while the interlock live view is on. The
                    ' fields above are updated regardless.
                    If InterlocklistControlVII_7_1.pbchk_LiveView_Checked = True Then
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(0, dThresholdAnIntlkNegFilter)
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(1, dThresholdAnIntlkNegDirect)
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(2, dThresholdAnIntlkPosFilter)
                        InterlocklistControlVII_7_1.f_WriteComparatorActualValuesIntoInterlockList(3, dThresholdAnIntlkPosDirect)

                        Call InterlocklistControlVII_7_1.RefreshInterlockList()
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP051_PotiValues", ShowMessage.ShowMsgImage.Error)
                End Try

                'Parameter = Comparator input values   **HE301TEC**, **BP501LC**
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues") Then

                Try
                    dInputAnIntlkNegFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.000335693359375)
                    dInputAnIntlkNegDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.000335693359375)
                    dInputAnIntlkPosFilter = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.000335693359375)
                    dInputAnIntlkPosDirect = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.000335693359375)

                    If chk_EnvironmentLiveView.Checked = True Then
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputValueNegFiltered, dInputAnIntlkNegFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputValueNegUnfiltered, dInputAnIntlkNegDirect, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputValuePosFiltered, dInputAnIntlkPosFilter, Color.Black, Color.Blue, "0.00", "V")
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_InputVoltagePosUnfiltered, dInputAnIntlkPosDirect, Color.Black, Color.Blue, "0.00", "V")
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP052_ComparatorValues", ShowMessage.ShowMsgImage.Error)
                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures") Then

                Try
                    ' Characters 4 to 7 hold the value. It is stored even when the live view is
                    ' off, and only the label depends on the checkbox.
                    dFSP053_HDC1080_TemperatureValues = Convert.ToUInt16(e.sData.Substring(4, 4), 16) / 65536 * 165 - 40
                    If chk_EnvironmentLiveView.Checked Then lbl_TabEnvironmentADCTemperatureValue.Text = dFSP053_HDC1080_TemperatureValues.ToString("0.0") & "°C"

                    If chk_TemperaturesLiveView.Checked = True Then

                        strctTemperaturControlPIController.dTCPICReadBackActValue = dFSP053_HDC1080_TemperatureValues / 23.181818181818183
                        lbl_TempControl_ActValue.Text = dFSP053_HDC1080_TemperatureValues.ToString("0.0") & "°C"

                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP053_ModuleTemperatures", ShowMessage.ShowMsgImage.Error)
                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP063_ADCFAVResult") Then
                'changed on 20.12.2016 from ADCValueInReadBackRegister to FAV in case of ADC

                Try
                    ' The product below is computed in Double, so it cannot overflow Integer. For
                    ' example, 1,000,000 counts gives about 0.005122 V.
                    Dim iADCValue As Integer = mod_Convert_HexStringToIntegerADV(e.sData, 0, 6)
                    dMainADCValue = iADCValue * 5.122274160385132E-09     'added on 20.12.2016

                    If chk_EnvironmentLiveView.Checked = True Then
                        Call mod_Functions_FormatAndColorLabel(lbl_Environment_ActualValueADC, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")      'changed from dADCValue  on 20.12.2016
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP063_ADCFAVResult", ShowMessage.ShowMsgImage.Error)
                End Try

                'INA237 Temperaturmessung
                'Parameter = INA237 Configuration
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP067_INA237_cfg") Then


                Try

                    ' The flag is cleared before the call, so if chk_INA237TempSensEnable_Modify
                    ' throws, later replies do not repeat it.
                    If bchk_INA237TempSensEnableCheckedChanged Then
                        bchk_INA237TempSensEnableCheckedChanged = False
                        Call chk_INA237TempSensEnable_Modify(e.sData)
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP067_INA237_cfg", ShowMessage.ShowMsgImage.Error)
                End Try

                'Parameter = INA237 Temperatur
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP068_INA237_Temp") Then


                Try
                    ' Three hex digits read as Int32 are always 0 to 4095, which gives 0.0 to
                    ' 511.875 °C in 0.125 steps. For example, "0C8" = 200 gives 25.0 °C. The first
                    ' two characters are not part of the value.
                    dFSP068_INA237_TemperatureValues = Convert.ToInt32((e.sData.Substring(2, 3)), 16) * 0.125

                    If chk_EnvironmentLiveView.Checked = True And chk_INA237TempSensEnable.Checked = True Then
                        lbl_INA237TempSensorMeasValue.Text = dFSP068_INA237_TemperatureValues.ToString("0.0") + "°C"

                        ' Only the first hex digit is tested here. Bit 3 of that nibble selects
                        ' the alarm colour.
                        If mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt32(e.sData.Substring(0, 1), 16), 3) = True Then 'This bit is only set if it has been set by the calibration coefficient
                            lbl_INA237TempSensorMeasAlarm.BackColor = ProjectWideConstants.cColorLightCoral
                        Else
                            lbl_INA237TempSensorMeasAlarm.BackColor = ProjectWideConstants.cColorLightGreen
                        End If
                    End If
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP068_INA237_Temp", ShowMessage.ShowMsgImage.Error)

                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP073_Controller1_Limits") Then
                'periodically read back

                Try

                    ' Appending "00" puts the 24 received bits at the top of a 32-bit word, so
                    ' Convert.ToInt32 reads the top bit of the 24-bit value as the sign. For
                    ' example, "800000" becomes "80000000", which is Int32.MinValue.
                    PiControllerControl.pdUoMaxValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl.pdUoMinValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP073_Controller1_Limits", ShowMessage.ShowMsgImage.Error)

                End Try


            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP074_Controller1_PI_Settings") Then


                Try

                    ' Only the second hex character carries the flags: bit 1 is the comparator
                    ' disable and bit 0 is slow mode. The first character is ignored.
                    Dim u8PISettings As UInt64 = Convert.ToUInt64(e.sData.Substring(1, 1), 16)
                    Dim dIValue As Double

                    PiControllerControl.pbIPartDisableComparatorActive = mod_Functions_CheckIfSpecificBitIsSet(u8PISettings, 1)
                    PiControllerControl.pbIControllerSlowActive = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u8PISettings, 0))

                    If PiControllerControl.pbIControllerSlowActive Then
                        ' The 32-bit value has 20 fraction bits (1048576 = 2^20). For example,
                        ' 0x00100000 gives 1.0, which becomes 10 in slow mode and 100000
                        ' otherwise. pbIControllerSlowActive has to be set before this line
                        ' because it selects the factor.
                        dIValue = 10 * Convert.ToDouble(Convert.ToInt32(e.sData.Substring(2, 8), 16) / 1048576)
                    Else
                        dIValue = 100000 * Convert.ToDouble(Convert.ToInt32(e.sData.Substring(2, 8), 16) / 1048576)
                    End If
                    If dIValue < 0 Then
                        dIValue = 0
                    End If
                    PiControllerControl.pdIValue = dIValue

                    ' Characters 10 to 17 are skipped. The reply must hold at least 26 characters,
                    ' or Substring throws and the P value keeps its old value.
                    PiControllerControl.pdP1Value = Convert.ToDouble(Convert.ToInt32(e.sData.Substring(18, 8), 16) / 1048576)
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP074_Controller1_PI_Settings", ShowMessage.ShowMsgImage.Error)

                End Try


            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP075_Controller1_I_Part_ComparatorLimits") Then


                Try
                    PiControllerControl.pdIPartDisableComparatorOffThreshold = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    PiControllerControl.pdIPartDisableComparatorOnThreshold = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP075_Controller1_I_Part_ComparatorLimits", ShowMessage.ShowMsgImage.Error)

                End Try
            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP076_Controller_SetValueDeviation") Then

                Try

                    ' This value is a signed difference, so it has no -40 offset, and the range is
                    ' doubled to 330 per 65536 counts. For example, 0x0100 = 256 gives 256 * 330 /
                    ' 65536 ≈ 1.29 °C.
                    strctTemperaturControlPIController.dTCPICReadbackDifference = Convert.ToInt16(e.sData.Substring(0, 4), 16) / 65536 * 165 * 2

                    If chk_TemperaturesLiveView.Checked = True Then
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_Difference, strctTemperaturControlPIController.dTCPICReadbackDifference, Color.Black, Color.Blue, "0.0", "°C")
                    End If

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP076_Controller_SetValueDeviation", ShowMessage.ShowMsgImage.Error)

                End Try

            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP077_Controller_PI_Output") Then


                Try
                    strctTemperaturControlPIController.dTCPICPPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) & "00", 16))
                    strctTemperaturControlPIController.dTCPICIPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) & "00", 16))
                    strctTemperaturControlPIController.dTCPICPIPartOutValue = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) & "00", 16))

                    If chk_TemperaturesLiveView.Checked Then
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_P_Part, strctTemperaturControlPIController.dTCPICPPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_I_Part, strctTemperaturControlPIController.dTCPICIPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                        mod_Functions_FormatAndColorLabel(lbl_TempControl_PI_Controller_PI_Part, strctTemperaturControlPIController.dTCPICPIPartOutValue, Color.Black, Color.Blue, "0.00", "V")
                    End If

                    ' The counter never passes lTemperatureControllerValuesMax, and the ReDim
                    ' makes that value the array's upper bound, so the write below stays in range.
                    ' ReDim Preserve keeps the samples already stored and grows the array in steps
                    ' of 100.
                    If iTemperatureGraphCounter < lTemperatureControllerValuesMax Then
                        iTemperatureGraphCounter += 1
                    Else
                        lTemperatureControllerValuesMax += 100
                        ReDim Preserve strctTemperatureControllerValues(Convert.ToInt32(lTemperatureControllerValuesMax))
                        iTemperatureGraphCounter += 1
                    End If

                    ' Multiplying by 23.181818181818183 undoes the division made when
                    ' dTCPICReadBackActValue was stored, so the graph shows degrees Celsius again.
                    ' Both factors must stay identical. That value is only refreshed while
                    ' chk_TemperaturesLiveView is checked, so otherwise the graph repeats the last
                    ' stored temperature.
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dTemperature = strctTemperaturControlPIController.dTCPICReadBackActValue * 23.181818181818183
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerP = strctTemperaturControlPIController.dTCPICPPartOutValue
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerI = strctTemperaturControlPIController.dTCPICIPartOutValue
                    strctTemperatureControllerValues(iTemperatureGraphCounter).dControllerPI = strctTemperaturControlPIController.dTCPICPIPartOutValue

                    ' The graph is redrawn only after all four fields of the new sample are
                    ' stored.
                    GenerateGraph()

                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP077_Controller_PI_Output", ShowMessage.ShowMsgImage.Error)

                End Try


            ElseIf iLastQueriedFSP = mod_Convert_FSPStringIntoInteger("FSP085_Redundant_DCCT_Status") Then


                Try

                    ' Only bit 0 of the second hex character is used, and it selects the active
                    ' DCCT.
                    Dim u8ActiveDCCTStatus As UInt64 = Convert.ToUInt64(e.sData.Substring(1, 1), 16)

                    If chk_RedundantDCCTLiveView.Checked Then
                        rdo_RedundantDCCT.Checked = Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(u8ActiveDCCTStatus, 0))
                        ' This reads 24 bits padded with "00", with the same sign handling as the
                        ' controller limits.
                        lbl_DeltaAct.Text = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(2, 6) & "00", 16)).ToString("00.000000") & "V"
                    End If
                Catch ex As Exception
                    ShowMsg(ex, "frm_ADC_24Bits_Class2_7_1 - EvaluateResponseOfReadFSPxx_Event - FSP085_Redundant_DCCT_Status", ShowMessage.ShowMsgImage.Error)

                End Try

            End If

            ' This runs after every reply for this module, including failed or unrecognized ones,
            ' so the log then repeats the previously decoded values.
            Call DataLogger_Fill()

        End If

    End Sub

    ''' <summary>
    ''' Runs on every timer tick and queues read requests only. Replies are handled elsewhere. What
    ''' is queued depends on the open tab and that tab's live-view switch.
    ''' </summary>
    Private Sub TimerXXXms_Tick(sender As Object, e As EventArgs) Handles TimerXXXms.Tick
        '13/11/2012 IF THE MFU IS IN BOOTLOADER MODE, NO DATA SHALL BE READ FROM THE USB PORT
        btn_ReadTempContrPIConfiguration.Visible = ProjectWideVariables.bReadButtonVisible
        btn_ReadTempContrConfig.Visible = ProjectWideVariables.bReadButtonVisible
        ' Nothing is queued unless the device is open, no flash programming is active and
        ' parameters are not being written into the send buffer. When this guard fails, the skip
        ' counter is left unchanged.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            '08/02/2012 Skip a given number of executions of the timer.tick event
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' The counter has reached the fill percentage, so it is reset and this tick polls.
                ' With the buffer at 0% every tick polls. At 30% only one tick in 31 polls,
                ' because 30 ticks are skipped first.
                iSkipTimerExecutionCounter = 0
            Else
                ' While the counter is below the fill percentage the tick is skipped, which lets
                ' the buffer drain before more requests are added.
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                Exit Sub
            End If

            '9.3.2012 redundant DCCT status added
            '05/06/2014
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean((FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes) And 65536) Then
                ' Reached only when the form is not minimized, is the active window, and bit 16
                ' (value 65536) of the selected module's attributes is set. Tabs not listed below
                ' queue nothing.
                Select Case ADCTabControl.SelectedTab.Name
                    Case TabEnvironmentData.Name
                        If chk_EnvironmentLiveView.Checked = True Then
                            ' This branch queues eight reads per polling tick. That raises the
                            ' buffer fill and so lengthens the skip interval on later ticks.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP001_ModuleStatus", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP009_ModuleSerialNumber", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP051_PotiValues", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP052_ComparatorValues", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP053_ModuleTemperatures", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP063_ADCFAVResult", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP068_INA237_Temp", ""))
                            'NOV2023 16, verifying the configuration of the multiplexer, boath typs of correction factors have to be sent to the uc if the userlevel is set to 4
                            'ENGINEER OR DEVELOPER
                            '31.May.23, 7.1.52: add the possibility to select the correction factor applied to the ADC-FAV measurement, default factor A.
                            mod_Events_Send_DCCT_CorrFactors_To_ucMFUPSUData()
                            ' The correction factors are sent on every polling tick of this tab,
                            ' not only when the selection changes. Index 0 shows factor A and any
                            ' other index shows factor B.
                            If mux_CorrFactorSelector.piMuxSelectedIndex = 0 Then
                                lbl_TabEnvironment_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_A
                            Else
                                lbl_TabEnvironment_SelectedCorrFactor.Text = ProjectWideVariables.sCorrectionFactor_B
                            End If
                        End If
                    Case TabInterlockConfiguration.Name
                        If InterlocklistControlVII_7_1.pbchk_LiveView_Checked = True Then
                            ' FSP051_PotiValues is also read on the environment tab, so the same
                            ' request may come from either tab depending on which is open.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP051_PotiValues", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP004_ModuleInterlocks", ""))
                        End If
                    Case TabTemperatureControl.Name
                        If chk_TemperaturesLiveView.Checked = True Then
                            '04/03/2013
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP030_SetValue_A", ""))

                            ' FSP053_ModuleTemperatures is read by both the environment and
                            ' temperature tabs.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP053_ModuleTemperatures", ""))

                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP076_Controller1_SetValueDeviation", ""))

                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP077_Controller1_PI_Output", ""))
                        End If
                    Case TabRedundantDCCT.Name
                        ' Only one request is queued here, so this tab adds the least load to the
                        ' send buffer.
                        If chk_RedundantDCCTLiveView.Checked = True Then
                            '9.3.2012 redudant DCCT status added
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, _
                                                                                       strctModulePosition.iModuleNr, _
                                                                                       "FSP085_Redundant_DCCT_Status", ""))
                        End If
                End Select
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
