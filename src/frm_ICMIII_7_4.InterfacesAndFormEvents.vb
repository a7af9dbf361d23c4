' Part of frm_ICMIII_7_4 (interfaces, load and close, environment tab), after the previous version frm_ICMIII_7_3.
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Variables
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Serves one module, whose USI and module numbers are decoded from the form's name at load and
    ''' then address every request it queues. Load fills the SPI channel selectors, sets field
    ''' defaults, applies the initial look of several checkboxes, attaches the shared event handlers
    ''' and starts the polling timer last. Shown sets the loaded flag that gates field validation.
    ''' The implemented interface members let other code read the interlock states and texts, the
    ''' module name and the add-configuration choice, and trigger a full parameter send. Closing by
    ''' the user minimizes the form unless a global flag asks for a real close, and only a real
    ''' close detaches the handlers.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst As New List(Of String)
            Dim i As Integer
            Dim STR_Interlock As String

            'FSP004_ModuleInterlocks as verified on 2013/08/27
            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                              strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                              "FSP004_ModuleInterlocks", "")

            'define Interlock userselection as module interlocks
            For i = 0 To 39
                'define interlock labels
                InterlocklistControl.ReadInterlockDataFromInterlockList(i)

                'check if interlock is disabled if conditions are matching
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then
                    'add us as a new interlock variable
                    STR_Interlock = "Interlock" & i.ToString("000") & _
                                    "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                    "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                    "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                    "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                    "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                    "Name" & InterlocklistControl.psInterlockTFTDisplayedName
                    ' Only interlocks that are pending or memorized (either "Not" flag False) are
                    ' listed. Convert.ToInt32 maps a Boolean to 0 or 1, so the Pending and
                    ' Memorized digits carry the "Not" flags: interlock 3 on USI 1, module 2, type
                    ' 7, pending but not memorized gives
                    ' "Interlock003USI01Module02Type007Pending0Memorized1Name…".
                    lst.Add(STR_Interlock)
                End If
            Next i

            Return lst
        End Get
    End Property

    ''' <summary>
    ''' Both lookups delegate to the interlock list control, indexed by interlock bit.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Always returns 40 entries, one per interlock bit 0 to 39 and in bit order, including
    ''' interlocks that are neither pending nor memorized.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst As New List(Of String)
            Dim i As Integer

            'define Interlock userselection as module interlocks
            For i = 0 To 39
                lst.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(i))
            Next i

            Return lst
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
    ''' Writes the configuration of each tab in a fixed order.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        'send all tab pages of this form as following
        WriteFSP011_InterlockMasksConfiguration()
        ' Thresholds are only sent when the user opted in; Load keeps that checkbox disabled until
        ' they have been read back.
        If chk_AddTemperatureThresholdsToParameters.Checked Then
            WriteFSP054_ModuleTemperaturesComparationThresholds()
        End If
        SendControllerConfigTabParameters()
        WriteFSP064_InterlockSelectMUX()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
        WriteFSP094_DigitalFilterSettings()
        ' The waterflow configuration is written through the button's own click handler, so
        ' sending parameters and pressing the button take the same path.
        btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, EventArgs.Empty)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

#Region "Form events"

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Me.Name

        If Me.Name.Contains("USI No.:") Then
            ' Two characters after each marker are parsed as decimal, e.g. "USI No.:03" and
            ' "Module No.:12" give USI 3 and module 12. Without the USI marker a message is shown
            ' and loading continues with the position unchanged.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMsg("Form name decoding failed. [ICMIII]", 1)
        End If

        Dim liCounter1 As Integer
        Dim liMyTabIndex As Integer

#Region "Fill in ComboBox Items and Select 1st Index"
        For liCounter1 = 1 To 4
            ' The tab page and combo box for channels 1 to 4 are found by name, so both designer
            ' names must follow this pattern for the lookup to succeed. The items are added in a
            ' fixed order, so index 0 is always "undefined".
            liMyTabIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & liCounter1.ToString)
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Clear()
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI ADC Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).SelectedIndex = 0
            Init_cbo_ModuleVersion_SPI_CHx(liMyTabIndex, liCounter1, 1, False)
        Next liCounter1

        ' All four channel labels start in the failure colour and text until a status reply
        ' updates them.
        lbl_ConnectionStatus_SPI_CH1.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH2.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH3.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH4.BackColor = ProjectWideConstants.cColorLightCoral

        lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"
#End Region

        ' Queued after the status labels are reset, so any reply overwrites those defaults.
        ReadFSP106_ExtSPI_Status()
        DataLogger_Init()

        'SHEET Environment-Data  
        tbo_ChargingTimeForTheCapacitorBank.Text = 2.ToString("0")
        tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        tbo_SetValueA.Text = 0.ToString("0.00")
        tbo_SetValueB.Text = 0.ToString("0.00")

        'initialize the handlers
        ControllerConfiguration_InitControls()

        ' The interlock list control is initialised before the module-name handler below sets its
        ' name prefix.
        InitInterlockListControl()

        'default
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        'default
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        'default
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)

        'default
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)

        ' The threshold write and its parameter checkbox start disabled until the thresholds were read
        ' back once (FSP054 reply).
        chk_AddTemperatureThresholdsToParameters.Enabled = False
        btn_WriteTemperatureThresholds.Enabled = False

        'default state
        chk_AddConfigurationToParameters.Checked = True
        'make sure we have an index at selected combobox
        cbo_ElectricalInterlockDigitalFilterDelayValue.SelectedIndex = 0

        'add handler 
        AddHandlers()

        ' Started last, so live-view reads are queued only after the response handlers have been
        ' attached.
        TimerXXXms.Enabled = True
    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        'post fix of most porperly positioning the form and everything on it
        UserControl_DataLogger.uc_DataLogger_Shown()

        ' Until this flag is set, the tolerance-band Leave handler skips validation, so focus
        ' changes during loading never raise range messages.
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a user close is handled. It is cancelled and the form minimized unless the global flag
    ''' is set. The flag is cleared afterwards in both cases, so each real close needs it set again.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                If Not mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True

                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    ''' <summary>
    ''' AddHandlers and RemoveHandlers must list the same events and delegates, or a closed form
    ''' keeps receiving data-logger and FSP reply events.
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

#End Region

    ''' <summary>
    ''' The prefix is the module name, a space, then USI and module numbers in hexadecimal without
    ''' padding, e.g. "Pump A3" for USI 10 and module 3.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_ModuleName.TextChanged
        'format interlock names as required
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Uses the sender rather than the field, which is why Load passes the checkbox itself as
    ''' sender to paint its initial state.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        With DirectCast(sender, CheckBox)
            If .Checked = True Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Dropping the first four characters of the control name gives "FieldToleranceBand" for the
    ''' message text; the value is checked against the limits 1000 and 0 and formatted with "0".
    ''' </summary>
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        Dim sControlName As String = mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)
        If bFormCompletelyLoaded Then tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & sControlName & """ value must not", _
          "mV", "0", sControlName, False)
    End Sub

    ''' <summary>
    ''' Controls are found by numbered names, so comparator numbers 1 to 5 need matching
    ''' "tbo_Expected…" and "lbl_…Read…" controls on the environment tab.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        'SHEET Environment-Data
        Dim i As Integer
        For i = 0 To 4
            DirectCast(tabpg_EnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" & (i + 1).ToString("0")), TextBox).Text = _
                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleReadSN" & (i + 1).ToString("0")), Label).Text
        Next i

        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedICM_SN.Text = lbl_ICMReadSN.Text
    End Sub

    ''' <summary>
    ''' The text has one ICM line, five comparator lines, then the module information string for
    ''' this position.
    ''' </summary>
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim strToClipboard As String = ""
        Dim i As Integer

        strToClipboard = "ICM Module S/N: " & lbl_ICMReadSN.Text & vbNewLine

        For i = 0 To 4
            strToClipboard = strToClipboard & "Comparator module " & (i + 1).ToString("0") & " S/N: " & _
                DirectCast(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleReadSN" & (i + 1).ToString("0")), Label).Text & vbNewLine
        Next i

        strToClipboard = strToClipboard & mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        My.Computer.Clipboard.SetText(strToClipboard)
    End Sub

    ''' <summary>
    ''' The menu strip entry for this module is recoloured to show whether this configuration is
    ''' included in the parameters.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If

        'refresh the color on the menu strip to represent that parameters are either combined or not combined into parameter event log
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

End Class
End Namespace
