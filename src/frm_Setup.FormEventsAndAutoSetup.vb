Imports System.IO
Imports System.Text

Imports ACU_Controls.USICommunication
Imports ACU_Controls.USIDevice

Imports ProjectWideVariables = Power_Config_Advanced.mod_Variables.ProjectWideVariables

Namespace Power_Config_Advanced
Partial Friend Class frm_Setup
    Inherits System.Windows.Forms.Form

#Region " Global Variables "
    ' Scape Setup state machine.
    ' Event of frm_Setup to frm_Main (fill the tool strip for direct module access).
    Private WithEvents frm_SetupProgressBar_evts As frm_ProgressBar
#End Region

#Region "Events of frm_Setup To frm_Progress."
    Private Sub frm_SetupProgressBar_evts_evt_frm_ProgressBar_Closed(ByVal sender As Object, ByVal e As ProgressBarEventArgs) Handles frm_SetupProgressBar_evts.evt_frm_ProgressBar_Closed
        If e.bShowWarningBeforeClose Then
            ' Saves the state that was running before switching to 11, so the failed step can
            ' still be known.
            iSomethingWentWrongInSetupState = iSetupState
            iSetupState = 11
            Call mod_Functions_Form_EnableTrue_DisableFalse(True)
        Else
        End If
        ' Clearing a WithEvents field also detaches its handlers. The next progress bar must be
        ' assigned again to raise events here.
        frm_SetupProgressBar_evts = Nothing
    End Sub

#End Region

#Region " Load Or Unload This Form "
    ''' <summary>
    ''' Form Load event.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Per-load state is reset before any handler can fire.
        bIgnoreConfigVerification = False

        frm_SetupProgressBar_evts = Nothing

        ' Both buttons stay disabled until the USI connection tab is shown with the device open (frm_Setup_UpdateUSIConnection).
        btn_StartUSIRescan.Enabled = False
        Me.btn_CompareExpectedUSIModuleConnection.Enabled = False

        ' Call procedure to clear the Module-Informationrecords.
        Call mod_Functions_ClearAllModuleInfosForALLModules()

        ' Add all handlers to the according event.
        Call AddHandlers()

        Call FillListBoxForModuleTypeSelection()

        ' Its important that this one is set to zero because otherwise the Size_Changed event is raised to early and causes false GUI appearance.
        Me.lb_ModuleTypeSelection.SelectedIndex = 0

        ' This Text change could also be done in the MDS section but to keep all gui stuff in one place it will be done as well here again.
        If FriendGlobal_bModuleDefinitionOverMDS = True Then
            Me.btn_CompareExpectedUSIModuleConnection.Text = "Compare expected USI module connection"
        Else
            Me.btn_CompareExpectedUSIModuleConnection.Text = "Copy defined modules to list of located modules."
        End If

        Me.TimerXXXms.Enabled = True

        ' This is the beginning of the offLine mode handling.
        If ProjectWideVariables.bFT_DeviceOpen Then
            ' A drag-and-drop start skips the automatic configuration.
            If Not FriendGlobal_DragAndDrop Then
                Call CreateAnAutomaticConfigurationNoMatterHow()
            Else
                ' Demand on the platfom. it should exist ALWAYS a valid config file. no matter how. and no matter what the Dev tool stands for.
            End If
        Else
            'offLine mode.
            ShowMessage.ShowMessage.ShowMsg("It was not possible to create an USB connection between PCA and MFU. PCA runs in off-line mode.",
                                        ShowMessage.ShowMsgImage.Info,
                                        "No USB connection")

        End If

        ' The splash screen stays up through the version request and the configuration prompts.
        frm_SplashScreen.Close()

        ' Called directly so the USI tab reflects the state after the steps above.
        Call UpdateUSIConnectionTab(Me, EventArgs.Empty)
    End Sub

    Private Sub AddHandlers()
        ' Add an event handler for the frm_MDS event that is raised if a MDS must be fetched.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Add eventhandler to run the USIrescan.
        AddHandler evt_modEvents_frmFirmwareUpdate_StartUSIsRescan_On_frmSetup, AddressOf StartUSIRescan

        AddHandler evt_modXMLFileHandling_To_frmSetup_UpdateUSIConnectionTabHandler, AddressOf UpdateUSIConnectionTab
        AddHandler evthdl_mod_XMLFileHandling_frm_Setup_CompareExpectedUSIModuleConnection_Click, AddressOf frm_Setup_btn_CompareExpectedUSIModuleConnection_Click

        AddHandler evt_modEvents_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup, AddressOf ManageDummyHSForms

        ' Add handler to the tab pages USI Configuration to display the assigned module.
        For Each objTabPage As TabPage In tc_TabControl.TabPages
            For Each objControl As Control In objTabPage.Controls
                ' The page name is compared without case. Only buttons on tp_USIConnections are
                ' wired.
                If String.Compare(objTabPage.Name, "tp_USIConnections", True) = 0 Then
                    ' If the controlname starts with "USI" then it is considered to be a "USI Button Display".
                    If TypeOf objControl Is Button Then
                        ' Button names on this page must be at least three characters long, or
                        ' Substring throws.
                        If objControl.Name.Substring(0, 3) = "USI" Then
                            AddHandler objControl.MouseDown, AddressOf Tab_USIConfiguration_ButtonClicked
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub RemoveHandlers()
        'Remove an event handler for the frm_MDS event that is raised if a MDS must be fetched.
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Remove eventhandler to run the USIrescan.
        RemoveHandler evt_modEvents_frmFirmwareUpdate_StartUSIsRescan_On_frmSetup, AddressOf StartUSIRescan

        RemoveHandler evt_modXMLFileHandling_To_frmSetup_UpdateUSIConnectionTabHandler, AddressOf UpdateUSIConnectionTab
        RemoveHandler evthdl_mod_XMLFileHandling_frm_Setup_CompareExpectedUSIModuleConnection_Click, AddressOf frm_Setup_btn_CompareExpectedUSIModuleConnection_Click

        RemoveHandler evt_modEvents_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup, AddressOf ManageDummyHSForms

        ' Remove handler to the tab pages USI Configuration to display the assigned module.
        For Each objTabPage As TabPage In tc_TabControl.TabPages
            For Each objControl As Control In objTabPage.Controls
                If String.Compare(objTabPage.Name, "tp_USIConnections", True) = 0 Then
                    ' If the controlname starts with "USI" then it is considered to be a "USI Button Display".
                    If TypeOf objControl Is Button Then
                        ' Must use the same conditions as AddHandlers so that each MouseDown
                        ' handler added there is removed here.
                        If objControl.Name.Substring(0, 3) = "USI" Then
                            RemoveHandler objControl.MouseDown, AddressOf Tab_USIConfiguration_ButtonClicked
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Prevent normal close of this Form, minimize only.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                Exit Sub
            Case CloseReason.TaskManagerClosing
                Exit Sub
            ' A user close only minimizes the form. Close reasons not listed here fall through and
            ' the form closes.
            Case CloseReason.UserClosing
                e.Cancel = True
                Me.WindowState = FormWindowState.Minimized
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                Exit Sub
        End Select
        ' The form really closes (with the main window): its handlers of the program's events go with it.
        If Not e.Cancel Then RemoveHandlers()
    End Sub
