Namespace Power_Config_Advanced
Public Class uc_SerialCom_2x

#Region ": Events for forwarding to USI sending buffer USB_USI_DataSendBuffer or up to the main form etc."

    Public Event evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)

    ''' <summary>
    ''' Sub-control requests go straight to mod_Events_WriteIntoUSBSendBuffer, not through this
    ''' control's own evt_WriteIntoUSBSendBuffer, so handlers of that event never see them.
    ''' </summary>
    Private Sub evt_sc_SerialCom_X_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles sc_SerialCom1.evt_WriteIntoUSBSendBuffer, _
                                                                                                                                    sc_SerialCom2.evt_WriteIntoUSBSendBuffer
        ' ----- Local variables -----
        'none

        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)

    End Sub

#End Region ': Events for forwarding to USI sending buffer USB_USI_DataSendBuffer or up to the main form etc.

#Region ": Properties (some with set and get, some with only set and some with only get function..)"

    ''' <summary>
    ''' These defaults (-1 and empty) fail the check in uc_SerialCom_2x_Shown, so the host must set
    ''' every property before calling it.
    ''' </summary>
    Dim iParentUSINr As Integer = -1
    Dim iParentModuleNr As Integer = -1
    Dim sFSPXXX_SerialComDt2SendSel As String = String.Empty

    ' ----- Parent USI-Nr. (set and get) -----
    <System.ComponentModel.DefaultValue("-1"), _
     System.ComponentModel.Description("USI-Nummer des Parent-Moduls")> _
    Friend Property piParentUSINr() As Integer
        Set(value As Integer)
            ' The local copy filters read responses and addresses writes; the sub-controls keep
            ' their own copy.
            iParentUSINr = value
            ' set for all sub-controls
            sc_SerialCom1.piParentUSINr = value
            sc_SerialCom2.piParentUSINr = value
        End Set
        Get
            Return iParentUSINr
        End Get
    End Property

    ' ----- Parent Module-Nr. (set and get) -----
    <System.ComponentModel.DefaultValue("-1"), _
     System.ComponentModel.Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer
        Set(value As Integer)
            iParentModuleNr = value
            ' set for all sub-controls
            sc_SerialCom1.piParentModuleNr = value
            sc_SerialCom2.piParentModuleNr = value
        End Set
        Get
            Return iParentModuleNr
        End Get
    End Property

    ' ----- Parent name (only modUserControls_Insert) -----
    Dim sParentName As String = String.Empty
    <System.ComponentModel.DefaultValue(""), _
     System.ComponentModel.Description("Name des Parent-Control")> _
    Friend Property psParentName() As String
        Set(value As String)
            sParentName = value
        End Set
        Get
            Return sParentName
        End Get
    End Property

    ' ----- Data to send in FSPXXX_ComDt (without SerialCom_X_SendMuxSel) (set and get) -----
    Friend Property psFSPXXX_SerialComDt2SendSel() As String
        Set(value As String)
            sFSPXXX_SerialComDt2SendSel = value
        End Set
        Get
            Return sFSPXXX_SerialComDt2SendSel
        End Get
    End Property


    ' ----- chk_DebugDisable - checkbox value (set and get) -----
    Friend Property bchk_DebugDisable() As Boolean
        Set(value As Boolean)
            ' Ignored while the checkbox is hidden, so make it visible with bchk_DebugVisible
            ' before setting this.
            If chk_DebugDisable.Visible Then chk_DebugDisable.Checked = value
        End Set
        Get
            Return chk_DebugDisable.Checked
        End Get
    End Property

    ' ----- chk_DebugDisable - checkbox visibility (set and get) -----
    Friend Property bchk_DebugVisible() As Boolean
        Set(value As Boolean)
            chk_DebugDisable.Visible = value
        End Set
        Get
            Return chk_DebugDisable.Visible
        End Get
    End Property

    ' ----- FSPXXX_SerialCom_X_ErrorGenCfg - Error-Generation Config-Reg-Nr. (Debug only) -----
    Dim sFSPXXX_SerialCom_1_ErrorGenCfg As String = String.Empty
    Friend Property psFSPXXX_SerialCom_1_ErrorGenCfg() As String
        Set(ByVal value As String)
            sFSPXXX_SerialCom_1_ErrorGenCfg = value
            ' don't forget to forward this value to the SerialCom-control
            sc_SerialCom1.psFSPXXX_SerialCom_X_ErrorGenCfg = value
        End Set
        Get
            Return sFSPXXX_SerialCom_1_ErrorGenCfg
        End Get
    End Property

    ' ----- FSPXXX_SerialCom_X_Status - Status-Reg-Nr. where data will be received -----
    Dim sFSPXXX_SerialCom_1_Status As String = String.Empty
    Friend Property psFSPXXX_SerialCom_1_Status() As String
        Set(ByVal value As String)
            ' Kept here only, not forwarded: this control's timer requests the register and routes
            ' the reply to sc_SerialCom1.
            sFSPXXX_SerialCom_1_Status = value
        End Set
        Get
            Return sFSPXXX_SerialCom_1_Status
        End Get
    End Property

    ' ----- SerialCom_X_SendMuxDt cboSelection items -----
    Friend Property pcboMco_SerialCom_1_SerialComSendMuxItems() As ComboBox.ObjectCollection
        Set(value As ComboBox.ObjectCollection)
            sc_SerialCom1.pcboMco_SerialComSendMuxItems = value
        End Set
        Get
            Return sc_SerialCom1.pcboMco_SerialComSendMuxItems
        End Get
    End Property

    ' ----- SerialCom_X_SendMuxDt cboSelectedIndex -----
    Friend Property piMco_SerialCom_1_SerialComSendMuxSelectedIndex() As Integer
        Set(value As Integer)
            sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex = value
        End Set
        Get
            Return sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex
        End Get
    End Property

    ' ----- SerialCom_RcvdDt Mco Visibile -----
    Friend Property pMco_SerialCom_1_SerialComRcvdVisible() As Boolean
        Set(value As Boolean)
            sc_SerialCom1.pbMco_SerialComRcvdVisible = value
        End Set
        Get
            Return sc_SerialCom1.pbMco_SerialComRcvdVisible
        End Get
    End Property

    ' ----- SerialCom_X_RcvdMux cboSelection items -----
    Friend Property pcboMco_SerialCom_1_SerialComRcvdMuxItems() As ComboBox.ObjectCollection
        Set(value As ComboBox.ObjectCollection)
            sc_SerialCom1.pcboMco_SerialComRcvdMuxItems = value
        End Set
        Get
            Return sc_SerialCom1.pcboMco_SerialComRcvdMuxItems
        End Get
    End Property

    ' ----- SerialCom_X_RcvdMux cboSelectedIndex -----
    Friend Property piMco_SerialCom_1_SerialComRcvdMuxSelectedIndex() As Integer
        Set(value As Integer)
            sc_SerialCom1.piMco_SerialComRcvdMuxSelectedIndex = value
        End Set
        Get
            Return sc_SerialCom1.piMco_SerialComRcvdMuxSelectedIndex
        End Get
    End Property

    ' ----- FSPXXX_SerialCom_X_ErrorGenCfg - Error-Generation Config-Reg-Nr. (Debug only) -----
    Dim sFSPXXX_SerialCom_2_ErrorGenCfg As String = String.Empty
    Friend Property psFSPXXX_SerialCom_2_ErrorGenCfg() As String
        Set(ByVal value As String)
            sFSPXXX_SerialCom_2_ErrorGenCfg = value
            ' don't forget to forward this value to the SerialCom-control
            sc_SerialCom2.psFSPXXX_SerialCom_X_ErrorGenCfg = value
        End Set
        Get
            Return sFSPXXX_SerialCom_2_ErrorGenCfg
        End Get
    End Property

    ' ----- FSPXXX_SerialCom_X_Status - Status-Reg-Nr. where data will be received -----
    Dim sFSPXXX_SerialCom_2_Status As String = String.Empty
    Friend Property psFSPXXX_SerialCom_2_Status() As String
        Set(ByVal value As String)
            ' As for channel 1, kept here only and used for polling and routing the reply to
            ' sc_SerialCom2.
            sFSPXXX_SerialCom_2_Status = value
        End Set
        Get
            Return sFSPXXX_SerialCom_2_Status
        End Get
    End Property

    ' ----- SerialCom_X_SendMuxDt Selection items -----
    Friend Property pcboMco_SerialCom_2_SerialComSendMuxItems() As ComboBox.ObjectCollection
        Set(value As ComboBox.ObjectCollection)
            sc_SerialCom2.pcboMco_SerialComSendMuxItems = value
        End Set
        Get
            Return sc_SerialCom2.pcboMco_SerialComSendMuxItems
        End Get
    End Property

    ' ----- SerialCom_X_SendMuxDt cboSelectedIndex -----
    Friend Property piMco_SerialCom_2_SerialComSendMuxSelectedIndex() As Integer
        Set(value As Integer)
            sc_SerialCom2.piMco_SerialComSendMuxSelectedIndex = value
        End Set
        Get
            Return sc_SerialCom2.piMco_SerialComSendMuxSelectedIndex
        End Get
    End Property

    ' ----- SerialCom_X_RcvdDt Mco Visibile -----
    Friend Property pMco_SerialCom_2_SerialComRcvdVisible() As Boolean
        Set(value As Boolean)
            sc_SerialCom2.pbMco_SerialComRcvdVisible = value
        End Set
        Get
            Return sc_SerialCom2.pbMco_SerialComRcvdVisible
        End Get
    End Property

    ' ----- SerialCom_X_RcvdMux cboSelection items -----
    Friend Property pcboMco_SerialCom_2_SerialComRcvdMuxItems() As ComboBox.ObjectCollection
        Set(value As ComboBox.ObjectCollection)
            sc_SerialCom2.pcboMco_SerialComRcvdMuxItems = value
        End Set
        Get
            Return sc_SerialCom2.pcboMco_SerialComRcvdMuxItems
        End Get
    End Property

    ' ----- SerialCom_X_RcvdMux cboSelectedIndex -----
    Friend Property piMco_SerialCom_2_SerialComRcvdMuxSelectedIndex() As Integer
        Set(value As Integer)
            sc_SerialCom2.piMco_SerialComRcvdMuxSelectedIndex = value
        End Set
        Get
            Return sc_SerialCom2.piMco_SerialComRcvdMuxSelectedIndex
        End Get
    End Property

