' Configures one module at a USI/module position and queues its settings as "WR"/"RD" commands
' through mod_Events_WriteIntoUSBSendBuffer, with strctModulePosition as the target. Load works
' out the position from the form's Name, sets up the controls, fills the multiplexer lists, writes
' the ICJX configuration, attaches the event handlers and only then starts the timer. Shown sets
' bFormCompletelyLoaded. A user close only minimizes the form unless
' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set; in that case the handlers are detached.
' SendModuleParameters writes the whole configuration in a fixed order. The interface members let
' other code read interlock lists, the module name and the parameters checkbox.
Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
               IInterlockNotPending,
               IInterlockNotMemorized,
               Iplst_AllInterlockTexts,
               IpsModuleName,
               Ichk_AddConfigurationToParameters,
               ISendModuleConfiguration

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The calibration control's shown routine runs before the flag below is set, so anything
        ' it triggers still sees bFormCompletelyLoaded as False.
        UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        'put this sub at the end, so that the form is completely shown (done rendering, ...) 
        'before we start drawing. This sub is set to be a handler for the form shown event.
        'this is important for the ZedGraphs
        bFormCompletelyLoaded = True
    End Sub
    ''' <summary>
    ''' Only UserClosing has code. For the other listed reasons the close goes ahead untouched and
    ''' RemoveHandlers is not called on those paths.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall 'Gets a value indicating the shut down of the application because of a Windows shutdown. 
            Case CloseReason.TaskManagerClosing 'Gets a value indicating the closure of the application by the Windows Task Manager. 
            Case CloseReason.UserClosing 'Gets a value indicating the shut down by the user.
                ' Cancelling the close keeps this instance alive, together with its handlers and
                ' timer, while the window is only minimized.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    'don't really close the form, just make it invisible
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' On a real close the handlers are detached first, so the module-wide
                    ' read-data event no longer calls into this form after it is gone.
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close. Each real close must therefore be
                ' requested again, and the default behaviour stays "minimize".
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown 'Gets a value indicating the shutdown of Windows. 
        End Select
    End Sub
    ''' <summary>
    ''' One handler serves both live-view checkboxes by casting sender. Load also calls it directly
    ''' with Nothing for e to set the starting colour and text; this is fine because e is never
    ''' read.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_ControllerLiveView.CheckedChanged
        Dim chk_CheckBox As CheckBox = sender
        If chk_CheckBox.Checked Then
            chk_CheckBox.BackColor = ProjectWideConstants.cColorLightGreen
            chk_CheckBox.Text = "Live View Enabled"
        Else
            chk_CheckBox.BackColor = ProjectWideConstants.cColorLightCoral
            chk_CheckBox.Text = "Live View Disabled"
        End If
    End Sub
    ''' <summary>
    ''' Five separate writes go to the same parameter, FSP072_ICJX_WR_Config, each with a fixed
    ''' six-hex-digit payload, queued in the order shown. Both Load and SendModuleParameters call
    ''' this.
    ''' </summary>
    Private Sub WriteFSP072_Configure_ICJX_Chip()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "760000")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6C0000")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "780A55")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6E0000")
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "000F0F")
    End Sub
    ''' <summary>
    ''' Every list is cleared before it is filled, so calling this again does not duplicate entries.
    ''' The position of each entry is its selection index. Where that index is sent to the module
    ''' (as with the command-generator selectors in FSP088), inserting or reordering entries changes
    ''' the value the module receives.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        'SetValue
        mxc_SetValue.pcboMuxItems.Clear()
        mxc_SetValue.pcboMuxItems.Add("Disabled")
        mxc_SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_SetValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        mxc_SetValue.pcboMuxItems.Add("High Speed Input A")
        mxc_SetValue.pcboMuxItems.Add("High Speed Input B")

        'Act Value
        mxc_lActualValue.pcboMuxItems.Clear()
        mxc_lActualValue.pcboMuxItems.Add("Disabled")
        mxc_lActualValue.pcboMuxItems.Add("ZeroField ActValue (16b)")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Average")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value (18b)")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Calibrated")
        mxc_lActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_lActualValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input A")
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input B")
        mxc_lActualValue.pcboMuxItems.Add("I Load")

        'Adder 1 and 2
        mxc_Adder1.pcboMuxItems.Clear()
        mxc_Adder1.pcboMuxItems.Add("Disabled")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_P_Part")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_I_Part")
        mxc_Adder1.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_Adder1.pcboMuxItems.Add("FSP_031_SetValue_B")

        ' The three "Unused" placeholders keep Adder2 aligned with Adder1. In both lists
        ' "FSP_030_SetValue_A" is index 4 and "FSP_031_SetValue_B" is index 5.
        mxc_Adder2.pcboMuxItems.Clear()
        mxc_Adder2.pcboMuxItems.Add("Disabled")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_Adder2.pcboMuxItems.Add("FSP_031_SetValue_B")

        'HystCompInput1
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Clear()
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("Disabled")
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("I_SetVal HystCompOut")
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("Ext I_Act CompOut")
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu1tSel_Items.Add("I_ActVal HystCompOut")

        'HystCompInput2
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Clear()
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("Disabled")
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("I_ActVal HystCompOut")
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("Ext I_Act CompOut")
        ZfcCmdGenControl.pcbo_mco_CmdGenInpu2tSel_Items.Add("I_SetVal HystCompOut")


        'DAC1
        MuxControlDAC1.pcboMuxItems.Clear()
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC1.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC1.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC1.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC1.pcboMuxItems.Add("U_ZW")
        MuxControlDAC1.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC1.pcboMuxItems.Add("I Load")
        MuxControlDAC1.pcboMuxItems.Add("ZeroField ActValue (16b)")

        'DAC2
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC2.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC2.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC2.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC2.pcboMuxItems.Add("U_ZW")
        MuxControlDAC2.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC2.pcboMuxItems.Add("I Load")
        MuxControlDAC2.pcboMuxItems.Add("ZeroField ActValue (16b)")

        'DAC3
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC3.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC3.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC3.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC3.pcboMuxItems.Add("U_ZW")
        MuxControlDAC3.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC3.pcboMuxItems.Add("I Load")
        MuxControlDAC3.pcboMuxItems.Add("ZeroField ActValue (16b)")

        'DAC4
        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input A")
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input B")
        MuxControlDAC4.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControlDAC4.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControlDAC4.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControlDAC4.pcboMuxItems.Add("U_ZW")
        MuxControlDAC4.pcboMuxItems.Add("Incoming ADC Value")
        MuxControlDAC4.pcboMuxItems.Add("I Load")
        MuxControlDAC4.pcboMuxItems.Add("ZeroField ActValue (16b)")

        'HighSpeedInputA/B
        MuxControl_HighspeedInput_A.pcboMuxItems.Clear()
        ' High speed inputs A and B share the same six entries, indices 0 to 5.
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt(20b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Up (14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Dw (14b)")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_HighspeedInput_B.pcboMuxItems.Clear()
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt(20b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Up (14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Dw (14b)")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_031_SetValue_B")

        'HS_USI1_Up
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Clear()
        ' The Up and Dw send lists differ only at index 2: Up offers "High Speed Input A" and Dw
        ' offers "High Speed Input B".
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value (18b)")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("High Speed Input A")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("U_ZW")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Incoming ADC Value")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("I Load")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ZeroField ActValue (16b)")
        'HS_USI1_Dw
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Clear()
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value (18b)")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("High Speed Input B")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("SetValue Ctrl 1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ActValue Ctrl 1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Multiplied Dev Ctrl 1")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_P_Part")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_I_Part")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_PI_Part")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value Calibrated")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompNegIn")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompPosIn")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("U_ZW")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Incoming ADC Value")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("I Load")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ZeroField ActValue (16b)")
    End Sub
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, then the USI and module numbers in hex with as
        ' few digits as needed ("X0"). For example, name "ZFC" with USI 10 and module 3 gives "ZFC
        ' A3". Load calls this handler explicitly after decoding the position, so the prefix is
        ' correct even if the text never changes.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString + " " _
                                                      + strctModulePosition.iUSINr.ToString("X0") _
                                                      + strctModulePosition.iModuleNr.ToString("X0")
    End Sub
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Setting Checked in Load also runs this handler when the value changes, which colours the
        ' checkbox and informs the main form at startup.
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ZFC configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ZFC configuration to parameters"
        End If

        'update main
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub
    ''' <summary>
    ''' One handler covers the start and end of both calibration and data measurement. A True
    ''' argument sends the fixed "11" selection to FSP070_HS_BackCH_MuxSel. Otherwise the full
    ''' high-speed channel configuration is rewritten from the form's current settings.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_uc_StartOrEndOf_xxx_Detected(ByVal sender As Object, ByVal e As Power_Config_Advanced.MyGenericEventArgs) Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        If e.bBooleanArg Then
            'disable two HS channels
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", "11")
        Else
            'USI  High speed channel configuration (incoming HS DAT)
            WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        End If
    End Sub
    ''' <summary>
    ''' The button sends only the generic ADC average configuration, not the full parameter set.
    ''' </summary>
    Private Sub btn_WR_genericADCAvCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WR_genericADCAvCfg.Click
        WriteFSP091_GenericADC_AverageCfg()
    End Sub
    ''' <summary>
    ''' The payload is four two-digit pairs in this order: FieldActVal, I_Load, ExtADC, U_ZW. Each
    ''' pair is one digit from the checkbox through mod_Functions_GenerateBitValue, then the
    ''' combobox's SelectedIndex as a single hex digit. The layout relies on every index being 0 to
    ''' 15. An index of -1 would format as "FFFFFFFF", which is why Load sets all four to 0 first.
    ''' </summary>
    Private Sub WriteFSP091_GenericADC_AverageCfg()
        'FSP091_GenericADC_AverageCfg

        'SourceSelFieldActValMemAvUSB,   --generic ADC average
        'SourceSelI_LoadMemAvUSB,   --generic ADC average
        'SourceSelExtADCAvUSB,   --generic ADC average
        'SourceSelUzwMemAvUSB	   --generic ADC average	

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_GenericADC_AverageCfg",
                                                    mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_FieldActVal_RemOut.Checked), 1) _
                                                 + cbo_FieldActVal_AverageSel.SelectedIndex.ToString("X1") _
                                                 + mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_I_Load_RemOut.Checked), 1) _
                                                 + cbo_I_Load_AverageSel.SelectedIndex.ToString("X1") _
                                                 + mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ExtADC_RemOut.Checked), 1) _
                                                 + cbo_ExtADC_AverageSel.SelectedIndex.ToString("X1") _
                                                 + mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_U_ZW_RemOut.Checked), 1) _
                                                 + cbo_U_ZW_AverageSel.SelectedIndex.ToString("X1"))


    End Sub
