Imports ACU_Controls
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Friend Class uc_DataStorage

#Region " Interface "
    ''' <summary>
    ''' Optional for filter controls. Implementation is checked at run time before the labeling is
    ''' passed.
    ''' </summary>
    Public Interface Ilst_sLabeling
        Sub lst_sLabeling(ByVal lst As List(Of String))
    End Interface

    ''' <summary>
    ''' Aufgrund der Einfachheit des Usercontrols wurde hier statt einem Save auf eine Klasse
    ''' das Save auf ein Event umgestiegen, so dass nur ein einfaches Interface notwendig ist.
    ''' So ist es dem MFU überlassen, zu welchem Zeitpunkt die Daten hier hin übergeben werden.
    ''' Wird unbedingt immer übergeben, falls die Tabseite angewählt wird oder erst unmittelbar
    ''' vor dem Download, ist dem MFU überlassen.
    ''' Momentan schreibt das MFU die Daten in das Usercontrol hinein, sobald die neue
    ''' Index-Auswahl getroffen, oder auch das Usercontrol aus dem Fokus entfernt wird.
    ''' </summary>
    ''' <remarks></remarks>
    Public Interface Ilst_sMeassuredValues
        ''' <summary>
        ''' Optional as well. Only filter controls that implement it receive the downloaded values.
        ''' </summary>
        Sub lst_sMeassuredValues(ByVal lst As List(Of String))
    End Interface
#End Region

#Region " Enumerations "
    ''' <summary>
    ''' Idle must stay at 0, because iDataStorageState starts as 0. The order of the members also
    ''' drives the progress bar.
    ''' </summary>
    Enum enum_DataStorageState
        Idle
        ReturnToIdle
        MeasureValues
        ReadMFUFSP250
        ProcessMFUFSP250Response
        ReadMFUFSP001
        ProcessMFUFSP001Response
        ReadModuleFSP017_DataStorageStatus
        ProcessResultFSP017_DataStorageStatus
        ReadModuleFSP018_DataStorageCfg
        ProcessResultFSP018_DataStorageCfg
        FSP018_DataStorageCfg_SetBit47DownTo44_ClrAllOtherBits
        FSP018_DataStorageCfg_SetBit_0_ResetCmd
        FSP018_DataStorageCfg_ClrBit_0_ResetCmd
        FSP017_DataStorageStatus_CheckIfStatusIsZero
        FSP018_DataStorageCfg_SetBit_8_ExtTriggerCmd
        FSP017_DataStorageStatus_CheckIfBit_2_TriggerConditionDetectedIsSet
        FSP018_DataStorageCfg_ClrBit_8_ExtTriggerCmd
        FSP017_DataStorageStatus_CheckIfBit_0_WriteCompleteIsSet
        ReadMFUFSP242
        ProcessMFUFSP242Response
        FSP018_DataStorageCfg_SetBit_4_RdEnable
        LockTheControllerIfDesired
        ConfigureUSINumberForMFUFSP225
        StartDataStorageDataCapturing
        WaitForResultMFUFSP225
        ProcessFSP225MeassuredValues
        SomethingWentWrong
        DataMeasurementWasStoppedManually
        Aborted
        Done
    End Enum
#End Region

#Region " Events "
    '------------------------------------------------------------------------------------------------------------
    '   Event to send the written commands directly into the global USBSendBuffer
    '------------------------------------------------------------------------------------------------------------
    Friend Event evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As USICommunication)
    '------------------------------------------------------------------------------------------------------------
    '   Event to inform about the measurement start/end
    '------------------------------------------------------------------------------------------------------------
    Friend Event evt_uc_StartOrEndOfDataMeasurementDetected(ByVal sender As Object, ByVal e As MyGenericEventArgs)
    '------------------------------------------------------------------------------------------------------------
    '   Event to inform about the data download start/end
    '------------------------------------------------------------------------------------------------------------
    Friend Event evt_uc_StartOrEndOfDataDownloadDetected(ByVal sender As Object, ByVal e As MyGenericEventArgs)
#End Region

#Region " Declarations "
    ''' <summary>
    ''' Only used to convert the address count into the number of values shown.
    ''' </summary>
    Private iBitPerAddress As Integer = 32                  ' Die Anzahl Datenbits je Adresse im Datastorage. Normalerweise 32, im case of HS SAR ADC jetzt aber 64.
    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1
    Private sParentName As String = String.Empty            ' Used to decide, wether this function is executed or not, depending on this name and the selected Tab
    Private lst_uc_DS_Filter_x As New List(Of UserControl)  ' Stores the passed filter UserControls
    Private lst_Labeling As New List(Of List(Of String))    ' Stores the labeling for each DS_Filter_x
    Private sMFU_FSP001_ModuleStatus_Data As String          ' Globally used string to store the response of MFU-FSP001_ModuleStatus
    Private sMFU_FSP225_SWHighSpeedStreamSynchronized_Data As String = String.Empty      ' Globally used string to store the response of MFU-FSP225_SWHighSpeedStreamSynchronized, which itself contains the ADC measurements sent by all modules.
    Private iSomethingWentWrongTimer As Integer = 0
    Private iSomethingWrongTimerMax As Integer = 40         ' Max loop while trying to reach a state
    Private bUserControlCompletelyLoaded As Boolean = False     ' Variable to check if the usercontrol is completely loaded
    Private bParentFormCompletelyLoaded As Boolean = False     ' Variable to check if the parent form is completely loaded
    Private iSomethingWentWrongInADCCalibrationState As Integer = 0     ' Variable to save the state in which the DataStorage Measurement must be stopped
    Private iDataStorageState As Integer = 0                                   ' Aktuelle Zustand/Step bei der Kalibrierung
    Private iDataStorageNextState As Integer = 0                               ' Nachfolgezustand der Kalibrierung, wenn der aktuelle erreicht ist
    Private lst_sMeassuredValues As New List(Of String)     ' Used to save the USI measured values coming from the ADC module
    Private iSkipTimerExecutionCounter As Integer
    Private sFSP017_DataStorageStatus_Data As String = String.Empty
    Private iExpectedDataFromDataStorageModul As Integer = 0
    Private sFSP018_DataStorageCfg_Data As String = String.Empty
    Private bJustReadSettings As Boolean = False    ' To be able to read the settings from the hardware
    Private bDataReadyToDownload As Boolean = False   ' To verify if the loading process can be started (at least we have one measured value)
    Private bSuppressMessage As Boolean = False ' Used to prevent useless messagebox from showing up
    Private bDataNotDownloadedYet As Boolean = False    ' Used to anounce, if new data should be measured
    Private bDataStorageAborted As Boolean = False      ' Used to detect the abort
    ''' <summary>
    ''' Starts as an empty placeholder, so Controls.Remove and Enabled have a target before any data
    ''' source is chosen.
    ''' </summary>
    Private myUC As New UserControl
    Private iSomethingWrongTimerMaxMem As Integer
