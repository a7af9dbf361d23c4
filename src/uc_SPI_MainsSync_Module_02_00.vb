' Shows the identity of the SPI extension module plugged into one port of an SPI hub and checks it
' against the expected module, which is ID "02", version "00". Load takes the port number from the
' last character of the parent tab's name and subscribes to the project-wide FSP response event.
' Selecting the tab, or a timer tick while live view is on, raises read requests through
' evt_uc_WritesIntoUSBSendBuffer, and the answers come back into
' EvaluateResponseOfReadFSPxx_Event. An FSP106 status answer decides whether an FSP096 ID read
' follows. The FSP096 record for this port is then compared with the expected ID and version, and
' the result is reported through evt_uc_SendsResultOfModuleID_VersionComparison.
Imports ACU_Controls

Namespace Power_Config_Advanced
Public Class uc_SPI_MainsSync_Module_02_00
    Implements IMyTabPageWasSelected

    Friend bFSP101InitializationDone As Boolean = False
    ''' <summary>
    ''' Compared as text with the first two characters of this port's FSP096 record, so the leading
    ''' zero matters: "2" would not match.
    ''' </summary>
    Private iMyModuleID As String = "02"
    Private iMyModuleVersion As String = "00"
    ''' <summary>
    ''' Last status word parsed from an FSP106 answer. The FSP096 branch tests this port's bit in
    ''' it, so until the first FSP106 answer arrives the value 0 lets FSP096 data through.
    ''' </summary>
    Private ulFSP106_ExtSPI_Status As ULong = 0
    Private sCurrentlySelectedTabPage As String = String.Empty
    Private iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch As Integer = 0
    Private bThereIsReallyAModuleConnectedToThisSPIChannel As Boolean = False
    Private bIgnoreCheckedChangedEvent As Boolean = False
    ''' <summary>
    ''' Parent USI and module numbers stay -1 unless the positioned constructor is used. Incoming
    ''' answers are only accepted when their USI and module numbers equal these.
    ''' </summary>
    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1
    Private sParentName As String = String.Empty
    Private frmParentForm As Form = New Form
    Private iMySPIHubPortNumber As Integer
    Private iFSPxxx_ExtSPI_x_ADCandUser_OFFSET_CHx As Integer = 0
    Private iFSPxxx_ExtSPI_x_ADCandUser_GAIN_CHx As Integer = 0
    Private iFSPxxx_ExtSPI_x_ADC_OffsetGain As Integer = 0

#Region "Global Constants"
    Private colDefaultChkBackColor As System.Drawing.Color
    ''' <summary>
    ''' Voltage step per count, equal to 20 V / 2^16 = 20 / 65536 = 0.00030517578125 V.
    ''' </summary>
    Private Const cdADS8584SLSB_16Bits20V As Double = 0.00030517578125
    ''' <summary>
    ''' Voltage step per count, equal to 20.48 V / 2^12 = 20.48 / 4096 = 0.005 V.
    ''' </summary>
    Private Const cdADS8668LSB_12Bits20_48V As Double = 0.005
#End Region

#Region "Flash EEPROM"
    Enum enum_ProgEEPROMState
        Idle
        StartProcess
        ReadFSPxxx_ExtSPI_x_ADC_OffsetGain
        ProcessResultFSPxxx_ExtSPI_x_ADC_OffsetGain
        ReadFSP095
        ReadFSP096
        ProcessResultFSP095
        ForceUserToInterruptHDMIConnection
        ReadFSP106
        ProcessResultFSP106
        ClrReadCmd
        SetConfigEn
        SetWriteCmd
        ClrWriteCmd
        ClrConfigEn
        SetReadCmd
        ShowMsg
        Aborted
        Done
    End Enum

    ''' <summary>
    ''' Compared with Idle when an FSP106 answer arrives. In any other state the raw answer is
    ''' stored in sFSP106_ExtSPIStatus_Data instead of being evaluated.
    ''' </summary>
    Private iProgramEEPROMState As Integer = enum_ProgEEPROMState.Idle
    Private iProgramEEPROMNextState As Integer = enum_ProgEEPROMState.Idle
    Private bEEPROMProgrammingAbborted As Boolean = False
    Private lst_sEEPROMWriteAddress As New List(Of String)
    Private lst_sEEPROMWriteData As New List(Of String)
    Private sFSP095_ExtSPIEEPROMCfg_Data As String = String.Empty
    Private sFSP106_ExtSPIStatus_Data As String = String.Empty
    Private sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data As String = String.Empty
    Private lstADCOffsets As New List(Of Long)
    Private lstADCGains As New List(Of Long)