#End Region

#Region " Starting Setup Section "
    Private Sub FillListBoxForModuleTypeSelection()
        ' Declared outside the Try so the Catch can report the index that failed.
        Dim iIndex As Integer = 0
        Try
            lb_ModuleTypeSelection.Items.Clear()
            ' Walks the enum values 0 to Count-1 and assumes they have no gaps. If a value has no
            ' name, GetName returns Nothing, Regex.IsMatch throws, and the Catch reports the index
            ' where it stopped.
            For iIndex = 0 To [Enum].GetValues(GetType(enum_PCAModuleTypeNumber)).Length - 1
                If Not System.Text.RegularExpressions.Regex.IsMatch([Enum].GetName(GetType(enum_PCAModuleTypeNumber), iIndex), "_Formerly_", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' Names containing "_Formerly_" are skipped, so a list box index stops
                    ' matching the enum value after the first skip. Use GetPCAModuleTypeNumber to
                    ' map a selected description back to its type number.
                    lb_ModuleTypeSelection.Items.Add(FriendGlobal_strctAvailableModulesDefinition(iIndex).sPCADescriptionLong)
                End If
            Next
        Catch

            ShowMessage.ShowMessage.ShowMsg("Error while executing: 'FillListBoxForModuleTypeSelection'. " & _
                                        "Please check whether " & _
                                        "'enum_PCAModuleTypeNumber{" & iIndex.ToString & "}' " & _
                                        "matches the number of defined modules. Maybe even a module is double or not defined.",
                                        ShowMessage.ShowMsgImage.Warning,
                                        "[frm_Setup.FillListBoxForModuleTypeSelection()]")
        End Try
    End Sub
#End Region


#Region " Deadline Timer Event "
    ''' <summary>
    ''' Counts ticks only; the wait loop compares the count against its limit.
    ''' </summary>
    Private Sub tm_DeadManTimeOutTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_DeadManTimeOutTimer.Tick
        iDeadManCounter += 1
    End Sub
#End Region

#Region " Automaticly Configuration step by step "

    Friend Sub CreateAnAutomaticConfigurationNoMatterHow()
        Dim bContinueConfiguration As Boolean = False
        Dim dlgResult As System.Windows.Forms.DialogResult
        Dim iTimeOut_CommandAndResponse_ms As Integer
        ' The timeout reuses the progress bar constant, so changing that constant changes this
        ' wait too.
        iTimeOut_CommandAndResponse_ms = ciProgressBarType_USIRescanTimerMax ' some constant to determin timeout.
        If ProjectWideVariables.bFT_DeviceOpen Then
            ' If the timer is already running, no new request is sent and the counter is not
            ' reset. The loop below then waits on the request already pending.
            If tm_DeadManTimeOutTimer.Enabled = False Then
                '   This should be done when a responseString is received.
                mod_Variables.ProjectWideVariables.bFSP250_NiosII_SW_Version_Received = False
                ' The received flag is cleared before the send so that an older reply cannot end
                ' the wait early.
                mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP250_NIOS_SW_ Version", ""))
                ' The counter is reset together with enabling the timer so each request gets the
                ' full limit.
                iDeadManCounter = 0
                tm_DeadManTimeOutTimer.Enabled = True
            End If
            Do
                ' The counter goes up once per tick of tm_DeadManTimeOutTimer, so the wait lasts
                ' 100 timer intervals. The exit needs the counter to land exactly on the limit.
                If iDeadManCounter = iTimeOut_CommandAndResponse_ms Then
                    ShowMessage.ShowMessage.ShowMsg("frm_Setup -> CreateAnAutomaticConfigurationNoMatterHow() no replay from MFU.FSP250 after " & iTimeOut_CommandAndResponse_ms.ToString & "ms",
                        ShowMessage.ShowMsgImage.Warning,
                        "DEBUG - frm_Setup.CreateAnAutomaticConfigurationNoMatterHow")
                    tm_DeadManTimeOutTimer.Enabled = False
                    Exit Sub
                End If
                ' Pumps messages so the USB receive handler and the timer tick can run. Without
                ' this the flag and the counter never change and the loop never ends.
                Application.DoEvents()
            Loop Until mod_Variables.ProjectWideVariables.bFSP250_NiosII_SW_Version_Received = True
            ' The timer is stopped on success as well as on timeout, so the next call sends a
            ' fresh request.
            tm_DeadManTimeOutTimer.Enabled = False
            ' Read only after the version reply has arrived, so it chooses between loading from
            ' flash and building from the modules.
            If ProjectWideVariables.bMFUFSP251IsAvailable Then
                dlgResult = ShowMessage.ShowMessage.ShowMsg("Do you want to run an automatic configuration download?",
                                                           "Click YES and PCA tries to read and open the configuration file, " & _
                                                           "if any, from a connected MFU.",
                                                                    ShowMessage.ShowMsgImage.Question,
                                                                    ShowMessage.ShowMsgButtons.YesNo,
                                                                    ShowMessage.ShowMsgDefaultButton.First,
                                                                    "Automatical power supply definition.")

            Else
                dlgResult = ShowMessage.ShowMessage.ShowMsg("Do you want to run an automatic configuration?",
                                                                    "NOTE: the current Nios version doesn't support the configuration file read/write action from/to the MFU",
                                                                    ShowMessage.ShowMsgImage.Question,
                                                                    ShowMessage.ShowMsgButtons.YesNo,
                                                                    ShowMessage.ShowMsgDefaultButton.First,
                                                                    "Automatical power supply definition.")

            End If
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                ' Goes on only when this returns True; otherwise the request ends here with no
                ' further prompts.
                If frm_Main.EventuallyDisplayTheSaveDialogBeforeOpenNewFile() Then
                    ' User wnat to create a new file.
                    Call mod_Functions_Form_EnableTrue_DisableFalse(False)

                    FriendGlobal_sGenerateAutomaticConfigurationErrorMsg = ""
                    ' No matter what has been selected (saved or not, canceled or not).

                    ' Check whether the Nios version supports configuration data direct from/to MFUflash via USB, i.e. is the a featureset byte available?
                    If Not ProjectWideVariables.bMFUFSP251IsAvailable Then
                        ' Note: BETA Nios version.
                        dlgResult = ShowMessage.ShowMessage.ShowMsg("Your current Nios software running on the MFU does not yet support FSP251." & vbCrLf &
                                                                   "This FSP usually contains the necessary configuration data." & vbCrLf &
                                                                   "How would you like to proceed instead?",
                                                                   "Click CONTINUE and PCA will try to create a fundamental, new " & _
                                                                   "basic configuration using the connected hardware modules." & vbCrLf &
                                                                   "Click CANCLE to end the process.",
                                                                    ShowMessage.ShowMsgImage.Question,
                                                                    ShowMessage.ShowMsgButtons.OkCancel,
                                                                    ShowMessage.ShowMsgDefaultButton.Third,
                                                                    "Download and open configuration.")
                        If dlgResult = Windows.Forms.DialogResult.OK Then
                            ' Note: it was changed from 2 to 64
                            ProjectWideVariables.iStatusFlags_ReadingMDS = 64
                            Call CreateAnAutomaticConfigurationUsingMDS()
                        Else
                            ' The form is re-enabled only if the user cancels; the MDS read keeps it disabled.
                            Call mod_Functions_Form_EnableTrue_DisableFalse(True)
                        End If
                    Else
                        ProjectWideVariables.iStatusFlags_ReadingMDS = 128 ' This means run at the end 2 and sets the unsave changes flag
                        Dim bGetSuccessFull As Boolean = False
                        ' ############### NO USER INTERACTION ###############
                        If Not ReadCfgFromMFUFlash(False, bGetSuccessFull) Then
                            dlgResult = ShowMessage.ShowMessage.ShowMsg("No configuration file was found in the MFU. PCA can try to create " & _
                                                                       "an automatic basic configuration of the connected modules, " & _
                                                                       "in case there is a USB connection to the MFU.",
                                                                       "Click YES if you want to do this?" & vbCrLf &
                                                                       "Click NO to abort.",
                                                                        ShowMessage.ShowMsgImage.Question,
                                                                        ShowMessage.ShowMsgButtons.YesNo,
                                                                        ShowMessage.ShowMsgDefaultButton.Third,
                                                                        "Create a new configuration file automatically")

                            If dlgResult = Windows.Forms.DialogResult.Yes Then
                                Call CreateAnAutomaticConfigurationUsingMDS()
                            Else
                                ' The form is re-enabled only if the user answers No; the MDS read keeps it disabled.
                                Call mod_Functions_Form_EnableTrue_DisableFalse(True)
                            End If
                        Else
                            ' ReadCfgFromMFUFlash can return True while the read itself failed.
                            ' Rescan or compare only runs when bGetSuccessFull is True.
                            If bGetSuccessFull = True Then
                                ' if the file read from the MFU flash worked.
                                If Not CheckIfPSuIsSwitchedON() Then
                                    Call StartUSIRescan(Me, System.EventArgs.Empty)
                                Else
                                    Call frm_Setup_btn_CompareExpectedUSIModuleConnection_Click(Me, System.EventArgs.Empty)
                                End If
                                ' Or keeps the other unsaved-change bits and only adds bit 2.
                                ProjectWideVariables.iUnsavedChanges = ProjectWideVariables.iUnsavedChanges Or 2

                            End If
                        End If
                    End If
                Else
                    ' Do nothing.
                End If
            End If
        End If
    End Sub

    Friend Sub CreateAnAutomaticConfigurationUsingMDS()
        Call mod_Functions_Form_EnableTrue_DisableFalse(False)
        ' Close all opend module forms.
        RaiseEvent evt_frmSetup_To_frmMain_CloseAndRemoveAllOpenedModuleForms(Me, System.EventArgs.Empty)

        FriendGlobal_sGenerateAutomaticConfigurationErrorMsg = ""
        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
        ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = String.Empty

        ' Overwrites whatever flag value the caller set, including 128, so a run started here
        ' always uses 64.
        ProjectWideVariables.iStatusFlags_ReadingMDS = 64

        ' Only sets the state; no command is sent here.
        iSetupState = 2
    End Sub
#End Region
#Region " - - - - - - - - - GUI AND ALL THEIR EVENTS - - - - - - - - -  "

#Region " Compare Expected USI Module Connection  "
    Friend Sub frm_Setup_btn_CompareExpectedUSIModuleConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CompareExpectedUSIModuleConnection.Click
        ' False re-enables the form at once. True leaves it disabled while the MDS read runs.
        If CompareExpectedUSIModuleConnection() = False Then
            Call mod_Functions_Form_EnableTrue_DisableFalse(True)
        End If
    End Sub

    Private Function CompareExpectedUSIModuleConnection() As Boolean
        ' Initialisation to fetch the MDS of the mudules via the USB to the MFU or by XML file .
        If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile And mod_Functions_CheckIfAtLeastOneModuleIsDefined() Then
            ' Bit 2 of iStatusFlags_ReadingMDS marks MDS processing in progress. A refused call
            ' returns the default False, so the caller re-enables the form.
            If Not Convert.ToBoolean(ProjectWideVariables.iStatusFlags_ReadingMDS And 2) Then
                Call mod_Functions_Form_EnableTrue_DisableFalse(False)
                Call mod_Functions_ClearModuleInfosForALLModules_ConnectedAndMDS()
                Call ReadModuleMDSs()
                CompareExpectedUSIModuleConnection = True
            Else
                ' Module MDS processing is in progess. therefore this call is refused.
            End If
        Else
            CompareExpectedUSIModuleConnection = False
        End If
    End Function
    Private Sub ReadModuleMDSs()
        ' Status flag to read all MDS of the modules after (Re)scan of USIs changed.
        iSetupState = 2

    End Sub
#End Region

#Region " btn_StartUSIRescan_Click "
    Private Sub StartUSIRescan(ByVal sender As Object, ByVal e As EventArgs)
        ' Only sets the state to 7; nothing is sent to the MFU here.
        iSetupState = 7
    End Sub

    Private Sub btn_StartUSIRescan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StartUSIRescan.Click
        ' A rescan is refused while the PSU reports on.
        If Not CheckIfPSuIsSwitchedON() Then
            If ShowMessage.ShowMessage.ShowMsg("Are you sure that the MFU should rescan the USIs?",
                                           "",
                                           ShowMessage.ShowMsgImage.Question,
                                           ShowMessage.ShowMsgButtons.YesNo,
                                           ShowMessage.ShowMsgDefaultButton.First,
                                           "(Re)scan USIs") = Windows.Forms.DialogResult.Yes Then
                StartUSIRescan(Me, System.EventArgs.Empty)
            End If
        Else
            ShowMessage.ShowMessage.ShowMsg("The power converter is switched on, therefore no USI (re)scan can be performed at the moment." & vbCrLf & _
                                        "Turn off the power converter and start the USI (re)scan again.",
                                        ShowMessage.ShowMsgImage.Warning,
                                        "PSU is switched ON")
        End If

    End Sub
    Friend Function CheckIfPSuIsSwitchedON() As Boolean
        '###############################################
        ' Find out whether the Power supply is ON or OFF
        '###############################################
        ProjectWideVariables.bFSP242_CPUStatus_Received = False
        ' The flag was cleared before this request, so only the reply to it ends the loop. This
        ' wait uses the same tick counter and limit as the version request.
        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP242_CPU_Status", "")
        iDeadManCounter = 0
        tm_DeadManTimeOutTimer.Enabled = True
        Do Until ProjectWideVariables.bFSP242_CPUStatus_Received = True
            If iDeadManCounter >= ciProgressBarType_USIRescanTimerMax Then
                Exit Do
            End If
            Application.DoEvents()
        Loop
        tm_DeadManTimeOutTimer.Enabled = False
        If Not ProjectWideVariables.bFSP242_CPUStatus_Received Then
            ' Without a reply the state is unknown and is treated as switched on.
            CheckIfPSuIsSwitchedON = True
            Exit Function
        End If
        CheckIfPSuIsSwitchedON = ProjectWideVariables.bFSP242_CPUStatus_PSU_IsOn
    End Function

    Private Function GetPCAModuleTypeNumber(ByVal ModuleName As String) As Integer
        ' 999 is returned when no description matches. If two entries share a description, the
        ' last index wins.
        Dim iReturnValue As Integer = 999
        For index As Integer = 0 To [Enum].GetValues(GetType(enum_PCAModuleTypeNumber)).Length - 1
            If ModuleName = FriendGlobal_strctAvailableModulesDefinition(index).sPCADescriptionLong Then
                iReturnValue = index
            End If
        Next
        Return iReturnValue
    End Function
#End Region


#End Region
#Region " Setup state machine (TimerXXXms) "
    ''' <summary>
    ''' Runs the setup steps one tick at a time (see enum_Setup): states 2 to 6 read which modules the MFU
    ''' found (FSP234), fetch their module descriptors (FSP000), fill in the connected module infos and open
    ''' the forms; states 7 to 9 let the MFU rescan its USIs and then read the descriptors again. Each wait
    ''' gives up after ciProgressBarType_ReadingMDSTimerMax (USI rescan: ciProgressBarType_USIRescanTimerMax)
    ''' ticks. iStatusFlags_ReadingMDS bit 2 is set while the descriptors are read; it goes back to 0 at the end.
    ''' </summary>
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
        Select Case iSetupState
            Case enum_Setup.Idle
                ' Nothing to do.

            Case enum_Setup.ReturnToIdle
                iSetupState = enum_Setup.Idle

            Case enum_Setup.MDS_ReadMFUFSP234
                ProjectWideVariables.iStatusFlags_ReadingMDS = ProjectWideVariables.iStatusFlags_ReadingMDS Or 2
                Call mod_Functions_Form_EnableTrue_DisableFalse(False)
                sReceivedMFUFSP234Data = String.Empty
                iSomethingWentWrongTimer = 0
                Call ShowSetupProgressBar("Reading the module descriptors", ciProgressBarType_ReadingMDSTimerMax, "Asking the MFU for the connected modules...")
                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP234_SW_MDS", "")
                iSetupState = enum_Setup.MDS_WaitingForResponseWithMFUFSP234Content

            Case enum_Setup.MDS_WaitingForResponseWithMFUFSP234Content
                If sReceivedMFUFSP234Data <> String.Empty Then
                    iSetupState = enum_Setup.MDS_DecodeMFUFSP234Content
                Else
                    Call CountTicksUntilSomethingWentWrong(ciProgressBarType_ReadingMDSTimerMax)
                End If

            Case enum_Setup.MDS_DecodeMFUFSP234Content
                ' FSP234 holds two hex digits for each USI 0 to 11; bit n-1 of them is set if module n answered
                ' the MFU's last USI scan. Module 0 of USI 0 is the MFU itself, which is answering.
                Call mod_Functions_ClearModuleInfosForALLModules_ConnectedAndMDS()
                For iUSINumber As Integer = 0 To 11
                    Dim iConnectedModules As Integer = 0
                    If sReceivedMFUFSP234Data.Length >= (iUSINumber + 1) * 2 Then
                        iConnectedModules = Convert.ToInt32(sReceivedMFUFSP234Data.Substring(iUSINumber * 2, 2), 16)
                    End If
                    For iModuleNumber As Integer = 0 To 8
                        ' Bit 0 (module connected) is set again from this scan only.
                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes = FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes And Not 1
                        If (iUSINumber = 0 And iModuleNumber = 0) OrElse (iModuleNumber > 0 AndAlso Convert.ToBoolean(iConnectedModules And (1 << (iModuleNumber - 1)))) Then
                            FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes = FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes Or 1
                            ' The answer is stored into FriendGlobal_strctModuleInfo(...).MDS by DecodeUSIString.
                            mod_Events_WriteIntoUSBSendBuffer("RD", iUSINumber, iModuleNumber, "FSP000_ModulDescriptorStructure", "")
                        End If
                    Next
                Next
                iSomethingWentWrongTimer = 0
                If frm_SetupProgressBar_evts IsNot Nothing Then frm_SetupProgressBar_evts.psElementNameOrText = "Reading the module descriptors (FSP000)..."
                iSetupState = enum_Setup.MDS_LoadForms

            Case enum_Setup.MDS_LoadForms
                ' Waits until every connected module has sent its descriptor.
                If Not AllModuleDescriptorsOfTheConnectedModulesReceived() Then
                    Call CountTicksUntilSomethingWentWrong(ciProgressBarType_ReadingMDSTimerMax)
                    Exit Sub
                End If
                FriendGlobal_sGenerateAutomaticConfigurationErrorMsg = ""
                For iUSINumber As Integer = 0 To 11
                    For iModuleNumber As Integer = 0 To 8
                        If mod_Functions_CheckIfARealModuleIsConnected(iUSINumber, iModuleNumber) Then
                            If mod_Functions_ConvertMDSStringsAndFillModuleInfoConnected(iUSINumber, iModuleNumber) Then
                                ' An automatic configuration defines every connected module it knows.
                                If Convert.ToBoolean(ProjectWideVariables.iStatusFlags_ReadingMDS And 64) Then
                                    FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes = FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes Or 16
                                End If
                            End If
                        End If
                    Next
                Next
                If Convert.ToBoolean(ProjectWideVariables.iStatusFlags_ReadingMDS And 64) Then
                    Call mod_Functions_CopyModuleInfo_MinRequirementsForPCA_RelatedTo_Connected()
                End If
                ' The buttons show the result and the forms of all defined modules are opened.
                Call frm_Setup_UpdateUSIConnection(True)
                iSetupState = enum_Setup.MDS_UpdateEverythingThatIsDisplayedForTheUser

            Case enum_Setup.MDS_UpdateEverythingThatIsDisplayedForTheUser
                Call CloseSetupProgressBar()
                RaiseEvent evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtons(Me, System.EventArgs.Empty)
                If Convert.ToBoolean(ProjectWideVariables.iStatusFlags_ReadingMDS And 64) Then
                    ' A new automatic configuration is not saved yet.
                    ProjectWideVariables.iUnsavedChanges = ProjectWideVariables.iUnsavedChanges Or 2
                    Call mod_Functions_SetAsteriskInFormTitelText(Me, True)
                End If
                If FriendGlobal_sGenerateAutomaticConfigurationErrorMsg <> "" Then
                    ShowMessage.ShowMessage.ShowMsg(FriendGlobal_sGenerateAutomaticConfigurationErrorMsg,
                                                    ShowMessage.ShowMsgImage.Warning,
                                                    "Module descriptors")
                End If
                iSetupState = enum_Setup.Done

            Case enum_Setup.USI_WriteMFUFSP234
                Call mod_Functions_Form_EnableTrue_DisableFalse(False)
                iUSIRescanTimer = 0
                iSomethingWentWrongTimer = 0
                Call ShowSetupProgressBar("USI (re)scan", ciProgressBarType_USIRescanTimerMax, "The MFU rescans its USIs...")
                ' An empty write of FSP234 starts the USI rescan in the MFU.
                mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP234_SW_MDS", "")
                sMFU_FSP242_CPUStatus_Data = String.Empty
                ProjectWideVariables.bFSP242_CPUStatus_Received = False
                iSetupState = enum_Setup.USI_WaitingForMFUFSP242Response

            Case enum_Setup.USI_WaitingForMFUFSP242Response
                ' The MFU answers the CPU status again once the rescan lets it transfer data.
                iUSIRescanTimer += 1
                If ProjectWideVariables.bFSP242_CPUStatus_Received Then
                    If Not ProjectWideVariables.bFSP242_CPUStatus_MFU_CannotTransferAnyDataRightNow Then
                        iSetupState = enum_Setup.USI_UpdateEverythingThatIsDisplayedForTheUser
                        Exit Sub
                    End If
                    ProjectWideVariables.bFSP242_CPUStatus_Received = False
                End If
                If iUSIRescanTimer Mod ciTimerExtensionCounterMax = 1 Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP242_SW_CPU_Status", "")
                End If
                Call CountTicksUntilSomethingWentWrong(ciProgressBarType_USIRescanTimerMax)

            Case enum_Setup.USI_UpdateEverythingThatIsDisplayedForTheUser
                Call CloseSetupProgressBar()
                Call mod_Events_frmSetup_To_frmFirmwareUpdate_USIScanDone(Me, System.EventArgs.Empty)
                ' After the (re)scan the descriptors of the modules are read again.
                Call ReadModuleMDSs()

            Case enum_Setup.SomethingWentWrong
                Call CloseSetupProgressBar()
                ShowMessage.ShowMessage.ShowMsg("The MFU did not answer in time." & vbCrLf &
                                                "Setup step: {" & [Enum].GetName(GetType(enum_Setup), iSomethingWentWrongInSetupState) & "}",
                                                ShowMessage.ShowMsgImage.Warning,
                                                "Something went wrong")
                iSetupState = enum_Setup.Aborted

            Case enum_Setup.SetupWasStoppedManually
                Call CloseSetupProgressBar()
                ShowMessage.ShowMessage.ShowMsg("The setup was stopped manually." & vbCrLf &
                                                "Setup step: {" & [Enum].GetName(GetType(enum_Setup), iSomethingWentWrongInSetupState) & "}",
                                                ShowMessage.ShowMsgImage.Information,
                                                "Stopped manually")
                iSetupState = enum_Setup.Aborted

            Case enum_Setup.Aborted
                ProjectWideVariables.iStatusFlags_ReadingMDS = 0
                Call frm_Setup_UpdateUSIConnection(False)
                Call mod_Functions_Form_EnableTrue_DisableFalse(True)
                iSetupState = enum_Setup.ReturnToIdle

            Case enum_Setup.Done
                ProjectWideVariables.iStatusFlags_ReadingMDS = 0
                Call mod_Functions_Form_EnableTrue_DisableFalse(True)
                iSetupState = enum_Setup.ReturnToIdle
        End Select
    End Sub

    ''' <summary>
    ''' Counts one tick of a wait; after iMax ticks the step that waited is kept and the setup goes to SomethingWentWrong.
    ''' </summary>
    Private Sub CountTicksUntilSomethingWentWrong(ByVal iMax As Integer)
        iSomethingWentWrongTimer += 1
        If iSomethingWentWrongTimer > iMax Then
            iSomethingWentWrongInSetupState = iSetupState
            iSetupState = enum_Setup.SomethingWentWrong
        End If
    End Sub

    Private Function AllModuleDescriptorsOfTheConnectedModulesReceived() As Boolean
        For iUSINumber As Integer = 0 To 11
            For iModuleNumber As Integer = 0 To 8
                If mod_Functions_CheckIfARealModuleIsConnected(iUSINumber, iModuleNumber) And String.IsNullOrEmpty(FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MDS.s_wModuleClass) Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    Private Sub ShowSetupProgressBar(ByVal sText As String, ByVal iMax As Integer, ByVal sElementNameOrText As String)
        Call CloseSetupProgressBar()
        ' Closing it by hand stops the setup (frm_SetupProgressBar_evts_evt_frm_ProgressBar_Closed).
        frm_SetupProgressBar_evts = New frm_ProgressBar(New ProgressBarEventArgs(6, sText, iMax, 0, sElementNameOrText, True, True), 0, 0)
    End Sub

    Private Sub CloseSetupProgressBar()
        ' Let go of the events first: a progress bar removed by the program does not stop the setup. Dispose (not Close)
        ' so that its "Do you really want to abort?" question is not asked.
        Dim frmProgressBar As frm_ProgressBar = frm_SetupProgressBar_evts
        frm_SetupProgressBar_evts = Nothing
        If frmProgressBar IsNot Nothing Then
            frmProgressBar.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the answers the setup waits for: the connected modules (FSP234) and the CPU status (FSP242) of the MFU.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        If e.iUSINr = 0 And e.iModuleNr = 0 Then
            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP234_SW_MDS")
                    sReceivedMFUFSP234Data = e.sData
                Case mod_Convert_FSPStringIntoInteger("FSP242_SW_CPU_Status")
                    sMFU_FSP242_CPUStatus_Data = e.sData
            End Select
        End If
    End Sub
#End Region

#Region " USI connection tab "
    ''' <summary>
    ''' Shows on every USI button the module defined for the slot (or, if none is, the one connected), coloured:
    ''' green = defined and connected module match, coral = defined but not connected, yellow = connected but not defined
    ''' or not matching. With bIgnoreConfigVerification (File>Settings) a defined module is not checked against the
    ''' connected one. With bLoadActiveUSIModules the forms of all defined modules are opened as well.
    ''' </summary>
    Friend Sub frm_Setup_UpdateUSIConnection(ByVal bLoadActiveUSIModules As Boolean)
        Dim iUSINumber, iModuleNumber As Integer
        For Each objControl As Control In tp_USIConnections.Controls
            If TypeOf objControl Is Button AndAlso objControl.Name.StartsWith("USI_") AndAlso objControl.Name.Length = 9 Then
                iUSINumber = Integer.Parse(objControl.Name.Substring(4, 2))
                iModuleNumber = Integer.Parse(objControl.Name.Substring(7, 2))
                With FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber)
                    Dim bConnected As Boolean = Convert.ToBoolean(.iAttributes And 1)
                    If .MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                        objControl.Text = .MinRequirementsForPCA.sPCADescriptionShort
                        If bIgnoreConfigVerification Or (bConnected And Convert.ToBoolean(.iAttributes And 65536)) Then
                            objControl.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                        ElseIf Not bConnected Then
                            objControl.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                        Else
                            objControl.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
                        End If
                    ElseIf bConnected Then
                        objControl.Text = .Connected.sPCADescriptionShort
                        objControl.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
                    Else
                        objControl.Text = " "
                        objControl.BackColor = SystemColors.Control
                    End If
                End With
            End If
        Next
        Call CustomizeAppearanceRelatedToUSIGap()
        btn_StartUSIRescan.Enabled = ProjectWideVariables.bFT_DeviceOpen
        btn_CompareExpectedUSIModuleConnection.Enabled = ProjectWideVariables.bFT_DeviceOpen
        If bLoadActiveUSIModules Then
            Call frm_Setup_LoadActiveUSIModules()
        End If
        Call mod_Events_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A left click puts the module type chosen in the list into a slot only while the setup is enabled.
    ''' </summary>
    Private Sub chk_EnableUSIConnectionSetup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnableUSIConnectionSetup.CheckedChanged
        lb_ModuleTypeSelection.Enabled = chk_EnableUSIConnectionSetup.Checked
        If chk_EnableUSIConnectionSetup.Checked Then
            chk_EnableUSIConnectionSetup.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        Else
            chk_EnableUSIConnectionSetup.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' A module form asks for a dummy module's USI connection (high speed transfer): the setup is brought up with the
    ''' USI connection setup enabled, so that the dummy module can be put into its slot.
    ''' </summary>
    Private Sub ManageDummyHSForms(ByVal sender As Object, ByVal e As MyGenericEventArgs)
        tc_TabControl.SelectedTab = tp_USIConnections
        chk_EnableUSIConnectionSetup.Checked = True
        rtf_ModuleInfoAndMDSContent.Text = "USI connection of the dummy module asked for by " & e.sStringArg & ":" & vbNewLine &
                                           "choose the module type in the list and left click its USI slot."
        RaiseEvent evt_frmSetup_To_frmMain_BringToFront(Me, System.EventArgs.Empty)
    End Sub
#End Region
End Class
End Namespace