#End Region

#Region " Properties "
    <System.ComponentModel.Description("Anzahl Datenbits je Adresse im DataStorage. 32 Bits oder 64 Bits"), System.ComponentModel.DefaultValue("32")> _
    Friend Property piBitPerAddress() As Integer
        Get
            Return iBitPerAddress
        End Get
        Set(ByVal value As Integer)
            iBitPerAddress = value
        End Set
    End Property

    <System.ComponentModel.Description("USI-Nummer des Parent-Moduls"), System.ComponentModel.DefaultValue("-1")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
    End Property

    <System.ComponentModel.Description("Module-Nummer des Parent-Moduls"), System.ComponentModel.DefaultValue("-1")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
    End Property

    <System.ComponentModel.Description("Die Einträge der MuxControls sind modulabhängig und müssen daher vom ParentForm übergeben werden."), _
    System.ComponentModel.DefaultValue("")> _
    Friend Property plstDataSourceEntriesADV() As List(Of MultiDimList)
        Get
            ' Only the setter does work. Reading the property gives Nothing.
            Return Nothing
        End Get
        Set(ByVal value As List(Of MultiDimList))
            FillDataSourceMuxControlComboBoxADV(value)
        End Set
    End Property
#End Region

#Region " Private Methods "
    Private Sub LoadThisUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ProjectWideVariables.bDoNotSetAsterisk = True    ' Suppress warning
        InitControls()
        iDataStorageState = enum_DataStorageState.Idle
        MyOwnProgressBar.Minimum = 0
        MyOwnProgressBar.Value = 0
        ' Added here and removed in Dispose. Every loaded instance receives all forwarded replies
        ' and filters them in the handler.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ProjectWideVariables.bDoNotSetAsterisk = False
    End Sub

    ''' <summary>
    ''' Description: Needs to be called when the parent form is completely loaded
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Friend Sub uc_DataStorage_Shown()
        ' Must be called after the control has been placed on its tab page. This is the only place
        ' where the timer starts, so until then the "Timer NOT running!" label stays visible.
        If Me.Parent IsNot Nothing Then sParentName = Me.Parent.Name
        If iParentUSINr < 0 Or iParentModuleNr < 0 Or sParentName = String.Empty Then
            ShowMsg("Not all 'uc_DataStorge' variables initialized - DEBUG!", ShowMsgImage.MsgError, "Debug", "Microsoft Sans Serif", 8)
        Else
            Timer100ms.Enabled = True
            lbl_TimerNotRuning.Visible = False
            bParentFormCompletelyLoaded = True
            bUserControlCompletelyLoaded = True
        End If
    End Sub

    Private Sub InitControls()
        'Stellt die Controls auf den Default-Zustand ein.
        'Zunächst den Event-Handler einschalten
        mxc_DataSource_MultiplexerControlChanged(Me, EventArgs.Empty)
        btn_StartStopMeasurement.Text = "Start measurement"
        'Default ist ausgesprungen
        chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Enabled = False
        'From now multiplexed in ParentForm
        If mxc_DataSource.pcboMuxItems.Count > 1 Then mxc_DataSource.Enabled = True Else mxc_DataSource.Enabled = False
        rdo_FSP017_ReadComplete.AutoCheck = False
        rdo_FSP017_ReadComplete.Enabled = False
        rdo_FSP017_TriggerConditionDetected.AutoCheck = False
        rdo_FSP017_TriggerConditionDetected.Enabled = False
        rdo_FSP017_WriteComplete.AutoCheck = False
        rdo_FSP017_WriteComplete.Enabled = False
        lbl_NumberOfMeasuredValues.Text = "0"
        chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Checked = False
        chk_EnableControllerLockDuringDownload.Enabled = False
        chk_EnableControllerLockDuringDownload.Checked = False
        btn_DownloadMeasurements.Enabled = False
    End Sub

    ''' <summary>
    ''' Only direct children of this control are reset. Controls nested in the filter control keep
    ''' their colour.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        For Each obj As Control In Me.Controls
            If TypeOf (obj) Is TextBox Or TypeOf (obj) Is ComboBox Then
                obj.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next
    End Sub

    Private Sub mxc_DataSource_MultiplexerControlChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mxc_DataSource.evt_MuxControlSelectedIndexORInvertCheckedChanged
        ' The previous filter control is only removed from Controls, not disposed, so its settings
        ' survive a change of source.
        If myUC IsNot Nothing Then Controls.Remove(myUC) ' No matter where this control is, remove it and add it on the right location
        If mxc_DataSource.piMuxSelectedIndex >= 0 Then
            If lst_uc_DS_Filter_x.Count > 0 Then
                ' The selected index addresses lst_uc_DS_Filter_x and lst_Labeling in parallel.
                ' Both lists must have at least as many entries as the combo box.
                myUC = lst_uc_DS_Filter_x.Item(mxc_DataSource.piMuxSelectedIndex)
                If myUC IsNot Nothing Then
                    If myUC.GetType.GetInterfaces.Contains(GetType(Ilst_sLabeling)) Then
                        DirectCast(myUC, Ilst_sLabeling).lst_sLabeling(lst_Labeling.Item(mxc_DataSource.piMuxSelectedIndex))
                    End If
                End If
                If myUC IsNot Nothing Then
                    Controls.Add(myUC)
                    myUC.BringToFront()
                End If
                If myUC Is Nothing Then btn_StartStopMeasurement.Enabled = False Else btn_StartStopMeasurement.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Description: Needed to get the labelling right
    ''' </summary>
    ''' <param name="lst"></param>
    ''' <remarks>
    ''' The filter UserControls are not disposed of when they are replaced, only hidden.
    ''' This is to not lose any settings.
    ''' </remarks>
    Private Sub FillDataSourceMuxControlComboBoxADV(ByVal lst As List(Of MultiDimList))

        ' An empty list leaves the current entries in place and only reports it.
        If lst.Count = 0 Then
            ShowMsg("Not all 'uc_DataStorge' variable initialized - DEBUG!", ShowMsgImage.MsgError, "Debug", "Microsoft Sans Serif", 8)
        Else
            ' The three collections are cleared and refilled together, so index i refers to the
            ' same entry in each.
            mxc_DataSource.pcboMuxItems.Clear()
            lst_uc_DS_Filter_x.Clear()
            lst_Labeling.Clear()
            For Each ComboBoxUItemMultiDimList As MultiDimList In lst
                'Add to the combobox list of possible filter_x UserControls
                mxc_DataSource.pcboMuxItems.Add(ComboBoxUItemMultiDimList.sComboBoxItem)
                'Add to the list of filter_x UserControls which will be shown upon ComboboxIndexChange
                lst_uc_DS_Filter_x.Add(ComboBoxUItemMultiDimList.uc_DS_Filter_x)
                'Add the labeling for the combobox based on the selected filter_x UserControl in the combobox
                lst_Labeling.Add(ComboBoxUItemMultiDimList.lstLabeling)
            Next
            mxc_DataSource.ChangeAllFieldBackColorsToUnchangedFieldContent()
            'From now in ParentForm
            If lst.Count > 1 Then mxc_DataSource.Enabled = True Else mxc_DataSource.Enabled = False
        End If
    End Sub

    Private Sub chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.CheckedChanged
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        If chk.Checked Then
            ShowMsg("WARNING:" & vbNewLine & _
            "serious problems may occur in the operation of the power supply if the data download is performed when the power supply is switched on." & vbNewLine & _
            "During the download, any measured value that may be continuously transmitted by the module is NOT received by the MFU.", _
            "If the data is to be transferred despite the power supply being switched on, it is urgently recommended to active the controller lock during the download.", _
            ShowMsgImage.MsgWarning, ShowMsgButtons.MsgOK, ShowMsgDefaultButton.ButtonCancel, "WARNING", "Microsoft Sans Serif", 8)
            ' With recorded data available, allowing a download with the PSU on enables the
            ' download button right away.
            If bDataReadyToDownload And bDataNotDownloadedYet Then btn_DownloadMeasurements.Enabled = True
        Else
            ' Suppresses the lock warning while the lock checkbox is cleared together with this
            ' one below.
            bSuppressMessage = True
        End If
        chk_EnableControllerLockDuringDownload.Checked = chk.Checked
        chk_EnableControllerLockDuringDownload.Enabled = chk.Checked
        bSuppressMessage = False
    End Sub

    ''' <summary>
    ''' Warns only when the lock is cleared while bSuppressMessage is False, i.e. by the user rather
    ''' than by the overwrite checkbox.
    ''' </summary>
    Private Sub chk_EnableControllerLockDuringDownload_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnableControllerLockDuringDownload.CheckedChanged
        'This message shall only be seen, if the power supply checkbox is checked already but the lock checkbox is unchecked.
        If Not DirectCast(sender, CheckBox).Checked And Not bSuppressMessage Then
            ShowMsg("WARNING:" & vbNewLine & _
            "It is strongly recommended to lock the controller during the download. " & _
            "This prevents undefined behavior of the controller." & vbNewLine & _
            "During the download, any measured value that may be continuously transmitted by the module is NOT received by the MFU.", _
            "", ShowMsgImage.MsgWarning, ShowMsgButtons.MsgOK, ShowMsgDefaultButton.ButtonCancel, "WARNING", "Microsoft Sans Serif", 8)
        End If
    End Sub

    Private Sub btn_MeasureValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StartStopMeasurement.Click
        ' Start is only possible from Idle. In any other state, including a download, the same
        ' button requests a manual stop.
        If iDataStorageState = enum_DataStorageState.Idle Then
            RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(True, 0, String.Empty, Nothing))
            iDataStorageState = enum_DataStorageState.MeasureValues
        Else
            iSomethingWentWrongInADCCalibrationState = iDataStorageState
            iDataStorageState = enum_DataStorageState.DataMeasurementWasStoppedManually
        End If
    End Sub

    ''' <summary>
    ''' The download starts at ReadMFUFSP001 and skips the version check done for a measurement. The
    ''' start event is raised before the state changes.
    ''' </summary>
    Private Sub btn_DownloadMeasurements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DownloadMeasurements.Click
        btn_DownloadMeasurements.Enabled = False
        btn_ReadDataStorageSettings.Enabled = False
        ' Must be done here to suppress errors coming from the LeCroy
        RaiseEvent evt_uc_StartOrEndOfDataDownloadDetected(Me, New MyGenericEventArgs(True, 0, String.Empty, Nothing))
        iDataStorageState = enum_DataStorageState.ReadMFUFSP001
    End Sub

    ''' <summary>
    ''' Reads status, then configuration, and ends through Done without writing anything.
    ''' bJustReadSettings selects that branch in ProcessResultFSP018_DataStorageCfg.
    ''' </summary>
    Private Sub btn_ReadDataStorageSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadDataStorageSettings.Click
        bJustReadSettings = True
        iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
        iDataStorageNextState = enum_DataStorageState.ReadModuleFSP018_DataStorageCfg
    End Sub

    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        Try
            ' And binds tighter than Or, so a reply is accepted in three cases: it comes from this
            ' control's USI/module, or it is an MFU (0/0) reply for FSP001, or an MFU reply for
            ' FSP225. All operands are evaluated, because And/Or do not short-circuit.
            If Me.Parent IsNot Nothing And e.iUSINr = iParentUSINr And e.iModuleNr = iParentModuleNr Or _
                Me.Parent IsNot Nothing And e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 1 Or _
                Me.Parent IsNot Nothing And e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 225 Then
                Select Case e.iFSP
                    Case 1
                        sMFU_FSP001_ModuleStatus_Data = e.sData
                    Case 17
                        sFSP017_DataStorageStatus_Data = e.sData
                    Case 18
                        sFSP018_DataStorageCfg_Data = e.sData
                    ' This Case value is computed on every call. If it equals 1, 17 or 18, the
                    ' earlier Case wins.
                    Case mod_Convert_FSPStringIntoInteger("FSP225_SW_HighSpeedStream_Synchronized")
                        sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = e.sData
                End Select
            End If
        Catch ex As Exception
            ShowMsg(ex, "uc_DataStorage - EvaluateResponseOfReadFSPxx_Event", ShowMsgImage.MsgError)
        End Try
    End Sub

    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick
        Try
            ' Bear in mind: this timer execute the NEXT code approximately every 100ms.
            ' Example: if the code takes originally 220ms to execute, so after 3 clock pulses the next code will be executed         ' Nothing to do if the USB is already in use by the flash process
            If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
                ' Skip this clock pulse if the USB has not been emptied yet
                If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                    iSkipTimerExecutionCounter = 0
                    ' Here we verify if the parent page is selected. We cannot use the standard Visible property since the page must be visible
                    ' to be selected. We check also if the name of the parent page is the same as the one which called this function.
                    ' We also verify that the software is not being minimized (otherwise the parent form is considered by the software as active)
                    'We only let the function execute if the page is linked to the module
                    Dim tp As TabPage = DirectCast(Parent, TabPage) ' It's important to set no other object in front of the usercontrol, otherwise it fails
                    Dim tc As TabControl = DirectCast(tp.Parent, TabControl)
                    ' The state machine only advances when all of these hold: this control's tab
                    ' is the selected tab, the form is not minimized, the form is the thread's
                    ' active window, and the module's attribute bit &H10000 is set. Otherwise it
                    ' pauses, and the timeout counter pauses with it. The casts above throw unless
                    ' the parent is a TabPage inside a TabControl.
                    If sParentName = tc.SelectedTab.Name And Not Me.ParentForm.WindowState = FormWindowState.Minimized _
                        And GetActiveWindow() = Me.ParentForm.Handle _
                        And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And &H10000) Then
                        ' The global variable FriendGlobal_iUSBSendingBufferFilledInPercent is a value which increases with the number of bytes sent by the USB. This duration is directly
                        ' proportional to the length of the written variables. Now we do a check: if the DataStorage measurement/download
                        ' takes longer than the maximum specified, then something went wrong. The specified maximum time takes the length 
                        ' of the data to write into account (e.g. 15 bytes for FSP025), whereby a write-time factor (e.g. 4) is considered.
                        ' In this way we assure that no false error message appears.
                        If iSomethingWentWrongTimer >= iSomethingWrongTimerMax Then
                            iSomethingWentWrongInADCCalibrationState = iDataStorageState
                            iDataStorageState = enum_DataStorageState.SomethingWentWrong
                        End If
                        If iDataStorageState <> enum_DataStorageState.Idle Then
                            'Set ProgressBar state
                            MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_DataStorageState)).Length
                            ' The progress bar shows the enum ordinal out of the number of enum
                            ' names. Example: WaitForResultMFUFSP225 is 25 of 31. Reordering the
                            ' enum changes the bar. The number in brackets is the current timeout
                            ' count.
                            MyOwnProgressBar.Value = iDataStorageState
                            MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_DataStorageState), iDataStorageState) & " (" & iSomethingWentWrongTimer.ToString & ")"
                        Else
                            MyOwnProgressBar.Maximum = 100 : MyOwnProgressBar.Value = 0
                            MyOwnProgressBar.Text = "Idle"
                        End If
                        Select Case iDataStorageState
                            Case enum_DataStorageState.Idle
                                ' Do Nothing

                            Case enum_DataStorageState.ReturnToIdle ' Check point for all other instancies, after each other process has been done or merely aborted.
                                ' The download button is only re-enabled for data recorded in a
                                ' run that was not aborted. An aborted run also forgets any
                                ' earlier undownloaded data.
                                If bDataNotDownloadedYet And Not bDataStorageAborted Then btn_DownloadMeasurements.Enabled = True
                                If bDataNotDownloadedYet And bDataStorageAborted Then bDataNotDownloadedYet = False
                                bDataStorageAborted = False
                                If iSomethingWrongTimerMaxMem > 0 Then iSomethingWrongTimerMax = iSomethingWrongTimerMaxMem
                                ' Both end events are raised on every return to idle, whichever
                                ' process was running.
                                RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
                                RaiseEvent evt_uc_StartOrEndOfDataDownloadDetected(Me, New MyGenericEventArgs(False, 0, String.Empty, Nothing))
                                ' Counterpart of the call in LockTheControllerIfDesired: same bit,
                                ' passed True instead of False. It is issued on every return to
                                ' idle, whether or not the lock was set.
                                mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 1, True)
                                tbo_SkippableValues.Enabled = True
                                tbo_PreTriggerValues.Enabled = True
                                If mxc_DataSource.pcboMuxItems.Count > 0 Then mxc_DataSource.Enabled = True
                                If myUC IsNot Nothing Then
                                    btn_ReadDataStorageSettings.Enabled = True
                                    myUC.Enabled = True
                                End If
                                btn_StartStopMeasurement.Text = "Start measurement"
                                iDataStorageState = enum_DataStorageState.Idle

                            Case enum_DataStorageState.MeasureValues ' StartHighspeedDataLogging command
                                Dim iResult As Integer = 1
                                If bDataNotDownloadedYet Then
                                    ' Stopping the timer keeps further ticks from entering this
                                    ' handler while the message is open, in case it pumps
                                    ' messages. The same pattern is used around every message in
                                    ' this handler.
                                    Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
                                    iResult = ShowMsg("The recorded data from the previous measurement have not yet been downloaded." & vbNewLine & _
                                    "A New measurement deletes and replaces them.", "Click OK to continue (previous data will be lost)," & vbNewLine & _
                                    "Click CANCEL to abort", ShowMsgImage.MsgInformation, ShowMsgButtons.MsgOKCANCEL, ShowMsgDefaultButton.Button2, "Download recorded data first", "Microsoft Sans Serif", 8)
                                    Timer100ms.Enabled = True
                                End If
                                ' 1 is taken as OK. Without earlier undownloaded data no prompt
                                ' appears, and the default 1 proceeds. Cancel goes through Done to
                                ' ReturnToIdle, where bDataNotDownloadedYet is still True and
                                ' re-enables the download button.
                                If iResult = 1 Then
                                    bDataNotDownloadedYet = False
                                    tbo_SkippableValues.Enabled = False
                                    tbo_PreTriggerValues.Enabled = False
                                    mxc_DataSource.Enabled = False
                                    btn_ReadDataStorageSettings.Enabled = False
                                    myUC.Enabled = False
                                    btn_StartStopMeasurement.Text = "Stop measurement"
                                    bDataReadyToDownload = False
                                    btn_DownloadMeasurements.Enabled = False
                                    lst_sMeassuredValues.Clear()
                                    iDataStorageState = enum_DataStorageState.ReadMFUFSP250
                                Else
                                    iDataStorageState = enum_DataStorageState.Done
                                End If

                            Case enum_DataStorageState.ReadMFUFSP250
                                iSomethingWentWrongTimer = 0
                                ProjectWideVariables.bFSP250_NiosII_SW_Version_Received = False
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP250_NIOS_SW_Version", ""))
                                iDataStorageState = enum_DataStorageState.ProcessMFUFSP250Response

                            Case enum_DataStorageState.ProcessMFUFSP250Response
                                If ProjectWideVariables.bFSP250_NiosII_SW_Version_Received Then
                                    ' The threshold is the minimum version named in the message
                                    ' below. Lower versions end the run through Done.
                                    If ProjectWideVariables.dNiosII_SW_Version < 7.00007 Then
                                        Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
                                        ShowMsg("The current Nios software version is " & ProjectWideVariables.dNiosII_SW_Version.ToString & "." & vbNewLine & _
                                        "At least Nios version 7.00007 is required for the DataStorage function.", ShowMsgImage.MsgInformation, "Nios software version doesn't fit", "Microsoft Sans Serif", 8)
                                        Timer100ms.Enabled = True
                                        iDataStorageState = enum_DataStorageState.Done
                                    Else
                                        iDataStorageState = enum_DataStorageState.ReadMFUFSP001
                                    End If
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            Case enum_DataStorageState.ReadMFUFSP001
                                sMFU_FSP001_ModuleStatus_Data = String.Empty
                                iSomethingWentWrongTimer = 0
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP001_ModuleStatus", ""))
                                iDataStorageState = enum_DataStorageState.ProcessMFUFSP001Response

                            Case enum_DataStorageState.ProcessMFUFSP001Response
                                If sMFU_FSP001_ModuleStatus_Data <> String.Empty Then
                                    Dim ulData As ULong = Convert.ToUInt64(sMFU_FSP001_ModuleStatus_Data, 16)
                                    ' The same two states serve both buttons.
                                    ' bDataNotDownloadedYet is False when coming from
                                    ' MeasureValues, which clears it, so that run goes on to
                                    ' configure and start the recorder. After a finished recording
                                    ' the flag is True, and the download path checks the lock and
                                    ' the device status instead.
                                    If bDataNotDownloadedYet = False Then
                                        iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                        iDataStorageNextState = enum_DataStorageState.ReadModuleFSP018_DataStorageCfg
                                    Else
                                        ' A module that requires the lock is refused until the MFU
                                        ' is in local mode.
                                        If mod_Functions_CheckIfSpecificBitIsSet(ulData, enum_FSP001_ModuleStatus.LockRequired) Then
                                            Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
                                            ShowMsg("The MFU must be switched to 'Local'.", ShowMsgImage.MsgInformation, "MFU is NOT in local mode", "Microsoft Sans Serif", 8)
                                            Timer100ms.Enabled = True
                                            iDataStorageState = enum_DataStorageState.Done
                                        Else
                                            Dim iStatus As Integer = mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ulData, enum_FSP001_ModuleStatus.GFChainOut)
                                            ' Per the message text, status 2 means the unit is
                                            ' off, which the download requires.
                                            If iStatus = 2 Then
                                                iDataStorageState = enum_DataStorageState.FSP018_DataStorageCfg_SetBit_4_RdEnable
                                            Else
                                                Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
                                                ShowMsg("The device must be switched off to download the data {status = 2 = Unit OFF}." & vbNewLine & _
                                                "The status just read is {" & iStatus.ToString & "}.", ShowMsgImage.MsgInformation, "Incorrect device status", "Microsoft Sans Serif", 8)
                                                Timer100ms.Enabled = True
                                                iDataStorageState = enum_DataStorageState.Done
                                            End If
                                        End If
                                    End If
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            ' The reply string is emptied before the request. The Process state
                            ' then waits for a fresh reply and does not act on the one from the
                            ' previous read. Every Read/Process pair below follows the same rule.
                            Case enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                sFSP017_DataStorageStatus_Data = String.Empty
                                iSomethingWentWrongTimer = 0
                                ' Ziel: Checken, ob der Writing-Prozess des DataStorage komplett ist
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP017_DataStorageStatus", ""))
                                iDataStorageState = enum_DataStorageState.ProcessResultFSP017_DataStorageStatus

                            Case enum_DataStorageState.ProcessResultFSP017_DataStorageStatus
                                If sFSP017_DataStorageStatus_Data <> String.Empty Then
                                    ' Size of the recorded data, taken as a power of two from the
                                    ' first status byte (two hex digits). Example: "0A..." gives 1
                                    ' << 10 = 1024. VB masks a UInteger shift count to its low 5
                                    ' bits, so a byte of 20 (32) gives 1 again. Counts of 31 or
                                    ' more that survive the mask give values above
                                    ' Integer.MaxValue, so Convert.ToInt32 throws and the Catch at
                                    ' the end of the Tick handler takes over.
                                    iExpectedDataFromDataStorageModul = Convert.ToInt32(Convert.ToUInt32("1", 16) << Convert.ToInt32(sFSP017_DataStorageStatus_Data.Substring(0, 2), 16))
                                    ' The displayed count scales with piBitPerAddress. Example:
                                    ' 1024 * 32 / 32 = 1024 values, but 1024 * 32 / 64 = 512
                                    ' values. The "/" is floating-point division before ToString.
                                    lbl_NumberOfMeasuredValues.Text = (iExpectedDataFromDataStorageModul * 32 / iBitPerAddress).ToString
                                    ' Only the fourth hex character of the reply is decoded here.
                                    ' The three flags are copied into the radio buttons, and the
                                    ' Check... states further down read those buttons rather than
                                    ' the reply string. The buttons therefore hold the machine's
                                    ' view of the status, and AutoCheck is off so that only this
                                    ' code changes them.
                                    Dim ulData As ULong = Convert.ToUInt64(sFSP017_DataStorageStatus_Data.Substring(3, 1), 16)
                                    rdo_FSP017_TriggerConditionDetected.Checked = mod_Functions_CheckIfSpecificBitIsSet(ulData, enum_FSP017_DataStorageStatus.TriggerCondDetected)
                                    rdo_FSP017_ReadComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(ulData, enum_FSP017_DataStorageStatus.ReadComplete)
                                    rdo_FSP017_WriteComplete.Checked = mod_Functions_CheckIfSpecificBitIsSet(ulData, enum_FSP017_DataStorageStatus.WriteComplete)
                                    ' FSP017 reading works as a subroutine. Every caller sets
                                    ' iDataStorageNextState before jumping to
                                    ' ReadModuleFSP017_DataStorageStatus, and this line returns
                                    ' there. A new caller that forgets to set it resumes wherever
                                    ' the previous caller pointed.
                                    iDataStorageState = iDataStorageNextState
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            Case enum_DataStorageState.ReadModuleFSP018_DataStorageCfg
                                sFSP018_DataStorageCfg_Data = String.Empty
                                iSomethingWentWrongTimer = 0
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", ""))
                                iDataStorageState = enum_DataStorageState.ProcessResultFSP018_DataStorageCfg

                            Case enum_DataStorageState.ProcessResultFSP018_DataStorageCfg
                                If sFSP018_DataStorageCfg_Data <> String.Empty Then
                                    If bJustReadSettings Then
                                        bJustReadSettings = False
                                        ' Reply layout as used here: digit 0 is the multiplexer
                                        ' index, digits 1-4 the pre-trigger count, digits 5-8 the
                                        ' skip count. Example: "2" + "0010" + "0004" + ... selects
                                        ' entry 2, pre-trigger "10" and skip "4". The values are
                                        ' shown in hex to match the parsing above.
                                        mxc_DataSource.piMuxSelectedIndex = Convert.ToInt32(sFSP018_DataStorageCfg_Data.Substring(0, 1), 16)
                                        tbo_PreTriggerValues.Text = Convert.ToUInt32(sFSP018_DataStorageCfg_Data.Substring(1, 4), 16).ToString("X")
                                        tbo_SkippableValues.Text = Convert.ToUInt64(sFSP018_DataStorageCfg_Data.Substring(5, 4), 16).ToString("X")
                                        iDataStorageState = enum_DataStorageState.Done
                                    Else
                                        iDataStorageState = enum_DataStorageState.FSP018_DataStorageCfg_SetBit47DownTo44_ClrAllOtherBits
                                        iDataStorageNextState = enum_DataStorageState.FSP018_DataStorageCfg_SetBit_0_ResetCmd
                                    End If
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            Case enum_DataStorageState.FSP018_DataStorageCfg_SetBit47DownTo44_ClrAllOtherBits
                                ' An empty cached configuration is treated as 0, for example on an
                                ' abort before any FSP018 reply.
                                If sFSP018_DataStorageCfg_Data = String.Empty Then sFSP018_DataStorageCfg_Data = "0"
                                Dim ulRead As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulMask As ULong = Convert.ToUInt64("FFFFFFFFF111", 16)
                                'Bit 14 wäre auch zu löschen, aber dieses ist init auf null und und muxer wird vor dem readen gelesen. Hier ist also nichts in Hex-Value-Box
                                Dim ulNewData As ULong = 0
                                ' The multiplexer field is only written when the data source has
                                ' entries. Otherwise it stays 0.
                                If mxc_DataSource.pcboMuxItems.Count > 0 Then ulNewData = Convert.ToUInt64(mxc_DataSource.piMuxSelectedIndex) << enum_FSP018_DataStorageCfg.DS_Source
                                ' Both text boxes are parsed as hexadecimal: "10" means 16 values.
                                ' Text that is not hex throws FormatException. The Catch reports
                                ' it, and because the state is unchanged, the next tick tries the
                                ' same step again.
                                ulNewData = ulNewData Or (Convert.ToUInt64(tbo_PreTriggerValues.Text, 16) << enum_FSP018_DataStorageCfg.PreTriggerVal)
                                ulNewData = ulNewData Or (Convert.ToUInt64(tbo_SkippableValues.Text, 16) << enum_FSP018_DataStorageCfg.NumSkippedValues)
                                ulRead = ulRead And (Not ulMask)    ' Reset the DataStorage register content by using the inverted bit mask
                                ulRead = ulRead Or ulNewData        ' The MUX is set, the upper 12Bit contents is unchanged.
                                ' FSP018 is written as 12 hex digits, i.e. 48 bits.
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulRead), 12)
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iDataStorageState = iDataStorageNextState

                            ' Recorder reset is a pulse. Bit 0 is set here and cleared in the next
                            ' state, each in its own write on a separate tick.
                            Case enum_DataStorageState.FSP018_DataStorageCfg_SetBit_0_ResetCmd
                                Dim ulTempData As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("1", 16)  ' Bit 0 with value 1
                                ulTempData = ulTempData Or ulBitMask      ' Bit 0
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulTempData), 12)
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iDataStorageState = enum_DataStorageState.FSP018_DataStorageCfg_ClrBit_0_ResetCmd

                            Case enum_DataStorageState.FSP018_DataStorageCfg_ClrBit_0_ResetCmd
                                Dim ulTempData As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("1", 16)  ' Bit 0 with value 1
                                ulTempData = ulTempData And Not ulBitMask      ' Bit 0
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulTempData), 12)
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                iDataStorageNextState = enum_DataStorageState.FSP017_DataStorageStatus_CheckIfStatusIsZero

                            ' After the reset, FSP017 is polled until trigger-detected,
                            ' read-complete and write-complete are all clear. Only then is the
                            ' trigger issued.
                            Case enum_DataStorageState.FSP017_DataStorageStatus_CheckIfStatusIsZero
                                ' Ziel: Checken, ob der Writing-Prozess schon abgeschlossen ist. Ist er am anfang des Programmes bereits 1? - loopen
                                ' Bit 2 sollte bei gelöstem Reset als erstes zu 0 werden.
                                If Not rdo_FSP017_TriggerConditionDetected.Checked And Not rdo_FSP017_ReadComplete.Checked And Not rdo_FSP017_WriteComplete.Checked Then
                                    iDataStorageState = enum_DataStorageState.FSP018_DataStorageCfg_SetBit_8_ExtTriggerCmd
                                Else
                                    iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                    iDataStorageNextState = enum_DataStorageState.FSP017_DataStorageStatus_CheckIfStatusIsZero
                                End If

                            ' The external trigger is a pulse as well. Bit 8 stays set until
                            ' trigger-detected is reported, then it is cleared, and write-complete
                            ' is awaited.
                            Case enum_DataStorageState.FSP018_DataStorageCfg_SetBit_8_ExtTriggerCmd
                                Dim ulTempData As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("100", 16)  ' Bit 8 with value 1
                                ulTempData = ulTempData Or ulBitMask      ' Bit 8
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulTempData), 12)
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                iDataStorageNextState = enum_DataStorageState.FSP017_DataStorageStatus_CheckIfBit_2_TriggerConditionDetectedIsSet

                            Case enum_DataStorageState.FSP017_DataStorageStatus_CheckIfBit_2_TriggerConditionDetectedIsSet
                                ' Ziel: Checken, ob bit 2 schon gesetzt ist. Wenn er nicht gesetzt ist -> read again
                                If rdo_FSP017_TriggerConditionDetected.Checked Then
                                    iDataStorageState = enum_DataStorageState.FSP018_DataStorageCfg_ClrBit_8_ExtTriggerCmd
                                Else
                                    iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                    iDataStorageNextState = enum_DataStorageState.FSP017_DataStorageStatus_CheckIfBit_2_TriggerConditionDetectedIsSet
                                End If

                            Case enum_DataStorageState.FSP018_DataStorageCfg_ClrBit_8_ExtTriggerCmd
                                Dim ulTempData As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("100", 16)  ' Bit 8 with value 1
                                ulTempData = ulTempData And Not ulBitMask      ' Bit 8
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulTempData), 12)
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                iDataStorageNextState = enum_DataStorageState.FSP017_DataStorageStatus_CheckIfBit_0_WriteCompleteIsSet

                            ' Write-complete marks the end of the recording. From here on the data
                            ' count as ready and not yet downloaded.
                            Case enum_DataStorageState.FSP017_DataStorageStatus_CheckIfBit_0_WriteCompleteIsSet
                                ' Ziel: Checken, ob Bit 0 zu 1 wechselt.
                                If rdo_FSP017_WriteComplete.Checked Then
                                    bDataReadyToDownload = True
                                    bDataNotDownloadedYet = True
                                    iDataStorageState = enum_DataStorageState.ReadMFUFSP242
                                Else
                                    iDataStorageState = enum_DataStorageState.ReadModuleFSP017_DataStorageStatus
                                    iDataStorageNextState = enum_DataStorageState.FSP017_DataStorageStatus_CheckIfBit_0_WriteCompleteIsSet
                                End If

                            Case enum_DataStorageState.ReadMFUFSP242
                                iSomethingWentWrongTimer = 0
                                ProjectWideVariables.bFSP242_CPUStatus_Received = False
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP242_SW_CPU_Status", ""))
                                iDataStorageState = enum_DataStorageState.ProcessMFUFSP242Response

                            Case enum_DataStorageState.ProcessMFUFSP242Response
                                If ProjectWideVariables.bFSP242_CPUStatus_Received Then
                                    ' The overwrite checkbox is the only way past a running PSU.
                                    ' Without it the button stays disabled, even though the data
                                    ' are marked ready.
                                    If ProjectWideVariables.bFSP242_CPUStatus_PSU_IsOn And Not chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Checked Then
                                        Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
                                        ShowMsg("The data was collected, but the power supply is switched ON and NO data may be loaded from DataStorage in this state." & vbNewLine & _
                                         "Either switch the power supply OFF or set " & """Loading data even though the power supply is switched on" & """.", ShowMsgImage.MsgError, "PSU is switched ON", "Microsoft Sans Serif", 8)
                                        Timer100ms.Enabled = True
                                    Else
                                        btn_DownloadMeasurements.Enabled = True
                                    End If
                                    iDataStorageState = enum_DataStorageState.Done
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            Case enum_DataStorageState.FSP018_DataStorageCfg_SetBit_4_RdEnable
                                ' The download path never rereads FSP018. It ORs the read-enable
                                ' bit into the configuration string cached from the last write of
                                ' the measurement run, so that string must still match the module.
                                Dim ulTempData As ULong = Convert.ToUInt64(sFSP018_DataStorageCfg_Data, 16)
                                Dim ulBitMask As ULong = Convert.ToUInt64("10", 16)  ' Bit 4 with value 1
                                ulTempData = ulTempData Or ulBitMask      ' Bit 4 -> downloaden
                                sFSP018_DataStorageCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(ulTempData), 12)
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP018_DataStorageCfg", sFSP018_DataStorageCfg_Data))
                                iDataStorageState = enum_DataStorageState.LockTheControllerIfDesired

                            Case enum_DataStorageState.LockTheControllerIfDesired
                                ' Applied only when chosen. ReturnToIdle issues the counterpart
                                ' call in every case.
                                If chk_EnableControllerLockDuringDownload.Checked Then mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 1, False)
                                iDataStorageState = enum_DataStorageState.ConfigureUSINumberForMFUFSP225

                            Case enum_DataStorageState.ConfigureUSINumberForMFUFSP225
                                ' Tells the MFU which USI to stream from, as two hex digits.
                                ' Example: USI 3 is written as "03".
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP225_SW_HighSpeedStream_Synchronized", mod_Convert_LongToHexString(Convert.ToInt64(iParentUSINr), 2)))
                                iDataStorageState = enum_DataStorageState.StartDataStorageDataCapturing

                            Case enum_DataStorageState.StartDataStorageDataCapturing
                                sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = String.Empty
                                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP225_SW_HighSpeedStream_Synchronized", ""))
                                ' The FSP225 stream carries all recorded values and takes longer
                                ' than an ordinary reply, so the limit is doubled (40 -> 80 ticks,
                                ' about 8 s) while waiting.
                                iSomethingWrongTimerMaxMem = iSomethingWrongTimerMax
                                iSomethingWrongTimerMax <<= 1
                                iSomethingWentWrongTimer = 0
                                iDataStorageState = enum_DataStorageState.WaitForResultMFUFSP225

                            Case enum_DataStorageState.WaitForResultMFUFSP225
                                If sMFU_FSP225_SWHighSpeedStreamSynchronized_Data <> String.Empty Then
                                    ' Halving here restores the normal limit once the stream has
                                    ' arrived.
                                    iSomethingWrongTimerMax >>= 1
                                    iSomethingWentWrongTimer = 0
                                    iDataStorageState = enum_DataStorageState.ProcessFSP225MeassuredValues
                                Else
                                    iSomethingWentWrongTimer += 1
                                End If

                            Case enum_DataStorageState.ProcessFSP225MeassuredValues
                                ' The stream is cut into 8-character values. A tail shorter than 8
                                ' characters is dropped. Example: 20 characters give 2 values, and
                                ' the last 4 are discarded.
                                Do While sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length >= 8
                                    lst_sMeassuredValues.Add(sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(0, 8))
                                    sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Substring(8, sMFU_FSP225_SWHighSpeedStreamSynchronized_Data.Length - 8)
                                Loop
                                If myUC IsNot Nothing Then
                                    If myUC.GetType.GetInterfaces.Contains(GetType(Ilst_sMeassuredValues)) Then
                                        ' The filter receives this list object itself, not a copy.
                                        ' The Clear at the start of the next measurement empties
                                        ' what the filter holds unless the filter has copied the
                                        ' entries.
                                        DirectCast(myUC, Ilst_sMeassuredValues).lst_sMeassuredValues(lst_sMeassuredValues)
                                    End If
                                End If
                                ' After the values are handed over, FSP018 is rewritten from the
                                ' panel settings before finishing.
                                bDataNotDownloadedYet = False
                                iDataStorageState = enum_DataStorageState.FSP018_DataStorageCfg_SetBit47DownTo44_ClrAllOtherBits
                                iDataStorageNextState = enum_DataStorageState.Done

                            Case enum_DataStorageState.SomethingWentWrong
                                Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
                                ' Only a result that converts to True moves on to Aborted.
                                ' Otherwise the state stays, and the same message appears again on
                                ' the next tick.
                                If Convert.ToBoolean(ShowMsg("Something went wrong." & vbNewLine & _
                                           "The process is therefore aborted." & vbNewLine & _
                                           "iDataStorageState: " & [Enum].GetName(GetType(enum_DataStorageState), iSomethingWentWrongInADCCalibrationState), ShowMsgButtons.MsgOK, "Something went wrong", ShowMsgImage.MsgQuestion)) Then
                                    iSomethingWentWrongTimer = 0
                                    iDataStorageState = enum_DataStorageState.Aborted
                                End If
                                Timer100ms.Enabled = True

                            Case enum_DataStorageState.DataMeasurementWasStoppedManually
                                Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
                                If Convert.ToBoolean(ShowMsg("The data measurement was stopped manually." & vbNewLine & _
                                           "The process is therefore aborted." & vbNewLine & _
                                           "iDataStorageState: " & [Enum].GetName(GetType(enum_DataStorageState), iSomethingWentWrongInADCCalibrationState), ShowMsgButtons.MsgOK, "Stopped manually", ShowMsgImage.MsgQuestion)) Then
                                    iSomethingWentWrongTimer = 0
                                    iDataStorageState = enum_DataStorageState.Aborted
                                End If
                                Timer100ms.Enabled = True

                            Case enum_DataStorageState.Aborted
                                ' An abort rewrites FSP018 through the same state that writes the
                                ' configuration, then returns to idle. bDataStorageAborted makes
                                ' ReturnToIdle discard the "not yet downloaded" flag.
                                bDataStorageAborted = True
                                iDataStorageState = enum_DataStorageState.FSP018_DataStorageCfg_SetBit47DownTo44_ClrAllOtherBits
                                iDataStorageNextState = enum_DataStorageState.ReturnToIdle

                            Case enum_DataStorageState.Done
                                iDataStorageState = enum_DataStorageState.ReturnToIdle

                        End Select
                    End If
                Else
                    ' Ticks are skipped until this counter reaches the USB send-buffer fill
                    ' percentage. Example: at 25 % the state machine runs again after about 25
                    ' ticks. At 0 % it runs on every tick.
                    iSkipTimerExecutionCounter += 1
                End If
            End If
        Catch ex As Exception
            ' An exception leaves iDataStorageState unchanged, so the same step runs again on the
            ' next tick.
            Timer100ms.Enabled = False ' This takes too long for normal timer-loop. Would mach BIG histograms.
            ShowMsg(ex, "uc_DataStorage - Timer.Tick", ShowMsgImage.MsgError)
            Timer100ms.Enabled = True
        End Try
    End Sub

#End Region

End Class
End Namespace