#End Region

#Region "Global Variable(s)"
    Private iUSINr As Integer
    Private iModuleNr As Integer
    Private iErr As Integer
    Private iListIndex As Integer = 0
#End Region

    Friend Sub New()

        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' sconstructorParentName must end in a digit, because Load converts its last character into
    ''' the hub port number. It is also compared with the name of the selected tab, so it has to
    ''' match the hosting tab page's name.
    ''' </summary>
    Friend Sub New(ByVal iconstructorParent_USINr As Integer, _
                    ByVal iconstructorParent_ModuleNr As Integer, ByVal sconstructorParentName As String, ByVal iconstructorPosLeft As Integer, ByVal iconstructorPosTop As Integer)


        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        iParentUSINr = iconstructorParent_USINr
        iParentModuleNr = iconstructorParent_ModuleNr
        sParentName = sconstructorParentName
        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop
    End Sub

    Private Sub LoadThisUserControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' For example, a parent name ending in "3" gives port 3. A non-digit last character makes
        ' Convert.ToInt32 throw.
        iMySPIHubPortNumber = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(sParentName, 1))                                       'extract SPI hub channel from parent name
        frmParentForm = Me.ParentForm
        ' The flag is raised around the colour reset and handler registration and lowered again
        ' before the timer starts.
        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = True
        ChangeAllFControlBackColorsToUnchangedContent()
        colDefaultChkBackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged
        InitToolTip()
        AddHandlers()
        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = False
        Timer750ms.Enabled = True
    End Sub

    Private Sub AddHandlers()
        ' AddressOf on the same method builds an equal delegate, so the RemoveHandler in
        ' RemoveHandlers can detach it again.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ' Only direct children of this control are visited; controls nested inside containers get
        ' no change handler.
        For Each ctl As Control In Controls
            If TypeOf ctl Is TextBox Then AddHandler ctl.TextChanged, _handler
            If TypeOf ctl Is ComboBox Then AddHandler DirectCast(ctl, ComboBox).SelectedIndexChanged, _handler
            If TypeOf ctl Is CheckBox Then AddHandler DirectCast(ctl, CheckBox).CheckedChanged, _handler
        Next
    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        For Each ctl As Control In Controls
            If TypeOf ctl Is TextBox Then RemoveHandler ctl.TextChanged, _handler
            If TypeOf ctl Is ComboBox Then RemoveHandler DirectCast(ctl, ComboBox).SelectedIndexChanged, _handler
            If TypeOf ctl Is CheckBox Then RemoveHandler DirectCast(ctl, CheckBox).CheckedChanged, _handler
        Next
    End Sub

    ''' <summary>
    ''' Kept in one field so that AddHandler and RemoveHandler use the same delegate instance; a
    ''' fresh lambda at removal would not match and would stay attached.
    ''' </summary>
    Private _handler As New System.EventHandler(Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, frmParentForm))

    Private Sub InitToolTip()


    End Sub

    Private Sub InitLabels()
        ' The three label texts read together as one prompt, split across the ID, version and
        ' serial labels. The timer writes them whenever live view is off.
        lbl_SPIModuleID.Text = "Activate ""Refre"
        lbl_SPIModuleVersion.Text = "shing Values""..."
        lbl_SPIModuleSerialNumber.Text = "...to see this values."

    End Sub

    Public Sub ChangeAllFControlBackColorsToUnchangedContent()
        For Each ctl As Control In Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.BackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged
            End If
        Next
    End Sub


    Private Sub chk_LiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_LiveView.CheckedChanged


    End Sub

#Region "Events"
    Friend Event evt_uc_WritesIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
    Friend Event evt_uc_SendsResultOfModuleID_VersionComparison(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)                   'event: tells mdi_Frame whether module ID/version defined by PCA agrees with the detected one after reception of FSP112 (FSP66).
    Friend Event evt_uc_WriteWaterMeassurementSettings(ByVal sender As Object, ByVal e As EventArgs)


#End Region

#Region "tabPage Was selected"
    Public Sub MyTabPageWasSelected() Implements IMyTabPageWasSelected.MyTabPageWasSelected
        ' No status request is sent when the parent form's name carries the text used for a module
        ' that is not connected.
        If Me.ParentForm.Name.Contains("PCA defined module not connected!") = False Then
            'request FSP: FSP106_ExtSPI_Status
            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP106_ExtSPI_Status", ""), Nothing))
        End If
    End Sub
#End Region

#Region "Incoming FSP data"
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        ' Answers for every module arrive here, so the code only continues while this control is
        ' hosted on a visible form, its tab is the selected one, and the answer's USI and module
        ' numbers match the parent's.
        If Me.Parent IsNot Nothing And Me.ParentForm IsNot Nothing Then
            Dim parentTabPage As TabPage = Me.Parent
            Dim parentTabControl As TabControl = parentTabPage.Parent
            If Me.ParentForm.WindowState <> FormWindowState.Minimized And sParentName = parentTabControl.SelectedTab.Name And e.iUSINr = iParentUSINr And e.iModuleNr = iParentModuleNr Then
                Select Case e.iFSP
                    Case 86
                    Case 95
                    Case 96
                        ' While bit value 64 of the project-wide reading flags is set, FSP096 and
                        ' FSP106 answers are ignored.
                        If (mod_Variables.ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
                            If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, (iMySPIHubPortNumber + 7)) = False Then
                                ' sData holds one 12-character record per port, with port 4 first.
                                ' Port 1 reads at offset (3 - 0) * 12 = 36 and port 4 at offset 0,
                                ' so sData must be at least 48 characters long for port 1.
                                Dim sModuleData As String = e.sData.Substring((3 - (iMySPIHubPortNumber - 1)) * 12, 12)
                                ' Each record holds a 2-character ID, a 2-character version and an
                                ' 8-character serial number. The four branches cover every
                                ' combination of ID match and version match, so exactly one of
                                ' them runs.
                                If sModuleData.Substring(0, 2) = iMyModuleID And sModuleData.Substring(2, 2) = iMyModuleVersion Then
                                    chk_LiveView.Enabled = True
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 0, "The module defined by PCA corresponds to the connected one.", Nothing)))
                                ElseIf sModuleData.Substring(0, 2) <> iMyModuleID And sModuleData.Substring(2, 2) = iMyModuleVersion Then 'ID not correct
                                    ' On any mismatch, live view is switched off and locked. The
                                    ' level passed on grows from 1 for one mismatch to 2 when both
                                    ' ID and version differ.
                                    chk_LiveView.Checked = False
                                    chk_LiveView.Enabled = False
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 1, "Warning: The module ID determined by PCA (" & iMyModuleID & ") does not match the connected module (" & sModuleData.Substring(0, 2) & ").", Nothing)))
                                ElseIf sModuleData.Substring(0, 2) = iMyModuleID And sModuleData.Substring(2, 2) <> iMyModuleVersion Then ' version not correct
                                    chk_LiveView.Checked = False
                                    chk_LiveView.Enabled = False
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 1, "Warning: The module version determined by PCA (" & iMyModuleVersion & ") does not match the connected module (" & sModuleData.Substring(2, 2) & ").", Nothing)))
                                ElseIf sModuleData.Substring(0, 2) <> iMyModuleID And sModuleData.Substring(2, 2) <> iMyModuleVersion Then 'ID/version not correct
                                    chk_LiveView.Checked = False
                                    chk_LiveView.Enabled = False
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 2, "Error: Neither the module ID nor the module version specified by PCA (" & iMyModuleID & "/" & iMyModuleVersion & ") match those of the connected module (" & sModuleData.Substring(0, 2) & "/" & sModuleData.Substring(2, 2) & ").", Nothing)))
                                End If
                                'if live view is ON: update labels -> their content changes constantly
                                If chk_LiveView.Checked = True Then
                                    ' The labels are overwritten only while live view is on;
                                    ' otherwise the timer keeps the prompt text in them.
                                    lbl_SPIModuleID.Text = sModuleData.Substring(0, 2)
                                    lbl_SPIModuleVersion.Text = sModuleData.Substring(2, 2)
                                    lbl_SPIModuleSerialNumber.Text = sModuleData.Substring(4, 8)
                                End If


                            End If
                        End If
                    Case 97
                    Case 98
                    Case 106
                        If iProgramEEPROMState = enum_ProgEEPROMState.Idle Then
                            If (mod_Variables.ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
                                ' The answer is a hexadecimal string; a non-hex or empty string
                                ' makes Convert.ToUInt64 throw.
                                ulFSP106_ExtSPI_Status = Convert.ToUInt64(e.sData, 16)
                                Dim bIsConnected As Boolean = False
                                ' Bit 16 and this port's bit (port + 7, for example 10 for port 3)
                                ' must both be clear before the module ID is requested. If either
                                ' is set, live view is switched off and locked, and the error
                                ' level 2 is reported.
                                If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, 16) = False AndAlso mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, (iMySPIHubPortNumber + 7)) = False Then                               'a module is connected
                                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP096_ExtSPI_ID", ""), Nothing))
                                Else 'no module is connected
                                    chk_LiveView.Checked = False
                                    chk_LiveView.Enabled = False
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 2, "No connection status available - Please check whether a module is connected.", Nothing)))
                                End If
                            End If
                        Else
                            sFSP106_ExtSPIStatus_Data = e.sData
                        End If
                End Select
            End If
        End If
    End Sub
#End Region

#Region "Timer"
    ''' <summary>
    ''' Every condition must hold before anything is sent: the parent form is not minimized and is
    ''' the active window, this tab is selected, and the module's attribute word has bit value 65536
    ''' (1 &lt;&lt; 16) set.
    ''' </summary>
    Private Sub Timer750ms_Tick(sender As Object, e As EventArgs) Handles Timer750ms.Tick
        If Me.Parent IsNot Nothing And Me.ParentForm IsNot Nothing Then
            Dim parentTabPage As TabPage = Me.Parent
            Dim parentTabControl As TabControl = parentTabPage.Parent
            If Me.ParentForm.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.ParentForm.Handle And sParentName = parentTabControl.SelectedTab.Name And Convert.ToBoolean(mod_Variables.FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And (1 << 16)) Then
                If Not mod_Variables.ProjectWideVariables.bFT_DeviceOpen Then
                    ' The warning is raised on every qualifying tick while no device is open,
                    ' independent of live view.
                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 1, "WARNING: There is no connection to an MFU.", Nothing)))
                End If
                ' With live view on, each tick queues reads of FSP086, FSP096, FSP098 and FSP106.
                ' Only the FSP096 and FSP106 answers are evaluated in the response handler.
                If chk_LiveView.Checked = True Then
                    'request FSP: FSP086_SPI_Ext_Cfg
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP086_SPI_Ext_Cfg", ""), Nothing))
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP096_ExtSPI_ID", ""), Nothing))
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP098_ExtSPI_IO_Inputs", ""), Nothing))
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP106_ExtSPI_Status", ""), Nothing))
                Else

                    InitLabels()

                End If
            End If
        End If
    End Sub
#End Region


End Class
End Namespace
