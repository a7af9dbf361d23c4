' Windows form that configures and monitors one 40xDIM module, whose USI and module numbers are
' decoded from the form name during Load. An interlock list control holds 60 entries: 40
' water-flow entries in low/high pairs for 20 meters, then 20 electrical ones. Twenty water
' measurement controls hold the flow settings. Settings go out as WR commands through
' mod_Events_WriteIntoUSBSendBuffer. A timer queues RD requests for the selected tab, and the
' answers arrive through evt_modEvents_ForwardReadFSPData in EvaluateResponseOfReadFSPxx_Event,
' which filters them by position and updates labels, list and meters.
Imports ACU_Controls


Namespace Power_Config_Advanced
''' <summary>
''' The implemented interfaces expose interlock states and texts, the module name, the
''' add-to-parameters checkbox and the parameter send to code that only knows the interface types.
''' Every member that talks to the module uses strctModulePosition, which only LoadThisForm_Load
''' fills, so none of them gives meaningful results before the form has loaded.
''' </summary>
Friend Class frm_40xDIM_7_0
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    '===============================================================================
    '=============================== Declarations ==================================
    '===============================================================================
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    ''' <summary>
    ''' Total interlock bits of the module. Entries 0 to 39 are the water-flow pairs, where meter n
    ''' owns entries 2n-2 and 2n-1, and entries 40 to 59 are the electrical interlocks. Used as the
    ''' loop bound when listing interlocks, building the FSP011 masks and parsing FSP004, so all
    ''' bits fit into one 64-bit mask.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 60
    Private bForm40xDIMLoaded As Boolean
    ''' <summary>
    ''' USI and module number of the module this form talks to. Filled once in LoadThisForm_Load
    ''' from the form name; every RD/WR command carries it, and EvaluateResponseOfReadFSPxx_Event
    ''' ignores responses for any other position.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Counts skipped timer ticks; TimerXXXms_Tick compares it with the send-buffer fill level to
    ''' thin out polling while the buffer is busy.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
    ''' <summary>
    ''' Becomes True in the Shown handler; until then tbo_InterlockBlockTime_Leave leaves the text
    ''' unchecked.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean = False
    Private strctComparatorModule(5) As mod_Structs.strct_ComparatorModule
    ''' <summary>
    ''' Latest converted flow value per meter, written by the FSP064 branch at indices 1 to 20 so
    ''' the index equals the meter number; index 0 is not written here.
    ''' </summary>
    Private dWaterFlowMeasurement_ActValue(20) As Double

    ' Constants for monitoring the power supply sources of the module
    Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5 'Max value for fault condition
    Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the 'max' is the less negative bound: -12.5 and -11.8 bracket -12 V,
    ''' so a reading of -12.10 V lies inside. Each min/max pair is passed together with coral and
    ''' green to mod_Functions_CheckValueSetColor in the FSP050 branch.
    ''' </summary>
    Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Each min constant pairs with the max constant of the same rail above, e.g. 3.1 and 3.5
    ''' around the 3.3 V rail.
    ''' </summary>
    Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0 'Min value for fault condition
    Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ' Constants for monitoring the temperatures inside the unit
    Const cdMaxFPGATemperatureValue As Double = 50.0 'Max value for fault condition
    Const cdMaxRegulatorTemperatureValue As Double = 50.0
    ''' <summary>
    ''' All three temperature windows are 10 to 50; the FSP053 branch compares whole-degree readings
    ''' against them.
    ''' </summary>
    Const cdMaxEnvironmentTemperatureValue As Double = 50.0

    Const cdMinFPGATemperatureValue As Double = 10.0 'Min value for fault condition
    Const cdMinRegulatorTemperatureValue As Double = 10.0
    Const cdMinEnvironmentTemperatureValue As Double = 10.0


    '===============================================================================
    '=============================== Interfaces ====================================
    '===============================================================================
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            ' The RD request for FSP004 is only queued here; its response updates the list later
            ' through EvaluateResponseOfReadFSPxx_Event. The loop below therefore reports the
            ' pending/memorized states the control holds at the moment of the call.
            Dim lstInterlocks As New List(Of String)
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
            For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
                ' Loads entry iBit into the control's p* properties, which the next lines read;
                ' the control works like a cursor over its entries.
                InterlocklistControl.ReadInterlockDataFromInterlockList(iBit)
                ' An entry is listed when either flag is False, that is when it is pending,
                ' memorized or both.
                If Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized Then
                    ' Example: bit 5 at USI 2, module 3, with type value 7, NotPending False and
                    ' NotMemorized True gives
                    ' "Interlock005USI02Module03Type007Pending0Memorized1Name" followed by the
                    ' displayed name. The digits after "Pending" and "Memorized" carry the
                    ' NotPending and NotMemorized flags. Convert.ToInt32 maps True to 1.
                    lstInterlocks.Add("Interlock" & iBit.ToString("000") & _
                                      "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                      "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                      "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                      "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                      "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                      "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iBit
            ' Empty when no entry is pending or memorized.
            Return lstInterlocks
        End Get
    End Property
    ''' <summary>
    ''' Goes straight to the interlock list control by bit index, which is 0 to 59 as built in
    ''' InitInterlockListControl; no range check is done here.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function
    ''' <summary>
    ''' Same lookup as InterlockNotPending but for the memorized flag; both flags are refreshed by
    ''' FSP004 responses.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function
    ''' <summary>
    ''' Returns the 60 displayed names in bit order, so the list index equals the interlock bit.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lstInterlockTexts As New List(Of String)
            ' Nothing is requested from the module; the names come only from the interlock list
            ' control.
            For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
                lstInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iBit))
            Next iBit
            Return lstInterlockTexts
        End Get
    End Property
    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property
    ''' <summary>
    ''' Queues three WR commands in a fixed order. First comes FSP060 with four fields (1, the
    ''' interlock block time, 0, 1), each converted with a width of 2. Then come the interlock masks
    ''' via WriteFSP011_InterlockMasksConfiguration, and last the water-flow thresholds via
    ''' WriteFSP063_SetWaterFlowConfiguration.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' The block time goes into the second field, e.g. 200 is hex C8. Convert.ToInt32 raises a
        ' FormatException if the text box does not hold a number.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", _
                                          mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt32(tbo_InterlockBlockTime.Text), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt32(0), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt32(1), 2))
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP063_SetWaterFlowConfiguration()
    End Sub


    '===============================================================================
    '=============================== Form actions ==================================
    '===============================================================================
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form name carries the position: the two characters after "USI No.:" and the two
        ' after "Module No.:" are parsed as decimal. For example, "...USI No.:03 Module No.:12"
        ' gives USI 3 and module 12. Only "USI No.:" is checked for, and Convert.ToInt32 throws on
        ' non-digit characters.
        If Me.Name.Contains("USI No.:") = True Then
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' Loading continues after the message with strctModulePosition left as it was, so
            ' every later command uses that position.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [40xDIM]", ShowMessage.ShowMsgImage.Error)
        End If
        ' The water-flow checkbox is not toggled in InitAllControls, so its unchecked colour is
        ' set here by hand; the environment checkbox gets its colour from the toggle there.
        Me.chk_WaterFlowLiveView.BackColor = ProjectWideConstants.cColorLightCoral

        '--- Form loading completed ---
        bForm40xDIMLoaded = True
        ' The caption shows the full name, including the USI and module numbers.
        Me.Text = Me.Name
        ' If this changes the state, chk_AddConfigurationToParameters_CheckedChanged runs and
        ' passes strctModulePosition to the main form, which is why the position is decoded first.
        chk_AddConfigurationToParameters.Checked = True
        ' The interlock list must exist before the name update below sets its prefix and before
        ' any response or interface member reads entries 0 to 59.
        InitInterlockListControl()
        InitAllControls()
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty) 'The module name could be set before initialisation. Now the interlock names can be updated with this name.
        ' From here on, FSP responses reach EvaluateResponseOfReadFSPxx_Event; until then nothing
        ' updates the list or the labels.
        AddHandlers()
        ' Started last, so polling only begins once the position, the interlock list and the
        ' response handler are in place.
        TimerXXXms.Enabled = True
    End Sub
    Private Sub AddHandlers()
        ' The event is declared at module level, so this form receives responses for every
        ' USI/module position and must filter by position itself. RemoveHandlers detaches it again
        ' when the form really closes.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions.mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions.mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Shown fires once after the first display; from then on the block-time field is validated
        ' on Leave.
        bFormCompletelyLoaded = True
    End Sub
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only UserClosing has an action; for the other listed reasons the close goes ahead with
        ' nothing done here.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' A user close normally only minimises the form, keeping it and its subscriptions
                ' alive. Only when the global flag is set does it really close, and then the
                ' handlers are removed so the module event no longer calls into this form.
                If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so it must be set again before each
                ' close that should really close a form.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown

        End Select
    End Sub
    ''' <summary>
    ''' Shared by both live-view checkboxes: colour and text are updated for either one, and for the
    ''' water-flow box the state is also pushed to all 20 meter controls. The environment box has no
    ''' per-control state; the timer and the response handler read its Checked value directly.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_WaterFlowLiveView.CheckedChanged
        Dim i As Int32
        Dim chk_LV_Box As CheckBox
        ' CType throws if the sender is not a CheckBox; both wired events come from checkboxes.
        chk_LV_Box = CType(sender, CheckBox)

        If chk_LV_Box.Checked Then
            chk_LV_Box.BackColor = ProjectWideConstants.cColorLightGreen
            chk_LV_Box.Text = "Live View Enabled"
        Else
            chk_LV_Box.BackColor = ProjectWideConstants.cColorLightCoral
            chk_LV_Box.Text = "Live View Disabled"
        End If

        ' The two boxes are told apart by Name, not by reference, so this string must match the
        ' designer name of the water-flow checkbox.
        If chk_LV_Box.Name = "chk_WaterFlowLiveView" Then
            For i = 1 To 20 '20 flow meters in one 40xDIM
                ' Controls(name) only finds direct children of the tab page, e.g. i = 7 looks up
                ' "WaterMeasurementControl07". If the control is missing, the lookup yields
                ' Nothing and the property access throws a NullReferenceException.
                CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = chk_LV_Box.Checked
            Next i
        End If

    End Sub
    Private Sub InitAllControls()

        ' Setting True and then False fires chk_LiveView_CheckedChanged at least once, whatever
        ' the designer state was. The box therefore ends unchecked, with the coral colour and the
        ' "Live View Disabled" text.
        Me.chk_EnvironmentLiveView.Checked = True
        Me.chk_EnvironmentLiveView.Checked = False

        ' Each meter starts with live view off, collapsed but expandable, and type Disabled, with
        ' its fields marked as unchanged.
        For x As Int32 = 1 To 20 '20 flow meters in one 40xDIM
            CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = False
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).pbExpandControlPossible = True
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).pbchk_ExpandControl = False
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).piWaterFlowMeterType = ACU_Controls.WaterMeasurementControl.e_WaterFlowMeterType.Disabled
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
        Next
    End Sub
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, then the USI and module numbers in hex without
        ' padding. For example, name "Rack" with USI 10 and module 3 gives "Rack A3". Runs once
        ' from Load and again on every edit of the name.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub
    ''' <summary>
    ''' Colour and text show whether this module's configuration is included. The main form is told
    ''' the same state for the tool strip item of this USI/module position.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged

        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add 40xDIM configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add 40xDIM configuration to parameters"
        End If

        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor( _
                           strctModulePosition.iUSINr, _
                           strctModulePosition.iModuleNr, _
                           chk_AddConfigurationToParameters.Checked)

    End Sub


    '===============================================================================
    '============================ Initialise LIC ===================================
    '===============================================================================
    Private Sub InitInterlockListControl()
        ' Builds all 60 entries by filling the control's properties as a staging record and
        ' calling AddNewInterlockToInterlockList once per entry, bits 0 to 59 in order. The
        ' properties are set anew in each pass so that no value from the previous entry carries
        ' over. The order of adding is what makes list position equal the bit number used by the
        ' masks and by the FSP004/FSP005 parsing.
        Dim iloop As Int32
        Dim iIndex As Int32
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControl.piMaxNumberOfTripLines = 1
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        ' Checked and hidden here, so the user cannot switch
        ' WriteFSP011_InterlockMasksConfiguration to its two-mask branch.
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Add water module interlocks 
        For iloop = 0 To 39
            InterlocklistControl.piInterlockType = ACU_Controls.e_InterlockType.WaterFlow
            ' Even bits get the "too low" entry and odd bits the "too high" entry, e.g. iloop 6
            ' gives "H2OFlowRateIsTooLow_06" and iloop 7 gives "H2OFlowRateIsTooHigh_07"; the
            ' names count bits, not meters. Only even entries capture pending and memorized
            ' states, so the odd ones set their bits in the FSP011 masks.
            If ((iloop And &H1) = 0) Then
                InterlocklistControl.psInterlockName = "H2OFlowRateIsTooLow_" & iloop.ToString("00")
                InterlocklistControl.pbCapturePendingInterlock = True 'Only water flow interlocks with threshold min. are used.
                InterlocklistControl.pbCaptureMemorizedInterlock = True
            Else
                InterlocklistControl.psInterlockName = "H2OFlowRateIsTooHigh_" & iloop.ToString("00")
                InterlocklistControl.pbCapturePendingInterlock = False 'Only water flow interlocks with threshold min. are used.
                InterlocklistControl.pbCaptureMemorizedInterlock = False
            End If
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Generic interlocks cannot be masked (disabled) in X233 G2
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0.0
            InterlocklistControl.pdInterlockFilterCValue = 0.0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0 'This parameter is masked through pbInterlockBitIsInUse so it does not matter laut he numbers here.
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            ' Entries start as not pending and not memorized, so
            ' plst_AllCurrentlyPendingOrMemorizedInterlocks returns an empty list until an FSP004
            ' response sets real states.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Adds the staged values as the next entry, so pass iloop produces bit iloop.
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next iloop
        'Add electrical interlocks into the interlock list. Electrical interlock are G2 functions connected to their own HW input.
        For iIndex = 40 To 59
            InterlocklistControl.piInterlockType = ACU_Controls.e_InterlockType.ElectricInterlock
            ' Names are one-based: bit 40 becomes "Electrical Interlock 41" and bit 59 "Electrical
            ' Interlock 60". Unlike the odd water-flow entries, every electrical entry captures
            ' pending and memorized states.
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iIndex + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Generic interlocks cannot be masked (disabled) in X233 G2
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0.0
            InterlocklistControl.pdInterlockFilterCValue = 0.0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0 'This parameter is masked through pbInterlockBitIsInUse so it does not matter laut he numbers here.
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next iIndex
        ' One redraw after all 60 additions instead of one per entry.
        InterlocklistControl.DrawInterlockListNew()
    End Sub
    Private Sub tbo_InterlockBlockTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_InterlockBlockTime.Leave
        ' Drops the first four characters of the control name ("tbo_"), leaving
        ' "InterlockBlockTime" for the message text.
        Dim sNameWithoutTBO As String = mod_Functions.mod_Functions_StringRight(tbo_InterlockBlockTime.Name, tbo_InterlockBlockTime.Name.Length - 4)
        If bFormCompletelyLoaded = True Then
            ' The bounds 255 and 0, the message stem and the unit "s" go to the shared formatter.
            ' 255 (hex FF) is the largest value that fits the width of 2 this field gets in
            ' FSP060.
            tbo_InterlockBlockTime.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_InterlockBlockTime.Text, 255, 0, "The " & sNameWithoutTBO & " value must not", "s", "0", sNameWithoutTBO, False)
        End If
    End Sub
    Private Sub btn_WriteInterlockConfigIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigIntoModuleRAM.Click
        ' Sends only the masks; this button sends neither the FSP060 block time nor the FSP063
        ' thresholds.
        WriteFSP011_InterlockMasksConfiguration()
    End Sub
    ''' <summary>
    ''' Builds three 60-bit masks from the list, one bit per entry. A pending or memorized bit is
    ''' set when capture is switched off for that entry, and a conditional bit is set when the entry
    ''' is conditionally enabled. Adding works like OR because each index contributes a different
    ''' bit. With the entries as InitInterlockListControl creates them, odd bits 1 to 39 are set in
    ''' both the pending and memorized masks (hex AAAAAAAAAA), and the conditional mask is 0.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim plInterLockPendingMask As Long = 0
        Dim plInterlockMemorizedMask As Long = 0
        Dim plInterlockConditionallyEnabledMask As Long = 0 'generate a long for the mask 

        For iIndex As Integer = 0 To ciNumberOfModuleInterlocks - 1 'for interlock 0 to interlock 59
            InterlocklistControl.piInterlockBitIndex = iIndex
            ' The entry is selected through piInterlockBitIndex and read with argument -1, the
            ' same pattern btn_SwapThresholds_Click uses.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' Capture switched off sets the bit because of the Not; the conditional mask below
            ' takes its flag without inversion.
            plInterLockPendingMask += mod_Functions_GenerateBitValue(iIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            plInterlockMemorizedMask += mod_Functions_GenerateBitValue(iIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            plInterlockConditionallyEnabledMask += mod_Functions_GenerateBitValue(iIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next iIndex
        ' Three-mask layout: conditional, memorized, pending, each 16 hex digits, 48 characters in
        ' all. The other branch sends only memorized and pending, 32 characters.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                               mod_Convert_LongToHexString(plInterlockConditionallyEnabledMask, 16) & mod_Convert_LongToHexString(plInterlockMemorizedMask, 16) & mod_Convert_LongToHexString(plInterLockPendingMask, 16))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                               mod_Convert_LongToHexString(plInterlockMemorizedMask, 16) & mod_Convert_LongToHexString(plInterLockPendingMask, 16))
        End If
    End Sub
    ''' <summary>
    ''' Swaps the complete settings of each even/odd water-flow pair, 0 with 1 up to 38 with 39. A
    ''' meter's "too low" and "too high" entries thus exchange places, including names, capture
    ''' flags, thresholds and trip-line links. All 27 properties of both entries are buffered in the
    ''' locals below before anything is written back. Electrical entries 40 to 59 are untouched, and
    ''' pressing the button twice restores the original order.
    ''' </summary>
    Private Sub btn_SwapThresholds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SwapEvenAndOddInterlockBitSettings.Click
        'Water flow meassurement
        Dim iLoopInterlock As Integer

        Dim iInterlockType_Even As Integer
        Dim sInterlockName_Even As String
        Dim sInterlockTFTDisplayedName_Even As String
        Dim bInterlockBitIsInUse_Even As Boolean
        Dim bHWDisableJumperAvailable_Even As Boolean
        Dim bInterlockArmedByHWJumperSetValue_Even As Boolean
        Dim bInterlockArmedByHWJumperActualValue_Even As Boolean
        Dim dInterlockFilterRValue_Even As Double
        Dim dInterlockFilterCValue_Even As Double
        Dim bInterlockComparatorValuePositive_Even As Boolean
        Dim dInterlockComparatorThresholdSetValue_Even As Double
        Dim dInterlockComparatorMeasuredActualValue_Even As Double
        Dim lInterlockComparatorFilterModuleID_Even As Long
        Dim bInterlockIsConnectableToTripline1_Even As Boolean
        Dim bInterlockIsConnectableToTripline2_Even As Boolean
        Dim bInterlockIsConnectableToTripline3_Even As Boolean
        Dim bInterlockIsConnectableToTripline4_Even As Boolean
        Dim bInterlockConnectedToTripline1_Even As Boolean
        Dim bInterlockConnectedToTripline2_Even As Boolean
        Dim bInterlockConnectedToTripline3_Even As Boolean
        Dim bInterlockConnectedToTripline4_Even As Boolean
        Dim bInterlockNotPending_Even As Boolean
        Dim bInterlockNotMemorized_Even As Boolean
        Dim bCapturePendingInterlock_Even As Boolean
        Dim bCaptureMemorizedInterlock_Even As Boolean
        Dim bInterlockSupportsConditonalEnable_Even As Boolean
        Dim bInterlockConditionallyEnabled_Even As Boolean

        Dim iInterlockType_Odd As Integer
        Dim sInterlockName_Odd As String
        Dim sInterlockTFTDisplayedName_Odd As String
        Dim bInterlockBitIsInUse_Odd As Boolean
        Dim bHWDisableJumperAvailable_Odd As Boolean
        Dim bInterlockArmedByHWJumperSetValue_Odd As Boolean
        Dim bInterlockArmedByHWJumperActualValue_Odd As Boolean
        Dim dInterlockFilterRValue_Odd As Double
        Dim dInterlockFilterCValue_Odd As Double
        Dim bInterlockComparatorValuePositive_Odd As Boolean
        Dim dInterlockComparatorThresholdSetValue_Odd As Double
        Dim dInterlockComparatorMeasuredActualValue_Odd As Double
        Dim lInterlockComparatorFilterModuleID_Odd As Long
        Dim bInterlockIsConnectableToTripline1_Odd As Boolean
        Dim bInterlockIsConnectableToTripline2_Odd As Boolean
        Dim bInterlockIsConnectableToTripline3_Odd As Boolean
        Dim bInterlockIsConnectableToTripline4_Odd As Boolean
        Dim bInterlockConnectedToTripline1_Odd As Boolean
        Dim bInterlockConnectedToTripline2_Odd As Boolean
        Dim bInterlockConnectedToTripline3_Odd As Boolean
        Dim bInterlockConnectedToTripline4_Odd As Boolean
        Dim bInterlockNotPending_Odd As Boolean
        Dim bInterlockNotMemorized_Odd As Boolean
        Dim bCapturePendingInterlock_Odd As Boolean
        Dim bCaptureMemorizedInterlock_Odd As Boolean
        Dim bInterlockSupportsConditonalEnable_Odd As Boolean
        Dim bInterlockConditionallyEnabled_Odd As Boolean

        'Swap every second thresholds for the following interlocks
        iLoopInterlock = 0
        ' iLoopInterlock is even at the top of each pass, and the steps inside (+1, -1, +1, +1)
        ' add up to +2. The last pass therefore handles 38/39, and the loop ends at 40.
        While iLoopInterlock <= 39
            InterlocklistControl.piInterlockBitIndex = iLoopInterlock
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            'Store current interlock data
            iInterlockType_Even = InterlocklistControl.piInterlockType
            sInterlockName_Even = InterlocklistControl.psInterlockName
            sInterlockTFTDisplayedName_Even = InterlocklistControl.psInterlockTFTDisplayedName
            bInterlockBitIsInUse_Even = InterlocklistControl.pbInterlockBitIsInUse
            bHWDisableJumperAvailable_Even = InterlocklistControl.pbHWDisableJumperAvailable
            bInterlockArmedByHWJumperSetValue_Even = InterlocklistControl.pbInterlockArmedByHWJumperSetValue
            bInterlockArmedByHWJumperActualValue_Even = InterlocklistControl.pbInterlockArmedByHWJumperActualValue
            dInterlockFilterRValue_Even = InterlocklistControl.pdInterlockFilterRValue
            dInterlockFilterCValue_Even = InterlocklistControl.pdInterlockFilterCValue
            bInterlockComparatorValuePositive_Even = InterlocklistControl.pbInterlockComparatorValuePositive
            dInterlockComparatorThresholdSetValue_Even = InterlocklistControl.pdInterlockComparatorThresholdSetValue
            dInterlockComparatorMeasuredActualValue_Even = InterlocklistControl.pdInterlockComparatorMeasuredActualValue
            lInterlockComparatorFilterModuleID_Even = InterlocklistControl.plInterlockComparatorFilterModuleID
            bInterlockIsConnectableToTripline1_Even = InterlocklistControl.pbInterlockIsConnectableToTripline1
            bInterlockIsConnectableToTripline2_Even = InterlocklistControl.pbInterlockIsConnectableToTripline2
            bInterlockIsConnectableToTripline3_Even = InterlocklistControl.pbInterlockIsConnectableToTripline3
            bInterlockIsConnectableToTripline4_Even = InterlocklistControl.pbInterlockIsConnectableToTripline4
            bInterlockConnectedToTripline1_Even = InterlocklistControl.pbInterlockConnectedToTripline1
            bInterlockConnectedToTripline2_Even = InterlocklistControl.pbInterlockConnectedToTripline2
            bInterlockConnectedToTripline3_Even = InterlocklistControl.pbInterlockConnectedToTripline3
            bInterlockConnectedToTripline4_Even = InterlocklistControl.pbInterlockConnectedToTripline4
            bInterlockNotPending_Even = InterlocklistControl.pbInterlockNotPending
            bInterlockNotMemorized_Even = InterlocklistControl.pbInterlockNotMemorized
            bCapturePendingInterlock_Even = InterlocklistControl.pbCapturePendingInterlock
            bCaptureMemorizedInterlock_Even = InterlocklistControl.pbCaptureMemorizedInterlock
            bInterlockSupportsConditonalEnable_Even = InterlocklistControl.pbInterlockSupportsConditonalEnable
            bInterlockConditionallyEnabled_Even = InterlocklistControl.pbInterlockConditionallyEnabled

            'Read odd interlock
            iLoopInterlock += 1
            InterlocklistControl.piInterlockBitIndex = iLoopInterlock
            ' Both entries are read before either is overwritten, so no value is lost in the swap.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            'Store current interlock data
            iInterlockType_Odd = InterlocklistControl.piInterlockType
            sInterlockName_Odd = InterlocklistControl.psInterlockName
            sInterlockTFTDisplayedName_Odd = InterlocklistControl.psInterlockTFTDisplayedName
            bInterlockBitIsInUse_Odd = InterlocklistControl.pbInterlockBitIsInUse
            bHWDisableJumperAvailable_Odd = InterlocklistControl.pbHWDisableJumperAvailable
            bInterlockArmedByHWJumperSetValue_Odd = InterlocklistControl.pbInterlockArmedByHWJumperSetValue
            bInterlockArmedByHWJumperActualValue_Odd = InterlocklistControl.pbInterlockArmedByHWJumperActualValue
            dInterlockFilterRValue_Odd = InterlocklistControl.pdInterlockFilterRValue
            dInterlockFilterCValue_Odd = InterlocklistControl.pdInterlockFilterCValue
            bInterlockComparatorValuePositive_Odd = InterlocklistControl.pbInterlockComparatorValuePositive
            dInterlockComparatorThresholdSetValue_Odd = InterlocklistControl.pdInterlockComparatorThresholdSetValue
            dInterlockComparatorMeasuredActualValue_Odd = InterlocklistControl.pdInterlockComparatorMeasuredActualValue
            lInterlockComparatorFilterModuleID_Odd = InterlocklistControl.plInterlockComparatorFilterModuleID
            bInterlockIsConnectableToTripline1_Odd = InterlocklistControl.pbInterlockIsConnectableToTripline1
            bInterlockIsConnectableToTripline2_Odd = InterlocklistControl.pbInterlockIsConnectableToTripline2
            bInterlockIsConnectableToTripline3_Odd = InterlocklistControl.pbInterlockIsConnectableToTripline3
            bInterlockIsConnectableToTripline4_Odd = InterlocklistControl.pbInterlockIsConnectableToTripline4
            bInterlockConnectedToTripline1_Odd = InterlocklistControl.pbInterlockConnectedToTripline1
            bInterlockConnectedToTripline2_Odd = InterlocklistControl.pbInterlockConnectedToTripline2
            bInterlockConnectedToTripline3_Odd = InterlocklistControl.pbInterlockConnectedToTripline3
            bInterlockConnectedToTripline4_Odd = InterlocklistControl.pbInterlockConnectedToTripline4
            bInterlockNotPending_Odd = InterlocklistControl.pbInterlockNotPending
            bInterlockNotMemorized_Odd = InterlocklistControl.pbInterlockNotMemorized
            bCapturePendingInterlock_Odd = InterlocklistControl.pbCapturePendingInterlock
            bCaptureMemorizedInterlock_Odd = InterlocklistControl.pbCaptureMemorizedInterlock
            bInterlockSupportsConditonalEnable_Odd = InterlocklistControl.pbInterlockSupportsConditonalEnable
            bInterlockConditionallyEnabled_Odd = InterlocklistControl.pbInterlockConditionallyEnabled

            'Now write the new odd data into the interlock list
            iLoopInterlock -= 1
            InterlocklistControl.piInterlockBitIndex = iLoopInterlock

            InterlocklistControl.piInterlockType = iInterlockType_Odd
            InterlocklistControl.psInterlockName = sInterlockName_Odd
            InterlocklistControl.psInterlockTFTDisplayedName = sInterlockTFTDisplayedName_Odd
            InterlocklistControl.pbInterlockBitIsInUse = bInterlockBitIsInUse_Odd
            InterlocklistControl.pbHWDisableJumperAvailable = bHWDisableJumperAvailable_Odd
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = bInterlockArmedByHWJumperSetValue_Odd
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = bInterlockArmedByHWJumperActualValue_Odd
            InterlocklistControl.pdInterlockFilterRValue = dInterlockFilterRValue_Odd
            InterlocklistControl.pdInterlockFilterCValue = dInterlockFilterCValue_Odd
            InterlocklistControl.pbInterlockComparatorValuePositive = bInterlockComparatorValuePositive_Odd
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = dInterlockComparatorThresholdSetValue_Odd
            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = dInterlockComparatorMeasuredActualValue_Odd
            InterlocklistControl.plInterlockComparatorFilterModuleID = lInterlockComparatorFilterModuleID_Odd
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = bInterlockIsConnectableToTripline1_Odd
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = bInterlockIsConnectableToTripline2_Odd
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = bInterlockIsConnectableToTripline3_Odd
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = bInterlockIsConnectableToTripline4_Odd
            InterlocklistControl.pbInterlockConnectedToTripline1 = bInterlockConnectedToTripline1_Odd
            InterlocklistControl.pbInterlockConnectedToTripline2 = bInterlockConnectedToTripline2_Odd
            InterlocklistControl.pbInterlockConnectedToTripline3 = bInterlockConnectedToTripline3_Odd
            InterlocklistControl.pbInterlockConnectedToTripline4 = bInterlockConnectedToTripline4_Odd
            InterlocklistControl.pbInterlockNotPending = bInterlockNotPending_Odd
            InterlocklistControl.pbInterlockNotMemorized = bInterlockNotMemorized_Odd
            InterlocklistControl.pbCapturePendingInterlock = bCapturePendingInterlock_Odd
            InterlocklistControl.pbCaptureMemorizedInterlock = bCaptureMemorizedInterlock_Odd
            InterlocklistControl.pbInterlockSupportsConditonalEnable = bInterlockSupportsConditonalEnable_Odd
            InterlocklistControl.pbInterlockConditionallyEnabled = bInterlockConditionallyEnabled_Odd

            ' Writes the staged properties back into the entry at piInterlockBitIndex.
            InterlocklistControl.CopyInterlockIntoInterlockList()

            'Now write the new even data into the interlock list
            iLoopInterlock += 1
            ' The odd index now receives the buffered even data.
            InterlocklistControl.piInterlockBitIndex = iLoopInterlock

            InterlocklistControl.piInterlockType = iInterlockType_Even
            InterlocklistControl.psInterlockName = sInterlockName_Even
            InterlocklistControl.psInterlockTFTDisplayedName = sInterlockTFTDisplayedName_Even
            InterlocklistControl.pbInterlockBitIsInUse = bInterlockBitIsInUse_Even
            InterlocklistControl.pbHWDisableJumperAvailable = bHWDisableJumperAvailable_Even
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = bInterlockArmedByHWJumperSetValue_Even
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = bInterlockArmedByHWJumperActualValue_Even
            InterlocklistControl.pdInterlockFilterRValue = dInterlockFilterRValue_Even
            InterlocklistControl.pdInterlockFilterCValue = dInterlockFilterCValue_Even
            InterlocklistControl.pbInterlockComparatorValuePositive = bInterlockComparatorValuePositive_Even
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = dInterlockComparatorThresholdSetValue_Even
            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = dInterlockComparatorMeasuredActualValue_Even
            InterlocklistControl.plInterlockComparatorFilterModuleID = lInterlockComparatorFilterModuleID_Even
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = bInterlockIsConnectableToTripline1_Even
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = bInterlockIsConnectableToTripline2_Even
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = bInterlockIsConnectableToTripline3_Even
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = bInterlockIsConnectableToTripline4_Even
            InterlocklistControl.pbInterlockConnectedToTripline1 = bInterlockConnectedToTripline1_Even
            InterlocklistControl.pbInterlockConnectedToTripline2 = bInterlockConnectedToTripline2_Even
            InterlocklistControl.pbInterlockConnectedToTripline3 = bInterlockConnectedToTripline3_Even
            InterlocklistControl.pbInterlockConnectedToTripline4 = bInterlockConnectedToTripline4_Even
            InterlocklistControl.pbInterlockNotPending = bInterlockNotPending_Even
            InterlocklistControl.pbInterlockNotMemorized = bInterlockNotMemorized_Even
            InterlocklistControl.pbCapturePendingInterlock = bCapturePendingInterlock_Even
            InterlocklistControl.pbCaptureMemorizedInterlock = bCaptureMemorizedInterlock_Even
            InterlocklistControl.pbInterlockSupportsConditonalEnable = bInterlockSupportsConditonalEnable_Even
            InterlocklistControl.pbInterlockConditionallyEnabled = bInterlockConditionallyEnabled_Even

            InterlocklistControl.CopyInterlockIntoInterlockList()

            'Prepare for the next two interlocks: Loop + 2... +1 for the second interlock and +2 for the next two interlocks.
            iLoopInterlock += 1
        End While

        'Dont forget to refresh the interlock list
        InterlocklistControl.DrawInterlockListNew()
    End Sub

    '===============================================================================
    '=============================== FSP action ====================================
    '===============================================================================
    Friend Sub WriteFSP063_SetWaterFlowConfiguration() Handles btn_WriteWaterFlowConfigurationIntoRAM.Click

        ' Concatenates the 20 meter strings from meter 20 down to meter 01, so meter 01's part
        ' sits at the end of the data. The FSP064 branch likewise reads meter values counted from
        ' the end. Also called by SendModuleParameters, besides the button click.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, "FSP063_WaterFlowThresholds", _
                                                WaterMeasurementControl20.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl19.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl18.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl17.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl16.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl15.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl14.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl13.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl12.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl11.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl10.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl09.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl08.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl07.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl06.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl05.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl04.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl03.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl02.f_sFSPxxx_MaxMinFlowTime() & _
                                                WaterMeasurementControl01.f_sFSPxxx_MaxMinFlowTime())
    End Sub
    ''' <summary>
    ''' Runs for every forwarded FSP read response and processes only those whose USI and module
    ''' match strctModulePosition; the FSP number then selects the branch. FSP001, FSP050 and FSP053
    ''' change labels only while environment live view is on. FSP004 and FSP005 always update the
    ''' interlock list. FSP064 updates meters and comparator values depending on the two live-view
    ''' checkboxes.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        If e.iUSINr = Me.strctModulePosition.iUSINr And e.iModuleNr = Me.strctModulePosition.iModuleNr Then
            Select Case e.iFSP
                ' Each Case compares e.iFSP with the number derived from the FSP name, so these
                ' names must match the ones passed with the RD requests in TimerXXXms_Tick.
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    If Me.chk_EnvironmentLiveView.Checked Then
                        ' The whole data string is parsed as hex; non-hex text raises a
                        ' FormatException that this handler does not catch.
                        Dim uiFSP001_ModuleStatus As ULong = Convert.ToUInt64(e.sData, 16)

                        ' Status bits tested: 8 for high-speed mode, 5 for trip line OK, 2 for
                        ' module ready and 1 for checksum OK. A set bit shows green, a clear bit
                        ' coral.
                        If mod_Functions_CheckIfSpecificBitIsSet(uiFSP001_ModuleStatus, 8) Then
                            Me.lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                            Me.lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                        Else
                            Me.lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                            Me.lbl_USIInHighspeed.Text = "USI in Standard mode"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(uiFSP001_ModuleStatus, 5) Then
                            Me.lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                            Me.lbl_NoInterlock.Text = "Tripline OK"
                        Else
                            Me.lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                            Me.lbl_NoInterlock.Text = "Tripline tripped"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(uiFSP001_ModuleStatus, 2) Then
                            Me.lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                            Me.lbl_ModuleReady.Text = "Module Ready"
                        Else
                            Me.lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                            Me.lbl_ModuleReady.Text = "Module not Ready"
                        End If
                        If mod_Functions_CheckIfSpecificBitIsSet(uiFSP001_ModuleStatus, 1) Then
                            Me.lbl_CheckSumm.BackColor = ProjectWideConstants.cColorLightGreen
                            Me.lbl_CheckSumm.Text = "Checksum OK"
                        Else
                            Me.lbl_CheckSumm.BackColor = ProjectWideConstants.cColorLightCoral
                            Me.lbl_CheckSumm.Text = "Checksum failed"
                        End If

                        ' The nibble selected by 16 gives the supply status, 0 to 15. Values 6, 9,
                        ' 10, 12 and 13 have no case of their own and fall into Case Else, and 3
                        ' and 4 share one text.
                        Dim i8GetSupplyMntStatus As Integer = mod_Functions_ExtractNibbleAndGetItsValueAsInteger(uiFSP001_ModuleStatus, 16)
                        Select Case i8GetSupplyMntStatus
                            Case 0
                                Me.lbl_PowerSupplyStatus.Text = "No Status Readable"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 1
                                Me.lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 2
                                Me.lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 3 To 4
                                Me.lbl_PowerSupplyStatus.Text = "Switching Unit On. 'Conditional' interlocks disabled."
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 5
                                Me.lbl_PowerSupplyStatus.Text = "Unit is On"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 7
                                Me.lbl_PowerSupplyStatus.Text = "'Conditional' interlocks enabled."
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightGreen
                            Case 8
                                Me.lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightYellow
                            Case 11
                                Me.lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 14
                                Me.lbl_PowerSupplyStatus.Text = "Power On Reset"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case 15
                                Me.lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                            Case Else
                                Me.lbl_PowerSupplyStatus.Text = "No Status readable"
                                Me.lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                        End Select
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")

                    ' Data layout: the first 16 hex digits are the not-memorized mask and the next
                    ' 16 the not-pending mask, so at least 32 characters are needed or Substring
                    ' throws. Bit n of each mask goes to entry n, and a set bit means the entry is
                    ' not pending or not memorized.
                    Dim uiNotMemorizedInterlockMask As ULong = Convert.ToUInt64(e.sData.Substring(0, 16), 16)
                    Dim uiNotPendingInterlockMask As ULong = Convert.ToUInt64(e.sData.Substring(16, 16), 16)

                    For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
                        ' The argument order is not-pending first, then not-memorized, the reverse
                        ' of their order in the data.
                        Me.InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iBit, _
                                                                Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uiNotPendingInterlockMask, iBit)), _
                                                                Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uiNotMemorizedInterlockMask, iBit)))
                    Next iBit
                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    ' Mask bits 0 to 19 each arm a water-flow pair, bit k going to entries 2k and
                    ' 2k+1, e.g. bit 3 to entries 6 and 7. Bits 20 to 39 arm the electrical
                    ' entries one to one, bit k going to entry k+20, e.g. bit 25 to entry 45.
                    Dim uiInterlocksEnable As ULong = Convert.ToUInt64(e.sData, 16)
                    'Since we use double pin interlocks in our interlock lists, always two adjacent interlocks are affected similar interlocks
                    For interlock As Integer = 0 To (40 / 2) - 1
                        Me.InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(2 * interlock, _
                                                            mod_Functions_CheckIfSpecificBitIsSet(uiInterlocksEnable, interlock))
                        Me.InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList((2 * interlock) + 1, _
                                                            mod_Functions_CheckIfSpecificBitIsSet(uiInterlocksEnable, interlock))
                    Next interlock
                    'Now go for the electrical interlocks
                    For interlock As Integer = 20 To 39
                        Me.InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList((20 + interlock), _
                                                            mod_Functions_CheckIfSpecificBitIsSet(uiInterlocksEnable, interlock))
                    Next interlock
                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    ' Each supply reading is 4 hex digits read as a signed 16-bit value, so hex
                    ' 8000 and above become negative, then scaled by 0.00030517578125; the two
                    ' analog rails are also multiplied by 11. For example, hex 4000 = 16384 gives
                    ' 5.00 V, and hex F000 = -4096 on the negative rail gives -1.25 × 11 = -13.75
                    ' V. The fields start at offsets 4, 8, 16, 20, 24 and 28.
                    Dim dMeasuredModuleValueDAAnalogPowerSupplyNeg12_0V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 11.0
                    Dim dMeasuredModuleValueDAAnalogPowerSupplyPos12_0V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 11.0
                    Dim dMeasuredModuleValueDADigitalPowerSupplyPos5_0V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                    Dim dMeasuredModuleValueDADigitalPowerSupplyPos3_3V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                    Dim dMeasuredModuleValueDADigitalPowerSupplyPos2_5V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                    Dim dMeasuredModuleValueDADigitalPowerSupplyPos1_2V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)

                    ' The values are computed for every response but shown only while environment
                    ' live view is on.
                    If Me.chk_EnvironmentLiveView.Checked Then
                        Me.lbl_ModuleAnalogPowerNeg12_0V.Text = dMeasuredModuleValueDAAnalogPowerSupplyNeg12_0V.ToString("0.00") & "V"
                        Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDAAnalogPowerSupplyNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleAnalogPowerPos12_0V.Text = dMeasuredModuleValueDAAnalogPowerSupplyPos12_0V.ToString("0.00") & "V"
                        Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDAAnalogPowerSupplyPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos5_0V.Text = dMeasuredModuleValueDADigitalPowerSupplyPos5_0V.ToString("0.00") & "V"
                        Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDADigitalPowerSupplyPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos3_3V.Text = dMeasuredModuleValueDADigitalPowerSupplyPos3_3V.ToString("0.00") & "V"
                        Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDADigitalPowerSupplyPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos2_5V.Text = dMeasuredModuleValueDADigitalPowerSupplyPos2_5V.ToString("0.00") & "V"
                        Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDADigitalPowerSupplyPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_ModuleDigitalPowerPos1_2V.Text = dMeasuredModuleValueDADigitalPowerSupplyPos1_2V.ToString("0.00") & "V"
                        Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDADigitalPowerSupplyPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")

                    ' Each temperature is one byte, two hex digits at offsets 2, 4 and 6, so 0 to
                    ' 255 whole degrees; e.g. "1E" gives 30, shown as "30°C".
                    Dim dMeasuredModuleValueDAEnvironmentTemperature As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                    Dim dMeasuredModuleValueDAFPGATemperature As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                    Dim dMeasuredModuleValueDARegulatorTemperature As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))

                    If Me.chk_EnvironmentLiveView.Checked Then
                        Me.lbl_EnvironmentTemperatureValue.Text = dMeasuredModuleValueDAEnvironmentTemperature.ToString("00") & "°C"
                        Me.lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDAEnvironmentTemperature, cdMaxEnvironmentTemperatureValue, cdMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_FPGATemperatureValue.Text = dMeasuredModuleValueDAFPGATemperature.ToString("00") & "°C"
                        Me.lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDAFPGATemperature, cdMaxFPGATemperatureValue, cdMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_RegulatorTemperatureValue.Text = dMeasuredModuleValueDARegulatorTemperature.ToString("00") & "°C"
                        Me.lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDARegulatorTemperature, cdMaxRegulatorTemperatureValue, cdMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP064_WaterFlowValues")
                    Dim iCount As Integer
                    Dim lWaterMeasurementValue As Int64
                    For iCount = 1 To 20 '20 flow meters in one 40xDIM
                        ' Each meter has 6 hex digits counted from the end: meter n starts at
                        ' Length - 6n. In a 120-character string, meter 1 is therefore at 114 and
                        ' meter 20 at 0, and fewer than 120 characters make Substring throw. Each
                        ' raw count is converted by that meter's own control.
                        lWaterMeasurementValue = Convert.ToInt64(e.sData.Substring(e.sData.Length - (iCount * 6), 6), 16)
                        dWaterFlowMeasurement_ActValue(iCount) = CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & iCount.ToString("00")), ACU_Controls.WaterMeasurementControl).f_dCalcFlowValue(lWaterMeasurementValue)
                        If chk_WaterFlowLiveView.Checked Then
                            ' The meter display is updated only while the water-flow live-view box
                            ' is on; dWaterFlowMeasurement_ActValue is filled either way.
                            CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & iCount.ToString("00")), ACU_Controls.WaterMeasurementControl).pdValueToBeShownInLiveView = dWaterFlowMeasurement_ActValue(iCount)
                            CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & iCount.ToString("00")), ACU_Controls.WaterMeasurementControl).chk_ExpandControl_DoWork()
                        End If
                        If InterlocklistControl.pbchk_LiveView_Checked = True Then
                            ' Meter n feeds the comparator value of entry 2n-2, the even "too low"
                            ' entry of its pair; e.g. meter 3 writes entry 4.
                            InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(iCount * 2 - 2, dWaterFlowMeasurement_ActValue(iCount)) 'Each water flow meter controls two interlocks.
                        End If
                    Next
                    If InterlocklistControl.pbchk_LiveView_Checked = True Then
                        InterlocklistControl.RefreshInterlockList() ' Interlock control: Only values have changed. Just re-write the new values of the interlock list without reading the system interlocks from the unit.
                    End If
            End Select
        End If

    End Sub


    ''' <summary>
    ''' Polls the module by queuing RD requests for the selected tab only. Nothing is queued while
    ''' the USB device is closed, flash programming is active or parameters are being queued. The
    ''' same holds when the form is minimised, the module is not active or this form is not the
    ''' active window. The matching responses are handled in EvaluateResponseOfReadFSPxx_Event.
    ''' </summary>
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick

        '=============== Check if it's the time to execute the code. Shortcut to save processor power ===========

        ' Don't send any commands to the module when the "medic usb" program is flashing the software into the onboard microcontroller.
        'Leave this in all commands that are sent to the module. This has to be checked before anything else.
        If ProjectWideVariables.bFT_DeviceOpen = False Then Exit Sub
        If FriendGlobal_bMFUFlashProgrammingActive = True Then Exit Sub
        ' While parameters are being written into the send buffer, no read requests are added to
        ' it.
        If ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = True Then Exit Sub
        ' The jump label over the rest of the control logic if the number of iterations has not yet expired.
        ' Attention: The number of iterations ranges from 0 to iter-1. (If the iteration variable equals zero, there is one iteration.
        If iSkipTimerExecutionCounter < FriendGlobal_iUSBSendingBufferFilledInPercent Then
            iSkipTimerExecutionCounter += 1
            Exit Sub
        Else
            ' The counter resets only on the tick that goes on to the remaining checks.
            iSkipTimerExecutionCounter = 0
        End If
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' The module's attribute word in FriendGlobal_strctModuleInfo, indexed by this form's
        ' position, must have the ModuleIsActive flag set.
        If System.Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And mod_Constants.eModuleAttributes.ModuleIsActive) = False Then Exit Sub
        ' Only send them if the current form is active, otherwise leave it.
        If GetActiveWindow <> Me.Handle Then Exit Sub

        '=============== Polling of module data ======================================================

        Dim sActiveTabPage As String
        ' Only the selected tab's data is requested, and only while that tab's live-view box is
        ' checked.
        sActiveTabPage = Tab_Control_Select.SelectedTab.Name

        Select Case sActiveTabPage
            ' The environment tab requests supply voltages, temperatures and status, matching the
            ' FSP050, FSP053 and FSP001 branches of the response handler.
            Case TabEnvironmentData.Name
                If Me.chk_EnvironmentLiveView.Checked Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                End If
            ' The interlock tab also requests FSP064, because the water-flow values feed the
            ' comparator actual values of the even interlock entries.
            Case TabInterlockConfiguration.Name
                If InterlocklistControl.pbchk_LiveView_Checked Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_WaterFlowValues", "")
                End If
            Case TabWaterflowConfigurationData.Name
                If chk_WaterFlowLiveView.Checked Then
                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_WaterFlowValues", "")
                End If
        End Select

    End Sub


End Class
End Namespace
