Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Enumerations
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_FlashMemory

Namespace Power_Config_Advanced
Partial Class frm_WICM_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    '*******************************************************************************
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean _
        Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property
  
    '*******************************************************************************
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' The name must hold "USI No.:" and "Module No.:", each followed by exactly two digits.
        ' For example, "USI No.:03 ... Module No.:12" gives iUSINr = 3 and iModuleNr = 12. Fewer
        ' than two characters after a label makes Substring throw, and non-numeric characters make
        ' Convert.ToInt32 throw.
        If Me.Name.Contains("USI No.:") = True Then
            '************************************************************************************************************************************************************************************
            ' The following line reads out the USINr. and ModuleNr. and writes then into strctModulePosition.iUSINr, strctModulePosition.iModuleNr
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' Only "USI No.:" is tested above, so this line relies on "Module No.:" also being in
            ' the name.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
            '************************************************************************************************************************************************************************************
        Else
            ' On a bad name, strctModulePosition keeps its previous values and loading goes on, so
            ' later USB writes use that old position.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding failed. [WICM]", ShowMessage.ShowMsgImage.Errr)
        End If
        ' The title shows the full name, so the decoded USI and module numbers are visible to the
        ' user.
        Me.Text = Me.Name

        ' The box starts checked, so pbchk_AddConfigurationToParameters returns True until the
        ' user clears it.
        chk_AddConfigurationToParameters.Checked = True

        ' The handler is called directly to apply the initial checkbox state. Because e is passed
        ' as Nothing, that handler must not read e.
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)

        ' Enter all items for multiplexer. 
        EnterAllCommonMultiplexerItems()

        ' Initialize the interlock lnstControls - imports the interlock stuff from the XML-document and writes it into the instControls.
        InitInterlockListControl()

        '****************************************************************************************************
        InitAllControls()

        '****************************************************************************************************
        ' Refresh the display once
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        '*************************************************************************************************************************************
        ' Add Handlers
        AddHandlers()

        ' Finally start the timer which is cyclically reading FSP data.
        Timer500ms.Enabled = True
    End Sub
    ''' <summary>
    ''' Every handler added here must be removed in RemoveHandlers. That only happens on a real user
    ''' close, so the module-level events keep calling this form while it is minimized.
    ''' </summary>
    Private Sub AddHandlers()
        ' RemoveHandler in RemoveHandlers matches this by using AddressOf on the same method of
        ' the same instance; both lines must name the same method.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ' Add Handlers, which are the same for all modules:
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    '*******************************************************************************
    Private Sub RemoveHandlers()
        ' This must mirror AddHandlers exactly, or the event keeps a reference to the closed form
        ' and keeps calling it.
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ' Remove Handlers, which are the same for all modules:
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
    '*******************************************************************************
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' For ApplicationExitCall, TaskManagerClosing and WindowsShutDown nothing is done, so the
        ' close proceeds and RemoveHandlers is not called.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling and minimizing keeps the form instance alive, together with its
                    ' timer, handlers and entered settings.
                    e.Cancel = True 'Exits as the form will not be closed
                    Me.WindowState = Windows.Forms.FormWindowState.Minimized
                Else
                    '*****************************************************************************************************************************************
                    ' Remove the handlers
                    RemoveHandlers()
                End If
                ' The flag is cleared after every user close, so each real-close request allows
                ' only one close; the next plain close minimizes again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub
    '*****************************************************************************************************************************************
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Shown
        ' This flag is set only once Load has fully run and the form is on screen, not during
        ' initialization.
        bFormCompletelyLoaded = True
    End Sub

    '***************************************************************************************************************************************************************************************************
    Private Overloads Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim tmpChar As String = ""
        'first: Write water flow configuration.
        WriteFSP063_SetWaterFlowConfiguration()

        '****************************************************************************************************
        ' Def of FSP No 70 - Controller1_InputSourceSelection
        ' Mux0: set value.
        ' Mux1: actual value.
        ' call the function to change the mux settings in a FSP1 Register 0x46:
        Dim Multiplexer As Long = 0
        ' The inversion flags for the set-value and actual-value multiplexers are added into one
        ' value. Adding acts as a bit combination only while each GenerateBitValue call uses a
        ' different bit number. The sum is sent as the first two hex characters of the payload.
        Multiplexer = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        Multiplexer = Multiplexer + mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        '****************************************************************************************************
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(Multiplexer, 2) _
                                          & MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue _
                                          & MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)

        '****************************************************************************************************
        ' Def of FSPxxx, for Korrelation Settings ("MultiplicationControl") 
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

        '****************************************************************************************************
        ' Def of FSP No 72 - Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings())
        '****************************************************************************************************
        ' Def of FSP No 73 - Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)

        '****************************************************************************************************
        ' Def of FSP No 74 - ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds _
                                          & PiControllerControl1.f_sP2_EnableComparatorThresholds)
        '-------------------------------------------------------------------------------
        '****************************************************************************************************
        ' Def of FSP No 80 - Controller2_InputSourceSelection
        ' Mux0: set value.
        ' Mux1: actual value
        ' call the function to change the mux settings in a FSP1 Register 0x46:
        Multiplexer = mod_Functions_GenerateBitValue(0, MuxControlSetValue2.pbInvertedOutput)
        ' Controller 2 uses the same bit layout as controller 1: bit 0 for set-value inversion and
        ' bit 1 for actual-value inversion.
        Multiplexer = Multiplexer + mod_Functions_GenerateBitValue(1, MuxControlActualValue2.pbInvertedOutput)
        ' The payload order is: two hex characters of inversion flags, then the actual-value mux
        ' index, then the set-value mux index. The actual value comes before the set value, just
        ' as in FSP070.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(Multiplexer, 2) _
                                          & MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue _
                                          & MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue)
        '-------------------------------------------------------------------------------
        '****************************************************************************************************
        ' Def of FSPxxx, for Korrelation Settings ("MultiplicationControl") 
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", DifferenceMultiplierControl2.f_sMultiplierAsHexValue)

        '****************************************************************************************************
        ' Def of FSP No 82 - Controller2_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)

        '****************************************************************************************************
        ' Def of FSP No 83 - Controller2_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)

        '****************************************************************************************************
        ' Def of FSP No 84 - ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds _
                                          & PiControllerControl2.f_sP2_EnableComparatorThresholds)
        '-------------------------------------------------------------------------------
        ' Def of Fsp No 77 - Adder Source Selection.
        '****************************************************************************************************
        Multiplexer = mod_Functions_GenerateBitValue(0, MuxControlAdder1.pbInvertedOutput)
        ' Bit 0 holds the inversion for adder mux 1 and bit 1 for adder mux 2.
        Multiplexer = Multiplexer + mod_Functions_GenerateBitValue(1, MuxControlAdder2.pbInvertedOutput)
        ' The selected index of adder mux 2 goes into the payload before adder mux 1, so the order
        ' is reversed relative to the bit numbering.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(Multiplexer, 2) _
                                          & MuxControlAdder2.f_sMuxSelectedIndexAsHexValue _
                                          & MuxControlAdder1.f_sMuxSelectedIndexAsHexValue)
        '***************************************************************************************************
        ' FSP078_Controller1_MinMaxAdderLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", AdderControl1.f_sFSPxxx_MinMaxValue_24Bits)

        '****************************************************************************************************
        ' Def of Fsp No 102 - Water valve configuration.
        '****************************************************************************************************
        Multiplexer = mod_Functions_GenerateBitValue(0, MuxControlWaterValve.pbInvertedOutput)

        ' The water-valve string is split around the multiplexer fields. Mid is 1-based:
        ' characters 1 to 2 come first, then one hex character of inversion flag, then the mux
        ' index, then characters 3 to 30. If the control's string is shorter than 30 characters,
        ' Mid returns fewer characters and does not throw, so the payload comes out short.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_WaterValve_Config", Mid(WaterValveControl.f_sFSPxxx_WaterValveControlValues, 1, 2) _
                                          & mod_Convert_LongToHexString(Multiplexer, 1) _
                                          & MuxControlWaterValve.f_sMuxSelectedIndexAsHexValue _
                                          & Mid(WaterValveControl.f_sFSPxxx_WaterValveControlValues, 3, 28))
        '****************************************************************************************************
        ' FSP113, Level-1 -- USI High Speed Transfer Channel Config.
        WriteFSP113_HS_TransferChannelCfg()
        '****************************************************************************************************
        ' FSP011 -- Interlock definition:
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

End Class
End Namespace