#Region "Interface members"
    ''' <summary>
    ''' Every read of this property queues a new "RD" of FSP004_ModuleInterlocks and builds a fresh
    ''' list. An interlock is included when it is pending or memorized, that is, when either "Not"
    ''' flag is False. Example: interlock 5, USI 2, module 7, type 12, NotPending False,
    ''' NotMemorized True, name "X" gives "Interlock005USI02Module07Type012Pending0Memorized1NameX".
    ''' The digit after "Pending" holds the NotPending value, so 0 there means pending.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            plst_AllCurrentlyPendingOrMemorizedInterlocks = New List(Of String)

            'Read all interlocks from the module into interlockList
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            'Read interlock settings from the interlock list
            For iCounter = 0 To ciNumberOfModuleInterlocks - 1 '0 ... 23
                ' This call loads the data for interlock iCounter into the control's properties
                ' read on the next lines, so it must come before them.
                InterlocklistControl.ReadInterlockDataFromInterlockList(iCounter)
                If Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized Then 'write value into list only if it is necessary
                    ' Convert.ToInt32 of a Boolean gives 1 or 0, and Math.Abs leaves it unchanged,
                    ' so each flag becomes one digit.
                    plst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & iCounter.ToString("000") & "USI" & strctModulePosition.iUSINr.ToString("00") & "Module" & strctModulePosition.iModuleNr.ToString("00") & "Type" & InterlocklistControl.piInterlockType.ToString("000") & "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iCounter
        End Get
    End Property

    Friend Function InterlockNotPending(iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        ' Delegates to the interlock list control for the given bit. No module read is queued
        ' here.
        InterlockNotPending = InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        ' Delegates to the interlock list control for the given bit. No module read is queued
        ' here.
        InterlockNotMemorized = InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            ' One name is listed for every interlock, so the list index equals the interlock
            ' number. Unlike the pending list, no read request is sent to the module.
            plst_AllInterlockTexts = New List(Of String)
            'Fills the interlockList with the interlockText
            For iCounter = 0 To ciNumberOfModuleInterlocks - 1  '0 ... 23
                plst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iCounter))
            Next
        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            ' Returns the raw text box content. The position suffix exists only in the interlock
            ' name prefix.
            psModuleName = tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' The writes follow ascending parameter numbers, from FSP011 through FSP094.
        WriteFSP011_InterlockMasksConfiguration()

        WriteFSP065_ComparatorSettingsIntoModuleRAM()

        WriteFSP066_FSP067_DAC_Settings()

        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()

        WriteFSP072_Configure_ICJX_Chip()

        Dim lTemp As Long = 0
        ' Bit 0 carries the SetValue inversion and bit 1 the ActualValue inversion; because the
        ' bits are distinct, adding them combines them. If a set flag yields 2^position, both
        ' inverted gives 1 + 2 = 3, sent as "03", followed by the ActualValue selection and then
        ' the SetValue selection.
        lTemp = mod_Functions_GenerateBitValue(0, mxc_SetValue.pbInvertedOutput)
        lTemp += mod_Functions_GenerateBitValue(1, mxc_lActualValue.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_PI_ContrInSelMux", mod_Convert_LongToHexString(lTemp, 2) & mxc_lActualValue.f_sMuxSelectedIndexAsHexValue & mxc_SetValue.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl.f_sMultiplierAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP076_PI_Controller_PI_Settings", PiControllerControl.f_sPI_ControllerSettings)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_PI_Controller_Limits", PiControllerControl.f_sPI_ControllerUoLimits)

        ' The I-disable thresholds come first, then the P2-enable thresholds, as one concatenated
        ' payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_PI_Controller_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds & PiControllerControl.f_sP2_EnableComparatorThresholds)

        ' lTemp is reassigned with "=" rather than "+=", so the FSP074 bits from above do not
        ' carry into FSP080. Adder2's selection precedes Adder1's in the payload.
        lTemp = mod_Functions_GenerateBitValue(0, mxc_Adder1.pbInvertedOutput)
        lTemp += mod_Functions_GenerateBitValue(1, mxc_Adder2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) & mxc_Adder2.f_sMuxSelectedIndexAsHexValue & mxc_Adder1.f_sMuxSelectedIndexAsHexValue)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_AdderLimits", AdderControl.f_sFSPxxx_MinMaxValue_24Bits)

        ' The hex digit widths are 2, 2, 2 and 4, in the order TrParallel, DeadTime, Enable,
        ' OnTime. CLng rounds halves to even, so a dead time of 12.5 becomes 12 before hex
        ' formatting.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_PWM_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbTrParallel), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdDeadTime), 2) & mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbPWM_Enable), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdPWM_OnTime), 4))

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Zalvivia_PWM_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pb_chk_ZalviviaPWM_Enable), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdZalviviaPWM_Thrs), 4))

        ' The fields run SoftSwitching, OffTr, OnTr_2, OnTr_1, with the higher-numbered on-time
        ' before OnTr_1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_PWM_SoftSwitch_Settings", mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, ZfC_PWM_Control.pbSoftSwitching), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOffTr), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_2), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdSoftSwitchOnTr_1), 2))

        ' The correction factors are packed from 4 down to 1, two hex digits each.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_PWM_CorrectionTimes", mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_4), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_3), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_2), 2) & mod_Convert_LongToHexString(CLng(ZfC_PWM_Control.pdCorrFactor_1), 2))

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_ZFC_CmdGen_HystThrs", ZfcCmdGenControl.f_sZFC_Comparators_Settings)

        ' Input 2's index is sent before input 1's, one hex digit each, which matches the
        ' four-entry lists filled in EnterAllCommonMultiplexerItems.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_ZFC_CmdGen_InMuxSel", mod_Convert_LongToHexString(ZfcCmdGenControl.pi_mco_CmdGenInpu2tSel_SelectedIndex, 1) & mod_Convert_LongToHexString(ZfcCmdGenControl.pi_mco_CmdGenInpu1tSel_SelectedIndex, 1))

        ' There are four six-digit fields (24 hex digits in all). For each signal the falling-edge
        ' delay precedes the rising-edge delay, and the ThyFir pair comes before the OE pair.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_ZFC_CmdGen_DelCfg", mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_FE_DelayValue), 6) & mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdThyFir_RE_DelayValue), 6) & mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_FE_DelayValue), 6) & mod_Convert_LongToHexString(CLng(ZfcCmdGenControl.pdOE_RE_DelayValue), 6))

        WriteFSP091_GenericADC_AverageCfg()

        WriteFSP094_DigitalFilterSettings()
    End Sub

