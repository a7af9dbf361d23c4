' Edits and monitors one module whose USI and module numbers are decoded from the form name at
' load. Settings are turned into hex payloads and queued as "WR" writes through
' mod_Events_WriteIntoUSBSendBuffer. A timer queues "RD" reads for the open tab, and the responses
' return on the shared evt_modEvents_ForwardReadFSPData event to
' EvaluateResponseOfReadFSPxx_Event. That handler updates the status labels, the ten flow meter
' controls and the interlock list. At load the interlock list is filled so that each entry's index
' equals its interlock bit; the mask writer, the swap button and the response handlers all depend
' on that order.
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
            ' Returns the checkbox state at the moment it is read, not a stored copy. Code that
            ' holds this form as Ichk_AddConfigurationToParameters therefore sees the user's
            ' current choice; Load sets the box checked.
            pbchk_AddConfigurationToParameters = chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Passes every change, including the one Load may cause by checking the box, to the main form
    ''' together with this module's USI and module numbers. Those numbers must therefore be decoded
    ''' before the checkbox is first changed.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub
  
    '*******************************************************************************
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' The steps in Load depend on their order. The position is decoded first because the
        ' checkbox handler, the interlock name prefix and every send or read use
        ' strctModulePosition. The handlers and the timer are started last, so no response or tick
        ' arrives before the lists and controls are filled.
        If Me.Name.Contains("USI No.:") = True Then
            '************************************************************************************************************************************************************************************
            ' The following line reads out the USINr. and ModuleNr. and writes then into strctModulePosition.iUSINr, strctModulePosition.iModuleNr
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' Each number is taken from the two characters directly after its label and parsed as
            ' decimal. A name containing "USI No.:03" and "Module No.:12" gives USI 3 and module
            ' 12, so both numbers must be written with two digits in the name.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
            '************************************************************************************************************************************************************************************
        Else
            ' A failed decode is only reported. Load goes on with whatever values
            ' strctModulePosition already holds, and all later sends and reads use them.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding failed. [WICM]", ShowMessage.ShowMsgImage.Errr)
        End If
        ' The caption shows the full form name, so the window title carries the module position
        ' that was decoded from it.
        Me.Text = Me.Name

        ' Setting Checked raises CheckedChanged only if the box was not already checked. When it
        ' is raised, the main form is told about this module straight away.
        chk_AddConfigurationToParameters.Checked = True

        ' Assigning a checkbox the value it already has raises no event, so the handler is called
        ' directly to bring the colour and text in line with the designer state. The checkbox is
        ' passed as sender because the handler casts sender; e is not used.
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
    Private Sub AddHandlers()
        ' Responses from every module arrive on this one shared event, and the handler filters
        ' them by this form's position. RemoveHandler must be given the same AddressOf target,
        ' otherwise the form stays subscribed after it is really closed.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ' Add Handlers, which are the same for all modules:
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    '*******************************************************************************
    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ' Remove Handlers, which are the same for all modules:
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
    '*******************************************************************************
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close has code here. The other close reasons have empty cases, so for them
        ' the close goes ahead without anything being done in this method.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' While the flag is False, a user close only minimizes the window: the close is
                ' cancelled, the handlers stay attached and the timer keeps ticking. The timer
                ' sends nothing while the window is minimized.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True 'Exits as the form will not be closed
                    Me.WindowState = Windows.Forms.FormWindowState.Minimized
                Else
                    '*****************************************************************************************************************************************
                    ' Remove the handlers
                    RemoveHandlers()
                End If
                ' The flag is cleared after every user close. It must therefore be set again right
                ' before each real close, or the next close will only minimize the form again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub
    '*****************************************************************************************************************************************
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Shown
        ' Set only in Shown, which fires once when the form is first displayed. By then every
        ' initialisation step in Load has finished.
        bFormCompletelyLoaded = True
    End Sub

    '***************************************************************************************************************************************************************************************************
    Private Overloads Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Called through ISendModuleConfiguration. The writes are queued in the order FSP063 water
        ' flow thresholds, the controller tab registers, FSP113 and FSP011. Each step hands its
        ' payload to mod_Events_WriteIntoUSBSendBuffer.
        Dim tmpChar As String = ""
        'first: Write water flow configuration.
        WriteFSP063_SetWaterFlowConfiguration()
        ' This is the same routine the controller tab's button calls, so both paths send identical
        ' data for FSP070 to FSP102.
        SendControllerConfigTabParameters()
        '****************************************************************************************************
        ' FSP113, Level-1 -- USI High Speed Transfer Channel Config.
        WriteFSP113_HS_TransferChannelCfg()
        '****************************************************************************************************
        ' FSP011 -- Interlock definition:
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    ''' <summary>
    ''' Sends only the controller tab registers. The water flow thresholds, the high-speed channel
    ''' and the interlock masks are not sent by this button.
    ''' </summary>
    Private Sub btn_WriteControllerConfigurationIntoRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteControllerConfigurationIntoRAM.Click
        SendControllerConfigTabParameters()
    End Sub

    ''' <summary>
    ''' The handler takes no parameters, which VB's relaxed delegate conversion allows for a Click
    ''' handler. The text is parsed to a double and converted with the limits 11 and −11, 32 bits
    ''' and the step explained below, then queued as FSP030.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        ' 5.122274161577754E-09 equals 11 / 2^31, the step of a signed 32-bit value spanning -11 to 11 V.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Uses the same conversion, limits and step as set value A, but reads tbo_SetValueB and writes
    ''' the result to FSP031.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Sends the controller tab: the multiplexers, multipliers, PI settings, limits and comparators of
    ''' both controllers, the adder and the water valve.
    ''' </summary>
    Private Sub SendControllerConfigTabParameters()
        '****************************************************************************************************
        ' Def of FSP No 70 - Controller1_InputSourceSelection
        ' Mux0: set value.
        ' Mux1: actual value.
        ' call the function to change the mux settings in a FSP1 Register 0x46:
        Dim Multiplexer As Long = 0
        ' The inversion flags form a small bit field: bit 0 comes from the set-value multiplexer
        ' and bit 1 from the actual-value multiplexer, and the two are added because their bits do
        ' not overlap. The payload is this field in two hex digits, then the actual-value index,
        ' then the set-value index. The index sent last therefore belongs to bit 0. If only the
        ' actual value is inverted, the field is 2.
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
        ' Controller 2 repeats the controller 1 layout: bit 0 is the set value and bit 1 the
        ' actual value, and the payload is the field, the actual-value index and then the
        ' set-value index. FSP081 to FSP084 follow with the controls numbered 2.
        Multiplexer = Multiplexer + mod_Functions_GenerateBitValue(1, MuxControlActualValue2.pbInvertedOutput)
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
        ' The adder uses the same pattern. Bit 0 is adder input 1 and bit 1 is adder input 2, and
        ' in the payload input 2's index comes before input 1's. If both inputs are inverted, the
        ' field value is 3.
        Multiplexer = Multiplexer + mod_Functions_GenerateBitValue(1, MuxControlAdder2.pbInvertedOutput)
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

        ' FSP102 is assembled from pieces. First come characters 1–2 of the water valve control's
        ' string, then the inversion flag as a single hex digit (0 or 1, because only bit 0 is
        ' used), then the multiplexer index, then characters 3–30 of that string. Mid is
        ' one-based, so no character of the string is repeated, and characters after the 30th are
        ' not sent.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_WaterValve_Config", Mid(WaterValveControl.f_sFSPxxx_WaterValveControlValues, 1, 2) _
                                          & mod_Convert_LongToHexString(Multiplexer, 1) _
                                          & MuxControlWaterValve.f_sMuxSelectedIndexAsHexValue _
                                          & Mid(WaterValveControl.f_sFSPxxx_WaterValveControlValues, 3, 28))
    End Sub

#Region "Environment data, water flow and interlock list"
    ''' <summary>
    ''' Shared by both live view checkboxes and also called directly from Load. Either box gets the
    ''' colour and text change. Only the water flow box, recognised by its Name, also switches live
    ''' view on the ten flow meter controls. The environment box only affects what the timer
    ''' requests and what the response handler shows.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_WaterFlowLiveView.CheckedChanged
        Dim i As Int32
        Dim chk_LV_Box As CheckBox
        chk_LV_Box = CType(sender, CheckBox)

        If chk_LV_Box.Checked Then
            chk_LV_Box.BackColor = ProjectWideConstants.cColorLightGreen
            chk_LV_Box.Text = "Live View Enabled"
        Else
            chk_LV_Box.BackColor = ProjectWideConstants.cColorLightCoral
            chk_LV_Box.Text = "Live View Disabled"
        End If

        ' The comparison with the Name is exact. If the water flow checkbox were renamed in the
        ' designer, the flow meter controls would stop following it.
        If chk_LV_Box.Name = "chk_WaterFlowLiveView" Then
            For i = 1 To 10 '10 flow meters in one WICM
                CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = chk_LV_Box.Checked
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Puts the environment live view button and all 10 flow meter controls into their start state.
    ''' </summary>
    Private Sub InitAllControls()

        ' Setting True and then False raises CheckedChanged at least once, whatever state the
        ' designer left. The box therefore always ends up disabled, with the coral colour and
        ' "Live View Disabled" text.
        Me.chk_EnvironmentLiveView.Checked = True
        Me.chk_EnvironmentLiveView.Checked = False

        ' Controls are looked up by the names WaterMeasurementControl01..10 on the water flow tab.
        ' A name that does not exist there returns Nothing, and the member call throws.
        For x As Int32 = 1 To 10 '10 flow meters in one WICM
            ' Every meter starts with live view off, expand allowed but collapsed, its type set to
            ' Disabled and its field colours reset to the unchanged look. The loop runs over the
            ' names 01 to 10 because the control names are padded to two digits.
            CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).pbLiveViewEnabled = False
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).pbExpandControlPossible = True
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).pbchk_ExpandControl = False
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).piWaterFlowMeterType = ACU_Controls.WaterMeasurementControl.e_WaterFlowMeterType.Disabled
            CType(Me.TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & x.ToString("00")), ACU_Controls.WaterMeasurementControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
        Next
    End Sub

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name text, a space, and both position numbers in hexadecimal
        ' without padding. For example, name "WICM" with USI 3 and module 12 gives "WICM 3C". A
        ' number of 16 or more adds a second digit, so USI 16 alone gives "10".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' The interlock list control works as a staging area. Its properties are set for one entry,
    ''' and AddNewInterlockToInterlockList then appends an entry built from them. The same set of
    ''' properties is assigned in every pass of both loops, and the entries are appended in loop
    ''' order, so the list index follows the loop variable.
    ''' </summary>
    Private Sub InitInterlockListControl()
        Dim iloop As Int32
        Dim iIndex As Int32
        ' The PSS, external controller lock, module controller lock and main contactor bit
        ' selectors are hidden, and the list is limited to one trip line. The interlock model
        ' checkbox is hidden but checked, which makes WriteFSP011 send the three-mask form.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControl.piMaxNumberOfTripLines = 1
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Add water module interlocks 
        For iloop = 0 To 19
            ' Entries are appended in order, so a list index equals its interlock bit. Bits 0..19
            ' are water flow, two per meter: even is "too low", odd is "too high". Bits 20..23 are
            ' electrical. WriteFSP011 and the FSP004 and FSP005 handlers all rely on this order.
            InterlocklistControl.piInterlockType = ACU_Controls.e_InterlockType.WaterFlow
            ' Bit 0 of the loop index decides which member of the pair this is. Even indexes get
            ' the too-low name with capture on; odd indexes get the too-high name with capture
            ' off. Index 5 becomes "H2OFlowRateIsTooHigh_05", the second entry of meter 3, whose
            ' pair is entries 4 and 5.
            If ((iloop And &H1) = 0) Then
                InterlocklistControl.psInterlockName = "H2OFlowRateIsTooLow_" & iloop.ToString("00")
                InterlocklistControl.pbCapturePendingInterlock = True 'Only water flow interlocks with threshold min. are used.
                InterlocklistControl.pbCaptureMemorizedInterlock = True
            Else
                InterlocklistControl.psInterlockName = "H2OFlowRateIsTooHigh_" & iloop.ToString("00")
                InterlocklistControl.pbCapturePendingInterlock = False 'Only water flow interlocks with threshold min. are used.
                InterlocklistControl.pbCaptureMemorizedInterlock = False
            End If
            ' The TFT display name is copied after psInterlockName has been set in this pass, so
            ' both names are the same for every water flow entry.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' The HW disable jumper is marked available, and both the set and the actual armed
            ' values start True. The FSP005 response later overwrites the actual value from the
            ' module for each entry.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Generic interlocks cannot be masked (disabled) in X233 G2
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            ' Filter R and C, the comparator threshold and the filter module ID are zero for every
            ' entry that Load creates.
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
            ' Every entry starts as not pending, not memorized, supporting conditional enable but
            ' not conditionally enabled. The FSP004 response later replaces the pending and
            ' memorized state.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next iloop
        'Add electrical interlocks into the interlock list. Electrical interlock are G2 functions connected to their own HW input.
        For iIndex = 20 To ciNumberOfModuleInterlocks - 1
            ' The electrical entries are appended directly after the water flow entries, so their
            ' list index continues at 20. Both capture flags are on for these entries, so their
            ' bits stay clear in the FSP011 pending and memorized masks.
            InterlocklistControl.piInterlockType = ACU_Controls.e_InterlockType.ElectricInterlock
            ' The displayed number is one-based: bit 20 becomes "Electrical Interlock 21".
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
        ' The list is drawn once, after all entries have been added, rather than after each one.
        InterlocklistControl.DrawInterlockListNew()
    End Sub

    Private Sub btn_WriteInterlockSettingsIntoRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoRAM.Click
        ' Sends only the interlock masks. The other configuration of this module is not sent by
        ' this button.
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    ''' <summary>
    ''' Builds the pending, memorized and conditional-enable masks over all 24 bits and queues them
    ''' as FSP011.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' All three masks start at zero, so any bit the loop does not set is sent as cleared.
        Dim plInterLockPendingMask As Long = 0
        Dim plInterlockMemorizedMask As Long = 0
        Dim plInterlockConditionallyEnabledMask As Long = 0 'generate a long for the mask 

        ' Each index adds only its own bit, and only once, so summing the bit values builds the
        ' mask without carries. The 24 bits fit in 6 hex digits.
        For iIndex As Integer = 0 To ciNumberOfModuleInterlocks - 1 'for interlock 0 to interlock 23
            ' Selecting the bit index and then reading loads that entry into the control's
            ' properties, which the following lines read. The swap button uses the same
            ' select-then-read pair.
            InterlocklistControl.piInterlockBitIndex = iIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' A bit is set in the pending and memorized masks when capture is switched off, so
            ' these masks are the inverse of the capture checkboxes. With the defaults from
            ' InitInterlockListControl, only the odd bits 1..19 are not captured. That gives a
            ' pending mask of 0AAAAA in 6 hex digits.
            plInterLockPendingMask += mod_Functions_GenerateBitValue(iIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            plInterlockMemorizedMask += mod_Functions_GenerateBitValue(iIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' Unlike the other two masks, this bit is set when the entry is conditionally enabled,
            ' without inversion. With the defaults no entry is enabled, so this mask is 000000.
            plInterlockConditionallyEnabledMask += mod_Functions_GenerateBitValue(iIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next iIndex
        ' The new model sends three masks in the order conditional, memorized, pending, which is
        ' 18 hex digits. The old model sends only memorized and pending. InitInterlockListControl
        ' sets this checkbox checked and hides it.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            ' With the defaults the masks are conditional 000000, memorized 0AAAAA and pending
            ' 0AAAAA. The payload is therefore the 18 characters 0000000AAAAA0AAAAA.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                               mod_Convert_LongToHexString(plInterlockConditionallyEnabledMask, 6) & mod_Convert_LongToHexString(plInterlockMemorizedMask, 6) & mod_Convert_LongToHexString(plInterLockPendingMask, 6))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                               mod_Convert_LongToHexString(plInterlockMemorizedMask, 6) & mod_Convert_LongToHexString(plInterLockPendingMask, 6))
        End If
    End Sub

    ''' <summary>
    ''' Exchanges the whole entries of each even and odd water flow bit. Both entries of a pair are
    ''' read into locals before either is written, so writing the first cannot overwrite data still
    ''' needed for the second.
    ''' </summary>
    Private Sub btn_SwapEvenAndOddInterlockBitSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SwapEvenAndOddInterlockBitSettings.Click
        'Water flow meassurement
        Dim iLoopInterlock As Integer

        ' There is one local per property for the even entry and one set for the odd entry, 27
        ' each. The swap reads all 27 properties and writes them back crosswise.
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
        ' Swaps the complete entries of the bit pairs (0,1), (2,3) … (18,19). The electrical
        ' interlocks 20..23 are not touched. Names and capture flags move with their entry, so
        ' pressing the button a second time restores the original layout.
        While iLoopInterlock <= 19
            ' Reads the even entry of the current pair, for example entry 0 in the first pass and
            ' entry 18 in the last.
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
            ' Reads the odd partner of the pair, for example entry 1 in the first pass.
            InterlocklistControl.piInterlockBitIndex = iLoopInterlock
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
            ' Within one pass the index moves +1, −1, +1 and then +1 at the end, a net step of 2.
            ' The loop ends when it reaches 20.
            InterlocklistControl.piInterlockBitIndex = iLoopInterlock

            ' The values staged from here on are those of the former odd entry, and they are
            ' written at the even index chosen above.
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

            ' The index points at the even position and the odd entry's values are staged, so this
            ' call copies the former odd entry into the even slot.
            InterlocklistControl.CopyInterlockIntoInterlockList()

            'Now write the new even data into the interlock list
            iLoopInterlock += 1
            InterlocklistControl.piInterlockBitIndex = iLoopInterlock

            ' Now the stored even values are staged for the odd position that was selected just
            ' above.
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

            ' After this call the pair is fully exchanged. After one swap of all pairs, capture is
            ' off on the even bits 0..18 instead of the odd ones, so FSP011 sends pending and
            ' memorized masks of 055555 instead of 0AAAAA.
            InterlocklistControl.CopyInterlockIntoInterlockList()

            'Prepare for the next two interlocks: Loop + 2... +1 for the second interlock and +2 for the next two interlocks.
            iLoopInterlock += 1
        End While

        'Dont forget to refresh the interlock list
        InterlocklistControl.DrawInterlockListNew()
    End Sub

    ''' <summary>
    ''' Friend and also a Click handler, so the button and SendModuleParameters send exactly the
    ''' same string. Each meter control supplies its own field through f_sFSPxxx_MaxMinFlowTime, and
    ''' the fields are joined without separators.
    ''' </summary>
    Friend Sub WriteFSP063_SetWaterFlowConfiguration() Handles WaterFlowConfiguration.Click

        ' Fields are joined from meter 10 down to meter 1, so meter 1 ends up last. FSP064 values
        ' are parsed in the same highest-first order, from the end of the string.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, "FSP063_WaterFlowThresholds", _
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
    ''' Receives read responses for every module from the shared event and processes only those that
    ''' match both this form's USI and module numbers. The FSP number is compared with each register
    ''' name converted by mod_Convert_FSPStringIntoInteger, and an FSP number without a case is
    ''' ignored.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        If e.iUSINr = Me.strctModulePosition.iUSINr And e.iModuleNr = Me.strctModulePosition.iModuleNr Then
            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")
                    ' FSP001 is evaluated only while environment live view is on. Otherwise the
                    ' response is dropped and the labels keep their last state.
                    If Me.chk_EnvironmentLiveView.Checked Then
                        ' The whole hex string is parsed as one unsigned 64-bit value, so it can
                        ' hold at most 16 hex digits.
                        Dim uiFSP001_ModuleStatus As ULong = Convert.ToUInt64(e.sData, 16)

                        ' Bits 8, 5, 2 and 1 each drive one label. A set bit shows the green text
                        ' and a cleared bit the coral text.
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

                        ' The supply status value selects the text and colour. Codes 3 and 4 share
                        ' one text. Codes without a case, such as 6, 9, 10, 12 and 13, fall to
                        ' Case Else and show the same message as code 0.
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

                    ' The first 6 hex digits are the not-memorized mask and the next 6 the
                    ' not-pending mask. A set bit means not memorized or not pending, and bit i
                    ' belongs to list entry i. This is processed whatever the live view checkboxes
                    ' show, because plst_AllCurrentlyPendingOrMemorizedInterlocks also requests
                    ' it. Data shorter than 12 characters makes Substring throw.
                    Dim uiNotMemorizedInterlockMask As ULong = Convert.ToUInt64(e.sData.Substring(0, 6), 16)
                    Dim uiNotPendingInterlockMask As ULong = Convert.ToUInt64(e.sData.Substring(6, 6), 16)

                    For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
                        ' The arguments are in the order not pending, then not memorized, which is
                        ' the reverse of their order in the data. Data "000001000002" marks entry
                        ' 0 as not memorized and entry 1 as not pending.
                        Me.InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iBit, _
                                                                Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uiNotPendingInterlockMask, iBit)), _
                                                                Convert.ToBoolean(mod_Functions_CheckIfSpecificBitIsSet(uiNotMemorizedInterlockMask, iBit)))
                    Next iBit
                    ' Called once after all 24 entries have been updated.
                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")
                    ' The whole string is parsed as one hex number. Bits 0..9 arm the water flow
                    ' pairs and bits 10..13 arm the electrical entries.
                    Dim uiInterlocksEnable As ULong = Convert.ToUInt64(e.sData, 16)
                    'Since we use double pin interlocks in our interlock lists, always two adjacent interlocks are affected similar interlocks
                    For interlock As Integer = 0 To (20 / 2) - 1
                        ' Bit n of the enable word arms both interlocks of pair n, which are list
                        ' entries 2n and 2n+1. Bits 0..9 cover the 20 water flow entries.
                        Me.InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(2 * interlock, _
                                                            mod_Functions_CheckIfSpecificBitIsSet(uiInterlocksEnable, interlock))
                        Me.InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList((2 * interlock) + 1, _
                                                            mod_Functions_CheckIfSpecificBitIsSet(uiInterlocksEnable, interlock))
                    Next interlock
                    'Now go for the electrical interlocks
                    For interlock As Integer = 10 To 13
                        ' Enable bits 10..13 map one-to-one onto list entries 20..23.
                        Me.InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList((10 + interlock), _
                                                            mod_Functions_CheckIfSpecificBitIsSet(uiInterlocksEnable, interlock))
                    Next interlock
                    ' The list is refreshed once, after both loops have written all armed values.
                    InterlocklistControl.RefreshInterlockList()

                Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")

                    ' Characters 0–1 are skipped, and characters 2–7 hold three temperatures of
                    ' two hex digits each. Parsing happens before the live view check, so short
                    ' data throws even while live view is off. Two hex digits always give 0..255;
                    ' for example "1A" is 26 and is shown as "26°C".
                    Dim dMeasuredModuleValueDAEnvironmentTemperature As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(2, 2), 16))
                    Dim dMeasuredModuleValueDAFPGATemperature As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 2), 16))
                    Dim dMeasuredModuleValueDARegulatorTemperature As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(6, 2), 16))

                    If Me.chk_EnvironmentLiveView.Checked Then
                        Me.lbl_EnvironmentTemperatureValue.Text = dMeasuredModuleValueDAEnvironmentTemperature.ToString("00") & "°C"
                        ' Each label is coloured by mod_Functions_CheckValueSetColor using its own
                        ' maximum and minimum, with the coral and green constants passed as the
                        ' two colours to choose from.
                        Me.lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDAEnvironmentTemperature, dMaxEnvironmentTemperatureValue, dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_FPGATemperatureValue.Text = dMeasuredModuleValueDAFPGATemperature.ToString("00") & "°C"
                        Me.lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDAFPGATemperature, dMaxFPGATemperatureValue, dMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                        Me.lbl_RegulatorTemperatureValue.Text = dMeasuredModuleValueDARegulatorTemperature.ToString("00") & "°C"
                        Me.lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(dMeasuredModuleValueDARegulatorTemperature, dMaxRegulatorTemperatureValue, dMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    End If

                Case mod_Convert_FSPStringIntoInteger("FSP064_WaterFlowValues")
                    Dim iCount As Integer
                    Dim lWaterMeasurementValue As Int64
                    ' Declared with upper bound 10, so the array has 11 elements. Index 0 stays
                    ' unused and meter n uses index n.
                    Dim dWaterFlowMeasurement_ActValue(10) As Double
                    For iCount = 1 To 10 '10 flow meters in one WICM
                        ' Meter n is read from the end of the string, at Length − 6·n, six hex
                        ' digits per meter. With 60 characters, meter 1 is characters 54–59 and
                        ' meter 10 is characters 0–5. Data shorter than 60 characters makes
                        ' Substring throw.
                        lWaterMeasurementValue = Convert.ToInt64(e.sData.Substring(e.sData.Length - (iCount * 6), 6), 16)
                        ' The raw number is converted by the meter's own control through
                        ' f_dCalcFlowValue, so each meter's settings decide its flow value.
                        dWaterFlowMeasurement_ActValue(iCount) = CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & iCount.ToString("00")), ACU_Controls.WaterMeasurementControl).f_dCalcFlowValue(lWaterMeasurementValue)
                        ' Live view for the flow controls and live view for the interlock list are
                        ' checked separately, once per meter inside the loop.
                        If chk_WaterFlowLiveView.Checked Then
                            CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & iCount.ToString("00")), ACU_Controls.WaterMeasurementControl).pdValueToBeShownInLiveView = dWaterFlowMeasurement_ActValue(iCount)
                            CType(TabWaterflowConfigurationData.Controls("WaterMeasurementControl" & iCount.ToString("00")), ACU_Controls.WaterMeasurementControl).chk_ExpandControl_DoWork()
                        End If
                        If InterlocklistControl.pbchk_LiveView_Checked = True Then
                            ' Meter n's value goes to entry 2n − 2, the even too-low entry of its
                            ' pair: meter 1 to entry 0 and meter 10 to entry 18. The odd entries
                            ' receive no actual value here.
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
    ''' Queues the reads of the open tab's live view, as the other module forms do: not while the
    ''' device is closed, the MFU flash is programmed or parameters are being written, skipping as
    ''' many ticks as the send buffer is full in percent, and only while this form is the active, not
    ''' minimized window of a connected module that matches its definition.
    ''' </summary>
    Private Sub Timer500ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer500ms.Tick
        ' Nothing is queued while the device is closed, the MFU flash is being programmed or
        ' parameters are being written. The skip counter does not advance during those times
        ' either.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' This throttles the reads by buffer load. With the buffer 30 % full, 30 ticks are
            ' skipped and the reads go out on the 31st; at 0 % every tick qualifies because 0 >=
            ' 0. The counter is reset whenever reads are due, even if the window checks below then
            ' send nothing.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                ' Reads are queued only if the form is not minimized, is the window returned by
                ' GetActiveWindow, and the module's attributes include ModuleUpToDate. And
                ' evaluates all three parts, so the module info array is indexed on every tick
                ' that is due.
                If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And enum_eModuleAttributes.ModuleUpToDate) Then
                    ' Only the selected tab's data is requested. Any other selected tab has no
                    ' case here, so no reads are queued while it is open.
                    Select Case Tab_Control_Select.SelectedTab.Name
                        Case TabEnvironmentData.Name
                            If chk_EnvironmentLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                            End If

                        Case TabInterlockConfiguration.Name
                            If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                ' The interlock tab also requests FSP064, because its response
                                ' fills the comparator actual values of the even interlock
                                ' entries.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_WaterFlowValues", "")
                            End If

                        Case TabWaterflowConfigurationData.Name
                            If chk_WaterFlowLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_WaterFlowValues", "")
                            End If
                    End Select
                End If
            Else
                ' Counts only the ticks that are skipped because of buffer load.
                iSkipTimerExecutionCounter += 1
            End If
        End If
    End Sub

#End Region

#Region "USI high-speed transfer channel and multiplexers"
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

    ''' <summary>
    ''' The two high-speed halves follow the same pattern as the controller multiplexers. Bit 0 is
    ''' the upper half and bit 1 the lower half, and in the payload the lower half's index comes
    ''' before the upper half's. Their inversion checkboxes are hidden, so the flags come from
    ''' whatever state the controls hold.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        Dim lActive As Long = 0

        'FSP113_USIHighSpeedTransferChannel_InputSourceSelectionMultiplexer
        lActive = mod_Functions_GenerateBitValue(0, Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutput)
        lActive = lActive + mod_Functions_GenerateBitValue(1, Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedTransferChannel_InputSourceSelectionMultiplexer", _
        mod_Convert_LongToHexString(lActive, 2) & _
        Me.MuxControlUSIHighSpeedTransferChannelLower14Bits.f_sMuxSelectedIndexAsHexValue & _
                        Me.MuxControlUSIHighSpeedTransferChannelUpper14Bits.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Fills the source lists of the controller, adder, water valve and high-speed transfer channel
    ''' multiplexers; the WICM has the same controller, adder, water valve and FSP113 registers as
    ''' the ICMIII 7.1 and takes its lists.
    ''' </summary>
    Private Sub EnterAllCommonMultiplexerItems()
        With MuxControlSetValue1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Contr.1"
        End With

        ' Actual value 1 adds the four ADT7410 channels and two water flow channels. Its only
        ' controller source is controller 2's PI part, at position 11.
        With MuxControlActualValue1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("ADT7410_CH_A")
            .pcboMuxItems.Add("ADT7410_CH_B")
            .pcboMuxItems.Add("ADT7410_CH_C")
            .pcboMuxItems.Add("ADT7410_CH_D")
            .pcboMuxItems.Add("Waterflow_CH1")
            .pcboMuxItems.Add("Waterflow_CH2")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Contr.1"
        End With

        With MuxControlSetValue2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Setvalue Contr.2"
        End With

        ' A mirror of actual value 1 that offers controller 1's PI part at position 11.
        With MuxControlActualValue2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("ADT7410_CH_A")
            .pcboMuxItems.Add("ADT7410_CH_B")
            .pcboMuxItems.Add("ADT7410_CH_C")
            .pcboMuxItems.Add("ADT7410_CH_D")
            .pcboMuxItems.Add("Waterflow_CH1")
            .pcboMuxItems.Add("Waterflow_CH2")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Actualvalue Contr.2"
        End With

        ' Adder input 1 lists controller 1 before controller 2, while adder input 2 lists them the
        ' other way round. The same position therefore selects a different source: position 5 is
        ' Ctrl_1_P_Part here and Ctrl_2_P_Part in input 2.
        With MuxControlAdder1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")

            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")

            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")

            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 1"
        End With

        With MuxControlAdder2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")

            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder 1 In 2"

        End With

        ' The water valve list is the only one that contains AdderSumOut, at position 11, between
        ' the controller parts and the high-speed port entries.
        With MuxControlWaterValve
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("FSP_030_SetValue_A")
            .pcboMuxItems.Add("FSP_031_SetValue_B")
            .pcboMuxItems.Add("HSPort_Reveived(20b)")
            .pcboMuxItems.Add("Unused")
            .pcboMuxItems.Add("Ctrl_1_P_Part")
            .pcboMuxItems.Add("Ctrl_1_I_Part")
            .pcboMuxItems.Add("Ctrl_1_PI_Part")
            .pcboMuxItems.Add("Ctrl_2_P_Part")
            .pcboMuxItems.Add("Ctrl_2_I_Part")
            .pcboMuxItems.Add("Ctrl_2_PI_Part")
            .pcboMuxItems.Add("AdderSumOut")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Watervalve In"
        End With

        ' The two high-speed lists share the ADC entries at positions 1 to 10 but differ from
        ' position 11 onwards. The inversion checkbox is hidden for both.
        With MuxControlUSIHighSpeedTransferChannelUpper14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            .pcboMuxItems.Add("Controller_1_Difference")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("PWM_Mux_Out")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            .pcboMuxItems.Add("HSPort_Reveived(14b Up)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Highword Ch."
        End With

        ' Position 15 here is the 13-bit low port entry, where the upper list has the 14-bit upper
        ' entry.
        With MuxControlUSIHighSpeedTransferChannelLower14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ADC_1_Direct")
            .pcboMuxItems.Add("ADC_1_Filter")
            .pcboMuxItems.Add("ADC_2_Direct")
            .pcboMuxItems.Add("ADC_2_Filter")
            .pcboMuxItems.Add("ADC_3_Direct")
            .pcboMuxItems.Add("ADC_3_Filter")
            .pcboMuxItems.Add("ADC_4_Direct")
            .pcboMuxItems.Add("ADC_4_Filter")
            .pcboMuxItems.Add("ADC_5_Direct")
            .pcboMuxItems.Add("ADC_5_Filter")
            .pcboMuxItems.Add("Ud_Corr_Out")
            .pcboMuxItems.Add("Addermux_1_OUT")
            .pcboMuxItems.Add("Ud_Corr_SetValue")
            .pcboMuxItems.Add("Addermux_2_OUT")
            .pcboMuxItems.Add("HSPort_Reveived(13b Low)")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Lowword Ch."
        End With
    End Sub

#End Region

End Class
End Namespace
