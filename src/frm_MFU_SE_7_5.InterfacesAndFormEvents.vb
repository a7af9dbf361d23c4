' Sets up a form for one module and sends that module's configuration over the USB link. On Load,
' it reads the USI and module numbers from the form's Name and passes them to each embedded user
' control. Load also fills the high-speed mux lists, resets the live-view checkboxes and
' subscribes to shared module events through AddHandlers. On Shown, it runs each child control's
' first-display routine and then sets bFormCompletelyLoaded. SendModuleParameters queues a fixed
' order of WR writes into the shared USB send buffer. A user close only minimizes the form unless
' a global flag asks for a real close, which also runs RemoveHandlers to undo AddHandlers.
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Always returns True, so the interface reports the option as on whatever state
    ''' chk_AddConfigurationToParameters is in.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Writes are queued in a fixed order. FSP254 comes first. The bulk of the writes sit between
    ''' Start_BuildChecksumOverAllWRParameterData and
    ''' StopAndWrite_BuildChecksumOverAllWRParameterData. FSP013 and FSP243 are queued after that
    ''' pair. Moving a write across either call changes which group it lands in.
    ''' bSendParametersToFlash is only used here to decide whether to show the notice below.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim sParameterString As String = ""

        ' And does not short-circuit, so both operands are evaluated. The message is only
        ' informational, and the send continues either way.
        If bSendParametersToFlash And MuxControlSetValue1.piMuxSelectedIndex = 7 Then
            'To transmitt internal function generator signal  
            ShowMsg("The set value of 1 controller is fed by the function generator.", ShowMsgImage.Information, "Send MFU parameters", "Microsoft Sans Serif", 8)
        End If

        'Transmit FSP254 (configuration information string)
        sParameterString = "File Name:" & mod_Strings_CheckLenghtAndTrimString(IO.Path.GetFileName(Power_Config_Advanced.ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & ChrW(13)
        ' Each field is a label, a value and a carriage return (ChrW(13)). The file name and the
        ' PSU name go through mod_Strings_CheckLenghtAndTrimString with a limit of 50.
        sParameterString = sParameterString & "PSU Name:" & mod_Strings.mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & ChrW(13)
        ' The date is written day first with dots, and the time on the next line uses the 24-hour
        ' HH:mm:ss pattern.
        sParameterString = sParameterString & "Date:" & Date.Now().ToString("dd.MM.yyyy") & ChrW(13)
        sParameterString = sParameterString & "Time:" & Date.Now().ToString("HH:mm:ss") & ChrW(13)
        sParameterString = sParameterString & "PCA Version:7.9.8 / 04.09.2026" & ChrW(13)
        ' The finished multi-line string passes through mod_Strings_ReplaceMutatedVowels before it
        ' is queued as FSP254.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings.mod_Strings_ReplaceMutatedVowels(sParameterString))

        ' Opens the checksum bracket. Every WR write queued from here up to
        ' StopAndWrite_BuildChecksumOverAllWRParameterData is in between the two calls.
        Start_BuildChecksumOverAllWRParameterData()

        'Transmit FSP014 
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            ' The value is a two-character prefix followed by six hex digits for the maximum
            ' positive current, which CLng turns into a whole number. CLng rounds halves to even,
            ' so 2.5 becomes 2 and 3.5 becomes 4. The prefix is "00" when the polarity combo shows
            ' Unipolar.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        Else
            ' Any other polarity uses the prefix "80" in front of the same six digits. For
            ' example, if the digits for 100 come out as 000064, unipolar sends 00000064 and the
            ' other case sends 80000064.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        End If

        'Transmission of FSP029
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", _
        mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) & _
            mod_Convert.mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) & _
            mod_Convert.mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) & _
            mod_Convert.mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1))

        ' Like FSP029 above, one hex digit per combo is concatenated in the order D, C, B, A, so
        ' A's digit is last. With D=0, C=1, B=2, A=3 the value is "0123". SelectedIndex is -1 when
        ' nothing is selected, and it goes through mod_Functions_CheckSmallerZero before
        ' conversion.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", _
            mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) & _
            mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) & _
            mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) & _
            mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1))

        'Transmission FSP063 (MPS configuration)
        SendFSP063_MPSConfiguration()

        'Transmission FSP080, FSP081, FSP082 USIHighSpeed
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        'Transmission of FSP065 multiplexer configuration
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", _
        mod_Convert.mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & _
        mod_Convert.mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))

        'Transmission FSP033-FSP036 & FSP221 (pwm test & PWM)
        SendControllerConfTabParameters(False)

        'Transmission FSP100..FSP107 & FSP200..FSP207 Intscope
        'FSP100..FSP107 
        '   Scope trigger
        '   Scope 1..4
        'FSP200..FSP207
        '   lAct1..4
        '   lAct5..7
        '   lSet1..2
        '   lSet3..5
        '   lSoll 6..7
        SendInternalScopeParameters()

        'Transmission FSP120 (Int. function generator) & FSP121 (StartCommand)
        UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        ' Closes the checksum bracket opened after FSP254.
        StopAndWrite_BuildChecksumOverAllWRParameterData()

        'Transmission FSP013
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked = True Then
            ' Bit 2 of FSP013 follows the field-controlled checkbox. This is set after the
            ' checksum bracket has been closed.
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If
        ' FSP243 is always the last write queued by this method.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification())


    End Sub

    ''' <summary>
    ''' One handler serves the logbook, remote-control and 4-channel scope controls, and passes
    ''' their write requests to the shared send buffer with sender unchanged.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As System.Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer, UserControl_MFUintScope_4ch.evt_WriteIntoUSBSendBuffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title shows the form Name, which also carries the module position decoded
        ' below.
        Text = Name
        ' This is a project-wide variable, so loading this form resets remote control to local for
        ' the whole program.
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False

        'Get module position from form name
        If Name.Contains("USI No.:") = True Then
            ' Takes the two characters after each marker. For example, a Name containing "USI
            ' No.:03" and "Module No.:12" gives 3 and 12. Convert.ToInt32 throws if those two
            ' characters are not a number. Only the USI marker is tested before both reads.
            strctModulePosition.iUSINr = Convert.ToInt32(Name.Substring(Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Name.Substring(Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' When the marker is missing, strctModulePosition keeps whatever it held before, and
            ' loading continues with those values.
            ShowMsg("Form name decoding failed. [MFU_SE]", ShowMsgImage.Information)
        End If


        ' Searches three levels only: TabControls placed directly on the form, their TabPages, and
        ' TextBoxes placed directly on a page. Set-value boxes nested any deeper are not reset.
        For Each q_ctrl_grpBox As Control In Me.Controls
            If TypeOf q_ctrl_grpBox Is TabControl Then
                For Each q_ctrl_Tabpage As Control In q_ctrl_grpBox.Controls
                    If TypeOf q_ctrl_Tabpage Is TabPage Then
                        For Each q_ctrl As Control In q_ctrl_Tabpage.Controls
                            If TypeOf q_ctrl Is TextBox Then
                                If q_ctrl.Name.Contains("tbo_ControllerSetValue") Then
                                    ' The format follows the current culture, so the text may read
                                    ' 0.00 or 0,00.
                                    q_ctrl.Text = (0).ToString("0.00")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' Every child control below gets the position parsed above, so these assignments must come
        ' after the decoding step.
        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr

        ' Reads strctModulePosition, which is why it runs after the parse.
        USIHighSpeedConfiguration_Init()

        UserControl_MFUintScope_4ch.piParentUSINr = strctModulePosition.iUSINr                      'Important cause of multi ctrl
        UserControl_MFUintScope_4ch.piParentModuleNr = strctModulePosition.iModuleNr                'Important cause of multi ctrl
        ' The scope is given the tab name and the DAC mux control names as plain strings, so
        ' renaming those controls means changing these strings too.
        UserControl_MFUintScope_4ch.psParentTabNameDACMuxSelection = TabControllerConfiguration.Name      'Only for DAC & UserControl_USIToDACMuxControlInt
        UserControl_MFUintScope_4ch.psMuxControName_lDAC1 = "MuxControlDAC1"                             'Leave default name if you dont want two different muxes as an oszii input 
        UserControl_MFUintScope_4ch.psMuxControName_lDAC2 = "MuxControlDAC2"                             'Leave default name if you dont want two different muxes as an oszii input
        UserControl_MFUintScope_4ch.psMuxControName_lDAC3 = "MuxControlDAC3"                             'Leave default name if you dont want two different muxes as an oszii input
        UserControl_MFUintScope_4ch.psMuxControName_lDAC4 = "MuxControlDAC4"                             'Leave default name if you dont want two different muxes as an oszii input

        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        ' The child control is given the FSP name it writes its configuration to.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator" 'Needed to distinguish between different types of intFuncGens

        UserControl_MFURemoteControl.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFURemoteControl.piParentModuleNr = strctModulePosition.iModuleNr
        ' Adjusts the shared remote-control control for this module: it shows the C2 slope limiter
        ' label and hides both current-equal labels.
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = False
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = False

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUConfigurationDiagnosis.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUConfigurationDiagnosis.piParentModuleNr = strctModulePosition.iModuleNr

        DataLogger_Init()
        mod_Functions_InitDACOffsetGainSettings(Me)

        ControllerConfiguration_InitControls()
        MPS_InitControls()

        ' Setting Checked raises CheckedChanged only when the value actually changes. The direct
        ' call makes the colour and text update even if the box was already unchecked. The same
        ' pattern is repeated below.
        chk_ControllerLiveView.Checked = False       'Display of interrupt flags
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, EventArgs.Empty)       'Display of interrupt flags

        chk_EnvironmentLiveView.Checked = False      'To start up without not accepted incomming commands
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, EventArgs.Empty)       'To start up without not accepted incomming commands

        chk_MPSLiveView.Checked = False              'Display of interrupt flags
        chk_MPSLiveView_CheckedChanged(chk_MPSLiveView, EventArgs.Empty)         'Display of interrupt flags

        iTimerExtensionCounter = 0                                  'Value for timer extensions

        chk_AddConfigurationToParameters.Checked = True
        ' Nothing is passed as e here, unlike the other direct calls, which pass EventArgs.Empty.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing) 'Due to changes on chk_AddConfigurationToParameters

        ' Enables the write buttons on the main form once this module form is loaded.
        frm_Main.btn_WriteToRAM.Enabled = True
        frm_Main.btn_WriteToFlash.Enabled = True
        frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True

        'Change some controls boilerplate
        DegaussTreshholdComparatorControl.psControlName = "Degaussing"
        ' Width used when the degaussing comparator control is expanded.
        DegaussTreshholdComparatorControl.piControlSizeWidthWhenControlExpanded = 270
        DegaussTreshholdComparatorControl.psComparatorOnThresholdLabelText = "Deactivate when set value is more than"
        DegaussTreshholdComparatorControl.psComparatorOffThresholdLabelText = "Activate when set value is less than"
        ' Subscribes only after the children are configured, so shared events cannot reach
        ' half-initialised controls.
        AddHandlers()

        ' Started last, so the timer only ticks after all setup above has finished.
        TimerXXXms.Enabled = True

    End Sub

    ''' <summary>
    ''' Shared module events keep a reference to this form while subscribed. RemoveHandlers must
    ''' detach exactly the same handlers, or the form keeps receiving events after a real close.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        ' Common handlers are registered through _handler, and the same _handler is used again
        ' when they are removed.
        mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub

    ''' <summary>
    ''' Mirror of AddHandlers. It is called only from the real-close path in FormClosing.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        mod_Functions_RemoveCommonHandlers(Me, _handler)

    End Sub

    ''' <summary>
    ''' Shown fires on the first display only. bFormCompletelyLoaded becomes True after every child
    ''' control's Shown routine has run.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UserControl_MFUintScope_4ch.uc_MFUintScope_4ch_Shown()
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()
        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()
        UserControl_MFULogbook.uc_Logbook_Shown()
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing has any action. The other listed reasons let the close go ahead without
        ' calling RemoveHandlers.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling the close and minimizing keeps this instance, and its event
                    ' subscriptions, alive.
                    e.Cancel = True
                    WindowState = FormWindowState.Minimized
                Else
                    ' Real close: the shared event subscriptions are detached before the form goes
                    ' away.
                    RemoveHandlers()

                End If
                'Set it always to false due to fact the ctrl is only used once
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown

        End Select
    End Sub

    ''' <summary>
    ''' Three triggers share this handler: the tab control getting focus, the form being activated,
    ''' and the setup-form event hooked in AddHandlers. Each of them refills the USI mux combo
    ''' boxes.
    ''' </summary>
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl.GotFocus, Me.Activated

        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)
    End Sub

    Private Sub USIHighSpeedConfiguration_Init()
        Dim lstContentList As List(Of String) = New List(Of String)

        ' Finds the index of the tab page whose name matches the high-speed configuration tab.
        ' FirstOrDefault returns 0 when none matches, which selects the first tab.
        TabControl.SelectedIndex = (From x As Integer In Enumerable.Range(0, TabControl.TabPages.Count) Where TabControl.TabPages(x).Name.Equals(TabUSIHighSpeedConfiguraton.Name)).FirstOrDefault

        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr


        ' Fourteen entries are added, indices 0 to 13 in the order added, so inserting or
        ' reordering entries shifts every later index.
        lstContentList.Clear()
        'To Mux inputs (e.g.The Data which is send outside)
        lstContentList.Add("V5_OnOff & Commands (ON, OFF, RESET...)")
        lstContentList.Add("ERL Out & V5_OnOff & Commands")
        lstContentList.Add("Controller 1 set value Selected & V5_OnOff & Commands")
        lstContentList.Add("Controller 2 set value Selected & V5_OnOff & Commands")
        lstContentList.Add("Load switching system & Commands")
        lstContentList.Add("SetValue_A Received & V5_OnOff & Commands")
        lstContentList.Add("SetValue_B Received & V5_OnOff & Commands")
        lstContentList.Add("ICM Highspeed Return Channel")

        ' A bracketed range such as [19..6] covers 19 − 6 + 1 = 14 bits of a 20-bit value. This
        ' matches the 14-bit choices in the word selector list below.
        lstContentList.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value Selected [19..6] & Commands")
        lstContentList.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value Selected [19..6] & Commands")
        lstContentList.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstContentList.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value Selected [19..6] & Commands")
        lstContentList.Add("Contr. 1 act. value Selected [19..6] & Contr. 2 act. value Selected[19..6] & Commands")
        lstContentList.Add("ActValue_A Received & V5_OnOff & Commands")

        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstContentList

        lstContentList.Clear()
        ' The word selector gets three choices: the full 20 bits, the upper 14 bits or the lower
        ' 14 bits.
        lstContentList.Add("20 Bit Data")
        lstContentList.Add("Upper 14 Bit Data")
        lstContentList.Add("Lower 14 Bit Data")
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstContentList


        ' Turn casing off => : USIToSystemMuxControl07, USIToSystemMuxControl08, USIWordSelectorMuxControl3, USIWordSelectorMuxControl4
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl07.Visible = False
        ' Hides mux 07 and 08, word selectors 3 and 4, and the labels and connecting lines that
        ' belong to them, then relabels mux 05 and 06.
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl08.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl07.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.USIToSystemMuxControl08.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl07_ToUSIWordSelectorMuxControl3.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.lbl_Line_USIToSystemMuxControl08_ToUSIWordSelectorMuxControl4.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl3.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.USIWordSelectorMuxControl4.Visible = False
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl05.Text = "DAC/int. Scope system 1"
        UserControl_MFUUSIHighSpeedConfiguration.lbl_USIToSystemMuxControl06.Text = "DAC/int. Scope system 2"

        ' Called with True here, while the activation handler calls it with False.
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Only changes the checkbox's colour and caption. Load also calls it directly so the disabled
    ''' look is in place from the start.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        If chk_EnvironmentLiveView.Checked = True Then
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub

End Class
End Namespace