#End Region

#Region "Form Standard Handlers"
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        ' The calibration control's request is forwarded unchanged, including the USI and module
        ' numbers it carries. Those come from the piParent values set in Load.
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub

    Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The Name must contain "USI No.:" and "Module No.:", each followed by exactly two decimal
        ' digits. For example, "ZFC USI No.:03 Module No.:12" gives USI 3 and module 12. Without
        ' "USI No.:", only a message is shown and strctModulePosition is left as it was.
        If Name.Contains("USI No.:") Then
            strctModulePosition.iUSINr = Convert.ToInt32(Name.Substring(Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Name.Substring(Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("The form name decoding failed. [ZFCPortA]", ShowMessage.ShowMsgImage.Information)
        End If
        'Display Form Name
        Text = Name
        ' Only the environment live-view checkbox gets its starting look here.
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing) 'Environment Live

        'INIT CONTROLS ON FORM
        chk_AddConfigurationToParameters.Checked = True
        ' A defined index is needed because WriteFSP091_GenericADC_AverageCfg formats these values
        ' as single hex digits.
        cbo_U_ZW_AverageSel.SelectedIndex = 0
        cbo_ExtADC_AverageSel.SelectedIndex = 0
        cbo_I_Load_AverageSel.SelectedIndex = 0
        cbo_FieldActVal_AverageSel.SelectedIndex = 0

        ' The calibration control receives the parent position and the parameter names it should
        ' use before any calibration can start.
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
        UserControl_ADCCalibration.pchk_CalibrateManually = True

        mod_Functions_InitDACOffsetGainSettings(Me)

        ' The multiplexer lists are filled before the ICJX write and the later initialisation
        ' steps run.
        EnterAllCommonMultiplexerItems()

        ' The ICJX configuration is written once at load, and again whenever SendModuleParameters
        ' runs.
        WriteFSP072_Configure_ICJX_Chip()

        'firstly set the thresold value
        ComparatorThresholdSetValue_n_Init()
        'secondly enable the comparator
        ComparatorEnableDisable_n()

        InitInterlockListControl()

        InitAllControls()

        ' A direct call, because strctModulePosition is only valid from this point, and the prefix
        ' must include it.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached near the end, after all controls are initialised. The timer is
        ' enabled last, so periodic updates start only once the handlers are in place.
        Call AddHandlers()

        'Enable automatics live update
        TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' Must be paired with RemoveHandlers. AddHandler with the same method a second time registers
    ''' it twice, so responses would be handled twice. Load calls this once, and RemoveHandlers is
    ''' called on a real close.
    ''' </summary>
    Private Sub AddHandlers()
        'ONLY call after Me.LoadThisForm_Load(sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load or Me.Shown !!!
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Briefly get Common Handler _handler
        mod_Functions_AddCommonHandlers(Me, _handler)

        'Add Specials Handlers
        ' none
    End Sub

    ''' <summary>
    ''' RemoveHandler with AddressOf the same method matches the delegate added in AddHandlers and
    ''' removes it.
    ''' </summary>
    Private Sub RemoveHandlers()
        'ONLY call after Me.LoadThisForm_Load(sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load or Me.Shown !!!
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Briefly get Common Handler _handler
        mod_Functions_RemoveCommonHandlers(Me, _handler)

        'Remove Specials Handlers
        ' none
    End Sub

#End Region

End Class
End Namespace
