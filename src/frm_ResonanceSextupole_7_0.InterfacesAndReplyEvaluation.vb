Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ResonanceSextupole_7_0
    Inherits System.Windows.Forms.Form

#Region "Interfaces, form events, module name, reply decoder and live view (after frm_ResonanceSextupole_7_0, for 16 power stages)"
    ''' <summary>
    ''' Each read of this property sends a request to the module, so repeated reads cause repeated
    ''' traffic. A new list is built on every call.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lstResult As New List(Of String)
            ' The interlock read request for this module position is queued before the channels
            ' below are scanned.
            mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))
            ' Interlock channels 0 to 127 are scanned, 128 in all. The "000" format below holds
            ' every index in this range.
            For iChannel As Integer = 0 To 127
                ' This loads channel iChannel. The pb and pi values below are read after this
                ' call, so they belong to that same channel.
                InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(iChannel)
                ' Both flags are negative. An entry is added when the interlock is pending,
                ' memorized, or both.
                If Not InterlocklistControlVII_7_1.pbInterlockNotPending Or Not InterlocklistControlVII_7_1.pbInterlockNotMemorized Then
                    ' The flag digits are the raw negative flags, so 0 means pending or memorized.
                    ' Convert.ToInt32 turns True into 1, and Math.Abs keeps the digit at 0 or 1.
                    ' For example, channel 5 on USI 2, module 3, type 12, pending but not
                    ' memorized, gives "Interlock005USI02Module03Type012Pending0Memorized1Name"
                    ' followed by the name.
                    lstResult.Add("Interlock" & iChannel.ToString("000") & _
                                  "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                  "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                  "Type" & InterlocklistControlVII_7_1.piInterlockType.ToString("000") & _
                                  "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotPending)).ToString("0") & _
                                  "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotMemorized)).ToString("0") & _
                                  "Name" & InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                End If
            Next
            ' The list is empty, not Nothing, when no channel is pending or memorized.
            Return lstResult
        End Get
    End Property

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '##################################################################################################
        'Code to get exact USI, Module and Channel number, do not alter unless you really know what you do!
        If Me.Name.Contains("USI No.:") Then
            ' Takes exactly the two characters after each marker and parses them as decimal. A
            ' name with "USI No.:03" and "Module No.:12" gives iUSINr 3 and iModuleNr 12. Fewer
            ' than two characters after a marker, or a non-digit among them, throws here and ends
            ' Load. Only the "USI No.:" marker is checked, so the name must carry both markers.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure Load goes on, and the position fields keep their initial values for every
            ' later write and prefix.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ResSex]", ShowMessage.ShowMsgImage.Error)
        End If
        '##################################################################################################

        Me.Text = Me.Name

        ' These calls must run after the position is decoded. EnvironmentData_Init passes
        ' strctModulePosition to the main form through
        ' chk_AddConfigurationToParameters_CheckedChanged.
        Call EnvironmentData_Init()
        Call InterlockConfigurtion_Init()
        Call PowerStage_Init()
        Call USIHighSpeedReturnChannel_Init()

        ' Set module specific InterlockName_Prefix (not necessary but recommended)
        Call tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after all controls are filled, so forwarded FSP data never
        ' reaches a half-initialised form. Load runs once, so each handler is added only once.
        Call AddHandlers()

        TimerXXXms.Enabled = True
    End Sub

    Private Sub FormShownForTheFirstTime(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load returns, so this flag is False throughout Load, including the
        ' CheckedChanged calls made from the init routines.
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a user close with FriendGlobal_bReallyCloseTheFormDontMinimizeIt set removes the event
    ''' handlers. The other close reasons let the form close without calling RemoveHandlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel close, do not close the form, just minimize it. Only main should really close the form
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                ' Do nothing, let the application close the window
            Case CloseReason.TaskManagerClosing
                ' Do nothing, let the application close the window
            Case CloseReason.UserClosing
                ' Check if the exit command came from the form control
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancel close, do not close the form, just minimize it. Only main should really close the form
                    e.Cancel = True
                    ' The form stays alive with its handlers still attached, so a minimised form
                    ' keeps receiving forwarded data.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Really close the form, so remove the eventhandlers
                    Call RemoveHandlers()
                End If
                ' Reset the close delay for next time
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                ' Do nothing, let the application close the window
        End Select
    End Sub

    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        ' RemoveHandler must name the same method on this instance that AddHandlers used, or the
        ' event keeps a reference to the closed form.
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub EnvironmentData_Init()
        chk_EnvironmentLiveView.Checked = False
        ' Same reason as below: the call sets the disabled look and blanks the labels even when
        ' Checked was already False.
        Call chk_EnvironmentDataLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ActualValues_LiveView.Checked = False
        Call chk_EnvironmentDataLiveView_CheckedChanged(chk_ActualValues_LiveView, Nothing)

        ' Set default state for adding configuration to USI/Module parameters
        chk_AddConfigurationToParameters.Checked = True
        ' Setting Checked does not raise CheckedChanged when the value is already True. The direct
        ' call makes the colour, text and main form menu colour match in every case.
        Call chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)
    End Sub

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, then the USI and module numbers in hex with no
        ' padding or separator. With the name "Sext" on USI 3, module 12, this gives "Sext 3C".
        InterlocklistControlVII_7_1.psInterlockNamePreFix = tbo_ModuleName.Text.ToString() + " " + strctModulePosition.iUSINr.ToString("X0") + strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        ' iInterlockBit uses the same 0-based numbering as the name list in
        ' InitInterlockListControl.
        InterlockNotPending = InterlocklistControlVII_7_1.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        InterlockNotMemorized = InterlocklistControlVII_7_1.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lstbit_InterlockTexts As New List(Of String)

            ' Reads all 128 bits, unused ones included, so the list index equals the interlock bit
            ' number.
            For iCounter As Integer = 0 To 127
                lstbit_InterlockTexts.Add(InterlocklistControlVII_7_1.f_sReadInterlockTFTDisplayNameFromInterlockList(iCounter))
            Next
            Return lstbit_InterlockTexts
        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            psModuleName = tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' The same FSP071 write is sent whatever bSendParametersToFlash holds. The mux selection is
    ''' the only configuration this form sends.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Call WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()
    End Sub

        ''' <summary>
        ''' Evaluates the MODULE and DIAGNOSE read responses for the device.
        ''' </summary>
        ''' <param name="sender">The object that raises this event.</param>
        ''' <param name="e">The <see cref="MyUSIDataEventArgs"/> instance containing the event data.</param>
        Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
            ' Responses for every USI and module arrive through this handler, so only those
            ' matching the position this form serves are evaluated. All others are ignored.
            If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

                ' Both words are parsed from hex. A non-hex or empty sData throws inside the Try
                ' and is reported; the labels keep their previous text.
                Dim lModuleStatus As ULong
                Dim lModuleWarnings As ULong

                Select Case e.iFSP

                    Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                        ' The checkbox is tested again when the response arrives. A reply to a
                        ' request sent before live view was unchecked is therefore dropped and
                        ' does not update the display.
                        If chk_EnvironmentLiveView.Checked Then
                            Try
                                lModuleStatus = Convert.ToUInt64(e.sData, 16)
                                ' Bit 8 set means highspeed. A cleared bit is shown as standard
                                ' mode, not as an error.
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleStatus, 8) Then
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                                Else
                                    lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_USIInHighspeed.Text = "USI in Standard mode"
                                End If
                                ' Bits 5 and 3 mean OK when set. Bit 5 set shows "Tripline OK",
                                ' and bit 3 set shows "No Warnings".
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleStatus, 5) Then
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Interlocks.Text = "Tripline OK"
                                Else
                                    lbl_Interlocks.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Interlocks.Text = "Tripline tripped"
                                End If
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleStatus, 3) Then
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_Warnings.Text = "No Warnings"
                                Else
                                    lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_Warnings.Text = "warnings"
                                End If

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP001_ModuleStatus", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP002_ModuleWarnings")
                        If chk_EnvironmentLiveView.Checked Then
                            Try
                                lModuleWarnings = Convert.ToUInt64(e.sData, 16)
                                ' Every bit tested in the warnings word means "no warning" when
                                ' set. A cleared bit turns the label coral. Example: a value of 7
                                ' makes all three labels green, and 0 makes all three coral.
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleWarnings, 2) Then
                                    lbl_PowerStagePWMisInLimit.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_PowerStagePWMisInLimit.Text = "Power Stage PWM is in limit"
                                Else
                                    lbl_PowerStagePWMisInLimit.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_PowerStagePWMisInLimit.Text = "Power Stage PWM is out of limit"
                                End If
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleWarnings, 1) Then
                                    lbl_FanUnitIndicatesWarning.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_FanUnitIndicatesWarning.Text = "Fan unit indicates NO warning"
                                Else
                                    lbl_FanUnitIndicatesWarning.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_FanUnitIndicatesWarning.Text = "Fan unit indicates warning"
                                End If
                                If mod_Functions_CheckIfSpecificBitIsSet(lModuleWarnings, 0) Then
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = ProjectWideConstants.cColorLightGreen
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "Water Flow Measurement NOT below warning threshold"
                                Else
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = ProjectWideConstants.cColorLightCoral
                                    lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "Water Flow Measurement below warning threshold"
                                End If

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP002_ModuleWarnings", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")
                        ' This is gated by the live view flag of the interlock list control, not
                        ' by the environment checkbox.
                        If InterlocklistControlVII_7_1.pbchk_LiveView_Checked Then
                            Dim UINT32InterlockStatusPending As UInt32
                            Dim UINT32InterlockStatusMemorized As UInt32
                            Try
                                ' sData holds 64 hex chars. The first 32 are the pending words and
                                ' the last 32 the memorized words. Within each half the lowest
                                ' interlocks come last. Example: j = 1 reads pending from
                                ' Substring(16, 8) and memorized from Substring(48, 8), which are
                                ' interlocks 32..63.
                                For j As Int32 = 0 To 3
                                    UINT32InterlockStatusPending = Convert.ToUInt32(e.sData.Substring(24 - j * 8, 8), 16)
                                    UINT32InterlockStatusMemorized = Convert.ToUInt32(e.sData.Substring(56 - j * 8, 8), 16)
                                    For i As Int32 = 0 To 31
                                        ' The memorized bit is passed before the pending bit. If
                                        ' sData is shorter than 64 chars, the Substring call
                                        ' throws part way through, and the interlocks already
                                        ' written keep their new state.
                                        InterlocklistControlVII_7_1.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(i + j * 32, mod_Functions_CheckIfSpecificBitIsSet(UINT32InterlockStatusMemorized, i), mod_Functions_CheckIfSpecificBitIsSet(UINT32InterlockStatusPending, i))
                                    Next
                                Next

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP004_ModuleInterlocks", ShowMsgImage.Critical)
                            End Try
                            ' This runs outside the Try, so the list is redrawn even after a parse
                            ' failure. Partial updates are displayed as well.
                            InterlocklistControlVII_7_1.RefreshInterlockList()
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                        If chk_EnvironmentLiveView.Checked Then
                            Try
                                ' The first 12 chars are shown as the serial number. Shorter data
                                ' throws and leaves the old text.
                                lbl_ModuleSerialNumber.Text = e.sData.Substring(0, 12)
                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP009_ModuleSerialNumber", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP060_CurrentPowerStages")

                        If chk_FSP060_CurrentPowerStages_LiveView.Checked Then
                            Try
                                ' Full scale of a signed 16-bit word is 250 A, because 32768 *
                                ' 0.00762939453125 = 250. Convert.ToInt16 with base 16 reads two's
                                ' complement: "0100" is 1.953A and "FFFF" is -0.008A.
                                Dim dConvFact As Double = 0.00762939453125
                                Dim dValue As Double
                                For j As Integer = 0 To 15
                                    ' Stage j+1 comes from the 4 chars at (15 - j) * 4. Stage 01 is
                                    ' therefore the last group, and the data must hold at least 64
                                    ' hex chars.
                                    dValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((15 - j) * 4, 4), 16)) * dConvFact
                                    ' Labels are looked up by name among the direct children of
                                    ' the power stage tab, "lbl_FSP060_CurrentPowerStage01" to
                                    ' "16". A missing or renamed label gives Nothing, and the
                                    ' resulting exception is caught below.
                                    DirectCast(Me.tc_TabControl.TabPages(Me.tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls.Item("lbl_FSP060_CurrentPowerStage" & (j + 1).ToString("00")), Label).Text = dValue.ToString("0.000") & "A"
                                Next

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP060_CurrentPowerStages", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP061_OffsetCorrectionPowerStages")

                        If chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked Then
                            Try
                                ' Same scaling and layout as FSP060: 250 A full scale, signed,
                                ' with stage 01 in the last 4 chars.
                                Dim dConvFact As Double = 0.00762939453125
                                Dim dValue As Double
                                For j As Integer = 0 To 15
                                    dValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring((15 - j) * 4, 4), 16)) * dConvFact
                                    DirectCast(Me.tc_TabControl.TabPages(Me.tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls.Item("lbl_FSP061_OffsetCorrectionPowerStage" & (j + 1).ToString("00")), Label).Text = dValue.ToString("0.000") & "A"
                                Next

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP061_OffsetCorrectionPowerStages", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP062_OffsetCorrectionGeneral")
                        If chk_FSP062_OffsetCorrectionGeneral_LiveView.Checked Then
                            Try
                                ' Current uses 300 A full scale (32768 * 0.0091552734375 = 300),
                                ' and voltage uses 800 V (32768 * 0.0244140625 = 800). Both are
                                ' signed, in the first and second groups of 4 chars.
                                lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Text = (Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * 0.0091552734375).ToString("0.000") & "A"
                                lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Text = (Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16)) * 0.0244140625).ToString("0.000") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP062_OffsetCorrectionGeneral", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP063_VoltageDCLinkLowerHalf")
                        If chk_FSP063_VoltageDCLinkLowerHalf_LiveView.Checked Then
                            Try
                                ' This value is unsigned, with 400 V full scale over 65536 counts.
                                ' "8000" gives 200.0V, and a negative reading is never shown.
                                lbl_FSP063_VoltageDCLinkLowerHalf.Text = (Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * 0.006103515625).ToString("0.0") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP063_VoltageDCLinkLowerHalf", ShowMsgImage.Critical)
                            End Try
                        End If

                    ' In VB a Select Case branch does not fall through. FSP064 and FSP065
                    ' responses are matched here and produce no display.
                    Case mod_Convert_FSPStringIntoInteger("FSP064_WaterValveControl")
                    Case mod_Convert_FSPStringIntoInteger("FSP065_ServiceControl")
                    Case mod_Convert_FSPStringIntoInteger("FSP066_ActualValue_OutputCurrent")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                ' This uses the same factor as the FSP062 current, so "0400" (1024
                                ' counts) gives 9.375A.
                                Dim dConvFact As Double = 0.0091552734375
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP066_ActualValue_OutputCurrent.Text = dValue.ToString("0.000") & "A"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP066_ActualValue_OutputCurrent", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP067_ActualValue_OutputVoltage")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                ' Signed, with 800 V full scale. "FC00" is -1024 counts, which is
                                ' -25.000V.
                                Dim dConvFact As Double = 0.0244140625
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP067_ActualValue_OutputVoltage.Text = dValue.ToString("0.000") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP067_ActualValue_OutputVoltage", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP068_ActualValue_DCLinkVoltage")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                ' Unsigned, with 800 V full scale over 65536 counts (65536 *
                                ' 0.01220703125 = 800).
                                Dim dConvFact As Double = 0.01220703125
                                Dim dValue As Double = Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP068_ActualValue_DCLinkVoltage.Text = dValue.ToString("0.000") & "V"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP068_ActualValue_DCLinkVoltage", ShowMsgImage.Critical)
                            End Try
                        End If

                    Case mod_Convert_FSPStringIntoInteger("FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches")
                        If chk_ActualValues_LiveView.Checked Then
                            Try
                                ' Signed, with 1000 A full scale (32768 * 0.030517578125 = 1000)
                                ' for the sum of all branches.
                                Dim dConvFact As Double = 0.030517578125
                                Dim dValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16)) * dConvFact
                                lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Text = dValue.ToString("0.000") & "A"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches", ShowMsgImage.Critical)
                            End Try
                        End If

                        '****************************************************************************
                    Case mod_Convert_FSPStringIntoInteger("FSP070_WaterFlowCurrentValue")
                        If chk_FSP070_WaterFlowMeasurement_LiveView.Checked Then
                            Try
                                Dim dConvFact As Double = 0.1
                                ' Unsigned, at 0.1 l/min per count. "01F4" (500 counts) gives 50.0
                                ' l/min.
                                lbl_FSP070_WaterFlowMeasurement.Text = (Convert.ToDouble(Convert.ToUInt16(e.sData.Substring(0, 4), 16)) * dConvFact).ToString("0.0") & " l/min"

                            Catch ex As Exception
                                ShowMsg(ex, "frm_ResonanceSextupole - EvaluateResponseOfReadFSPxx_Event - FSP070_WaterFlowCurrentValue", ShowMsgImage.Critical)
                            End Try

                        End If

                End Select

            End If

        End Sub

        ''' <summary>
        ''' Handles the Tick event of the Timer XXX ms control.
        ''' </summary>
        ''' <param name="sender">The source of the event.</param>
        ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
        Private Sub TimerXXXms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
            Try
                ' No reads are queued while the device is closed, while flash programming runs, or
                ' while parameters are being written into the send buffer.
                If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

                    'reset counter if necessary. Make program more responsive
                    If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                        ' Requests go out only once the counter reaches the buffer fill
                        ' percentage. At 0% every tick sends; at 40% only every 41st tick sends.
                        iSkipTimerExecutionCounter = 0

                        ' Polling also requires that the form is not minimized and is the active
                        ' window of the UI thread. Bit 16 (value 65536) of the module attributes
                        ' must also be set. If any of these fail, the tick is consumed without
                        ' sending.
                        If Not (Me.WindowState = FormWindowState.Minimized) And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then

                            ' Only the values on the selected tab are requested. Labels on the
                            ' other tabs keep their last received text.
                            Select Case Me.tc_TabControl.SelectedTab.Name

                                Case TabEnvironmentData.Name
                                    If chk_EnvironmentLiveView.Checked Then
                                        ' All requests are read commands with an empty payload.
                                        ' Responses come back asynchronously through
                                        ' EvaluateResponseOfReadFSPxx_Event.
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP002_ModuleWarnings", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", ""))
                                    End If
                                    If chk_ActualValues_LiveView.Checked Then
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ActualValue_OutputCurrent", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_ActualValue_OutputVoltage", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP068_ActualValue_DCLinkVoltage", ""))
                                        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches", ""))
                                    End If
                                    ' FSP062, FSP063 and FSP070 are each polled on the environment
                                    ' tab under their own checkbox, independent of the two group
                                    ' checkboxes above.
                                    If chk_FSP062_OffsetCorrectionGeneral_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_OffsetCorrectionGeneral", ""))
                                    If chk_FSP063_VoltageDCLinkLowerHalf_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_VoltageDCLinkLowerHalf", ""))
                                    If chk_FSP070_WaterFlowMeasurement_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_WaterFlowCurrentValue", ""))

                                Case TabInterlockConfiguration.Name
                                    ' The interlock status is read as one FSP004 block covering
                                    ' 128 interlocks.
                                    If InterlocklistControlVII_7_1.pbchk_LiveView_Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))

                                Case TabPowerStages.Name
                                    ' Both power stage blocks are requested only while the power
                                    ' stage tab is selected.
                                    If chk_FSP060_CurrentPowerStages_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_CurrentPowerStages", ""))
                                    If chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked Then mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_OffsetCorrectionPowerStages", ""))

                            End Select

                        End If
                    Else
                        ' The counter is only incremented while the device is usable. While
                        ' polling is blocked, it keeps its value.
                        iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
                    End If

                End If

            Catch ex As Exception
                ShowMsg(ex, "frm_ResonanceSextupole - TimerXXXms_Tick", ShowMsgImage.Critical)
            End Try

        End Sub
#End Region

End Class
End Namespace