#End Region ': Properties (some with set and get, some with only set and some with only get function..)

#Region ": Variables"

    ' ----- must always be at the end of loading -----
    Dim bUserControlCompletelyLoaded As Boolean = False
    ' ----- must always be at the end of loading of parent-form calling the shown-routine of this control -----
    Dim bParentFormCompletelyLoaded As Boolean = False


#End Region ': Variables

    ' exec after form and all its elements and controls have been loaded and shown
    Friend Sub uc_SerialCom_2x_Shown()
        ' ----- Local variables -----
        'none

        ' ----- repair sParentName if necessary -----
        If Me.Parent.Name IsNot Nothing Then sParentName = Me.Parent.Name

        ' ----- Check if all control-reference variables were set properly (initialized) -----
        If iParentUSINr < 0 Or iParentModuleNr < 0 Or _
            sParentName = String.Empty Or _
            sFSPXXX_SerialComDt2SendSel = String.Empty Or _
            sFSPXXX_SerialCom_1_ErrorGenCfg = String.Empty Or sFSPXXX_SerialCom_2_ErrorGenCfg = String.Empty Or _
            sFSPXXX_SerialCom_1_Status = String.Empty Or sFSPXXX_SerialCom_2_Status = String.Empty Then
            ' Returning here leaves the timer off and the "Timer NOT running!" label shown, so no
            ' status is polled.
            ShowMessage.ShowMessage.ShowMsg("Not all 'uc_SerialCom_2x' variables initialized - DEBUG!", ShowMessage.ShowMsgImage.Error, "Debug", "Microsoft Sans Serif", 8)
            ' Skip rest of function and return
            Exit Sub
        End If

        ' ----- Enable the timers so that they begin running -----
        Timer_XXXms.Enabled = True
        lbl_TimerNotRuning.Visible = False

        ' set that parent-form has completely been loaded so that timer events of sub-controls can be enabled again again.
        bParentFormCompletelyLoaded = True

        ' ----- Set flag that we finished loading -----
        bUserControlCompletelyLoaded = True
    End Sub

    ' initilaizes the controls in the UC
    Private Sub LoadThisUserControl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' ----- Local variables -----
        'none

        ' ---- Set that asterisk stuff shouldn't be done at loading of controls --
        ProjectWideVariables.bDoNotSetAsterisk = True

        InitControls()

        ' ----- Add Handler for receiving events of Form_Main in modEvents.vb -----
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' ---- Set that asterisk stuff can be done again --
        ProjectWideVariables.bDoNotSetAsterisk = False
    End Sub

    ' initialisation of the controls
    Private Sub InitControls()
        ' ----- Local variables -----
        'none

        ' ----- Init program --------
        sc_SerialCom1.psControlName = "SerialCom 1"
        sc_SerialCom2.psControlName = "SerialCom 2"
    End Sub

    ' enable or disable the dubug message mode
    Private Sub chk_DebugDisable_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_DebugDisable.CheckedChanged
        ' ----- Local variables -----
        Dim iNewRectangleSizeHeight As Integer
        Dim iControlCounter As Integer

        ' ----- set new label size -----
        iNewRectangleSizeHeight = lbl_SerialCom_Rect_1.Size.Height
        ' The height changes relative to its current value, so it relies on the checked state
        ' strictly alternating. From the designer's 250 it becomes 82 when checked and 250 again
        ' when cleared.
        If chk_DebugDisable.Checked = False Then
            iNewRectangleSizeHeight = iNewRectangleSizeHeight + 168
        Else
            iNewRectangleSizeHeight = iNewRectangleSizeHeight - 168
        End If

        ' ----- adapt visibility of the different lables (left&right) -----
        For iControlCounter = 1 To 2
            ' Sub-controls and frames are found by their Name strings. Renaming one in the
            ' designer makes Controls(...) return Nothing and this line throw.
            DirectCast(Me.Controls("sc_SerialCom" & iControlCounter.ToString), ACU_Controls.SerialCom).pbchk_Status_Visible = Not chk_DebugDisable.Checked
            DirectCast(Me.Controls("sc_SerialCom" & iControlCounter.ToString), ACU_Controls.SerialCom).pbchk_ErrGenCfg_Visible = Not chk_DebugDisable.Checked
            DirectCast(Me.Controls("lbl_SerialCom_Rect_" & iControlCounter.ToString), Label).Size = New Size(412, iNewRectangleSizeHeight)
            ' set all text fields to data for debugging!
            If chk_DebugDisable.Checked = True Then
                ' Checking the box also clears both the status and error-generation boxes.
                ' Clearing it does not tick them again, so polling resumes only once they are
                ' re-ticked.
                DirectCast(Me.Controls("sc_SerialCom" & iControlCounter.ToString), ACU_Controls.SerialCom).pbchk_Status = Not chk_DebugDisable.Checked
                DirectCast(Me.Controls("sc_SerialCom" & iControlCounter.ToString), ACU_Controls.SerialCom).pbchk_ErrGenCfg = Not chk_DebugDisable.Checked
            End If
        Next iControlCounter
    End Sub

    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) _
        Handles btn_WriteConfigurationIntoModuleRAM.Click
        f_WriteSerialComSettings_IntoMFU()
    End Sub

    Friend Sub f_WriteSerialComSettings_IntoMFU()

        Dim sDt2Send_Wr_FSPXXX_SerialComDt As String
        ' Channel 2's send multiplexer index comes first, then channel 1's; swapping these lines
        ' swaps the channels in the register. Received multiplexer selections are not part of this
        ' value.
        sDt2Send_Wr_FSPXXX_SerialComDt = mod_Convert_LongToHexString(sc_SerialCom2.piMco_SerialComSendMuxSelectedIndex, 1)
        sDt2Send_Wr_FSPXXX_SerialComDt = sDt2Send_Wr_FSPXXX_SerialComDt & mod_Convert_LongToHexString(sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex, 1)
        ' This write goes through this control's own event, while the error-generation writes
        ' below go via the sub-controls and the handler above.
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPXXX_SerialComDt2SendSel, sDt2Send_Wr_FSPXXX_SerialComDt))

        ' Sent after the multiplexer write, channel 1 before channel 2.
        sc_SerialCom1.f_SendErrGenCfg()
        sc_SerialCom2.f_SendErrGenCfg()

    End Sub


    ' evaluate the feedback of a read request
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        ' ----- Local variables -----
        Dim iFSPNr_RetRdData As Integer


        ' This handler receives every forwarded read in the program, so only replies for this
        ' control's USI and module number are used.
        Try
            ' only execute if form is loaded and is has the same module number
            If Not Me.Parent Is Nothing And e.iUSINr = iParentUSINr And e.iModuleNr = iParentModuleNr Then

                ' ----- Select to which control to forward vData -----
                iFSPNr_RetRdData = e.iFSP
                ' ----- Select to which control to forward Data -----
                Select Case iFSPNr_RetRdData
                    ' Cases are tested in order. If both status registers convert to the same
                    ' number, only channel 1 receives the data.
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger(sFSPXXX_SerialCom_1_Status)
                        sc_SerialCom1.psDataFrom_FSPXXX_SerialCom_X_Status = e.sData
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger(sFSPXXX_SerialCom_2_Status)
                        sc_SerialCom2.psDataFrom_FSPXXX_SerialCom_X_Status = e.sData
                End Select
            End If
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_SerialCom_4x - EvaluateResponseOfReadFSPxx_Event", ShowMessage.ShowMsgImage.Error) ' showmessage including ex.message
        End Try
    End Sub


    ' read SerialCom status every xxx ms
    Private iSkipTimerExecutionCounter As Integer = 0
    ''' <summary>
    ''' Ticks every 600 ms, but only after uc_SerialCom_2x_Shown has enabled the timer. That happens
    ''' only once the USI and module numbers passed the non-negative check, and the module info
    ''' lookup below needs valid indices because VB's And evaluates every operand.
    ''' </summary>
    Private Sub TimerXXXms_Tick(sender As Object, e As EventArgs) Handles Timer_XXXms.Tick
        ' ----- Local variables -----
        Dim parentTab As TabPage
        Dim tabControl As TabControl

        ' Status reads are queued only while the device is open and neither flash programming nor
        ' a parameter write into the send buffer is running.
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' A read goes out only when the counter has reached the send buffer fill level in
            ' percent. With an empty buffer (0) every qualifying tick polls, and passing resets
            ' the counter.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0
                ' get variable values of parentTab and tabControl
                parentTab = Me.Parent
                ' The control must sit directly on a TabPage inside a TabControl, or these casts
                ' or the SelectedTab check below throw. sParentName was set from that TabPage's
                ' name in uc_SerialCom_2x_Shown, so the comparison matches when this tab is
                ' selected.
                tabControl = parentTab.Parent
                ' ----- Execute only if the tab (sParentName) is the currently selected tab
                ' or if Form_Main is Maximized or Restored but active
                If sParentName = tabControl.SelectedTab.Name And _
                    Not Me.ParentForm.WindowState = FormWindowState.Minimized And GetActiveWindow() = Me.ParentForm.Handle _
                    And CBool(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And 65536) Then ' test if module is online (Bit 16 = 1 = module online)

                    ' ----- read result of SerialCom_X -----
                    If Not chk_DebugDisable.Checked Then
                        ' Each channel is polled only while its status box is ticked. The designer
                        ' ticks it for channel 1 and not for channel 2.
                        If sc_SerialCom1.pbchk_Status Then
                            ' The same register string is used in
                            ' EvaluateResponseOfReadFSPxx_Event to route the reply, so request and
                            ' routing stay in step.
                            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPXXX_SerialCom_1_Status, ""))
                        End If
                        If sc_SerialCom2.pbchk_Status Then
                            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPXXX_SerialCom_2_Status, ""))
                        End If
                    End If
                End If
            Else
                ' increment skipping counter
                iSkipTimerExecutionCounter += 1
            End If
        End If

    End Sub
End Class
End Namespace
