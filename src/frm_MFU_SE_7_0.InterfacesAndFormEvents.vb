' Configuration window for one module that is addressed by a USI number and a module number, both
' read from the form's name when it loads. Load hands that position to every embedded user
' control, sets up the tabs, and registers handlers on module-level events. These handlers are
' removed only when a user close is really allowed; otherwise closing just minimises the form.
' SendModuleParameters queues "WR" records into the USB send buffer in a fixed order. An
' information string comes first, then a checksum-bracketed block of PSU, multiplexer, DCCT,
' controller, scope and function-generator data, then the peripheral bit and the hardware
' verification record after the bracket.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "Form specific declarations"
#End Region

#Region "Form specific methods"
    ''' <summary>
    ''' Returns True unconditionally; the checkbox of the same name is not read here, so its state
    ''' never reaches callers through this interface.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Every call queues the same record sequence. The FSP029 and FSP039 records each pack four
    ''' combo indices as one hex digit apiece, D first and A last. A negative SelectedIndex (no
    ''' selection) first passes through mod_Functions_CheckSmallerZero.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters

        Dim sParameterInformation As String = ""

        ' Each entry is "label:value" ended by a carriage return (Chr(13)). Only the file-name
        ' part of the project path is used, without its directories. That name and the PSU name go
        ' through mod_Strings_CheckLenghtAndTrimString with a limit of 50.
        sParameterInformation = "File Name:" & mod_Strings_CheckLenghtAndTrimString(IO.Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & Chr(13)
        sParameterInformation += "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & Chr(13)
        ' Day.month.year here and 24-hour time on the next line, each taken from its own Now call.
        sParameterInformation += "Date:" & Format(Now, "dd.MM.yyyy") & Chr(13)
        sParameterInformation += "Time:" & Format(Now, "HH:mm:ss") & Chr(13)
        sParameterInformation += "PCA Version:7.9.8 / 04.09.2026" & Chr(13)

        ' The assembled string has mutated vowels replaced before it becomes the FSP254 record. It
        ' is queued before the checksum is started.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", _
                                          mod_Strings_ReplaceMutatedVowels(sParameterInformation))

        ' Every record queued from here up to StopAndWrite_BuildChecksumOverAllWRParameterData
        ' falls between the two checksum calls. That includes the records written inside the
        ' user-control and Send… calls. Moving a write outside this span changes what the checksum
        ' brackets.
        Start_BuildChecksumOverAllWRParameterData()

        'FSP014 Current scale
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            ' The record is a two-character polarity prefix followed by six hex digits of the
            ' positive maximum current. "00" marks unipolar and "80" any other selection. The
            ' Double from mod_Convert_StringToDouble is handed to a Long conversion, so it is
            ' implicitly converted first.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", _
                                              "00" & mod_Convert_LongToHexString(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text), 6))
        Else
            ' Any selection other than "Unipolar", including none, gets the "80" prefix.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", _
                                              "80" & mod_Convert_LongToHexString(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text), 6))
        End If

        'FSP029 Actual value physical quantities
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1))

        'FSP039_SETValuePhysicalQuantities
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) & _
                                          mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1))

        ' The high-speed configuration control queues its own records, so they are written inside
        ' the checksum bracket.
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        ' Trigger OUT2's multiplexer index comes first and OUT1's second, each converted with
        ' width 2.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", _
                                         mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & _
                                         mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))

        ' With the copy factor checked, both 8-digit halves come from DCCT10Volts divided by
        ' ImaxPositive, so they are equal. For example, 1000 / 500 gives 2 for each half.
        ' Unchecked, only the second half uses that ratio. The first half uses the B factor text
        ' as entered, without any division. A zero ImaxPositive makes a Double division, which
        ' yields Infinity or NaN rather than an exception.
        If UserControl_MFUPSUData.chk_CopyFactor.Checked = True Then

            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8) & _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ActualValueBFactor.Text)), 8) & _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        End If

        'Controller Configuration settings
        SendControllerConfTabParameters()

        'Send current internal scope parameters
        SendInternalScopeParameters()

        'Write Function Generator Configuration Settings into MFU RAM
        Call UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        ' Ends the checksum span after the controller, scope and function generator (index 0)
        ' records.
        StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' Sets or clears bit 2 of FSP013 from the field-controlled checkbox. This happens after
        ' the checksum span has been closed.
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked Then
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If

        ' Write additional hardware configuration control message
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", _
                                          CalcHWConfigVerification())

    End Sub
#End Region

#Region "Form general events"
    ''' <summary>
    ''' Relays the USB write requests of the logbook and remote-control controls unchanged into the
    ''' module send buffer.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

    ''' <summary>
    ''' Order matters here. The position must be decoded before USIHighSpeedConfiguration_Init and
    ''' the piParent assignments read strctModulePosition. The handlers and the 100 ms timer come
    ''' last, once every control is set up.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctl2 As Control
        Dim ctl3 As Control
        Dim ctl4 As Control

        ' The name also serves as the window title and carries the "USI No.:" and "Module No.:"
        ' tags parsed below.
        Me.Text = Me.Name

        'Reset the value... otherwise a user can not change back to project configuration in local mode
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False

        ' Exactly two characters after each tag are converted. A name containing "USI No.:03" and
        ' "Module No.:12" gives USI 3 and module 12. Non-numeric characters make Convert.ToInt32
        ' throw. When the USI tag is missing, only a warning is shown and strctModulePosition
        ' keeps its previous values.
        If me.Name.Contains("USI No.:") = True Then
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(me.Name.IndexOf("USI No.:") + "USI No.:".Length _
                                                    , 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(me.Name.IndexOf("Module No.:") + "Module No.:".Length _
                                                    , 2))
        Else
            Call ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [MFU_SE]", ShowMessage.ShowMsgImage.Warning)
        End If

        'Fill all controller set value text boxes with zero as a starter
        For Each ctl2 In Me.Controls
            ' The search goes just three levels deep: form, then TabControl, then TabPage, then
            ' TextBox. Text boxes inside further containers on a page are not reached.
            If TypeOf (ctl2) Is TabControl Then
                For Each ctl3 In ctl2.Controls
                    If TypeOf (ctl3) Is TabPage Then
                        For Each ctl4 In ctl3.Controls
                            If TypeOf (ctl4) Is TextBox Then
                                ' InStr returns the 1-based match position, and any non-zero
                                ' position counts as True.
                                If InStr(ctl4.Name, "tbo_ControllerSetValue") Then
                                    ' Format writes zero with two decimals using the current
                                    ' culture's decimal separator.
                                    ctl4.Text = Format(0, "0.00")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        'INIT --- Controller Configuration Page ---
        USIHighSpeedConfiguration_Init()

        ' Every embedded control receives the same USI and module numbers, which serve as its
        ' parent module address.
        UserControl_MFUintScope.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUintScope.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_MFUConfigurationDiagnosis.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUConfigurationDiagnosis.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFURemoteControl.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFURemoteControl.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = True


        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        ' Names the parameter record the function generator control uses.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr

        ' Data Logger
        DataLogger_Init()

        'Initiate New Tab Format
        mod_Functions_InitDACOffsetGainSettings(Me)

        'User has to click on the button to enable modifying of paremeters and to remind him of the fact that
        ControllerConfig_ExpertModeCheck()

        ' Expert-mode check and controller controls are initialised before the live-view boxes are
        ' reset below.
        ControllerConfiguration_InitControls()

        ' The handler is also called directly. Setting Checked to a value it already has raises no
        ' CheckedChanged, and the direct call still applies the colour and text.
        chk_ControllerLiveView.Checked = False
        chk_ControllerLiveView_CheckedChanged()
        chk_EnvironmentLiveView.Checked = False
        chk_EnvironmentLiveView_CheckedChanged()

        iTimerExtensionCounter = 0

        ' The explicit call applies the green colour and text. It also reports the checked state
        ' to the main form's module tool strip item, even if the box was already checked.
        chk_AddConfigurationToParameters.Checked = True
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        'REF OBJECT reaktivieren
        frm_Main.btn_WriteToRAM.Enabled = True
        ' Re-enables the main form's RAM and flash write buttons once this module form has loaded.
        frm_Main.btn_WriteToFlash.Enabled = True
        frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True

        'Add Handlers
        AddHandlers()

        ' Starting the timer last keeps it from firing before handlers and controls are
        ' initialised.
        Timer100ms.Enabled = True
    End Sub

    ''' <summary>
    ''' Handlers on module-level events keep a reference to this form and keep calling it.
    ''' RemoveHandlers must undo exactly this list, and the shared _handler goes to both common
    ''' helpers.
    ''' </summary>
    Private Sub AddHandlers()
        ' Add handlers
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        ' The settings form's request to refresh the USI-to-system combo boxes reuses the
        ' Activated/GotFocus handler.
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated

        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        ' Remove handlers.
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated

        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Shown fires once, after Load. Each control's shown hook runs before bFormCompletelyLoaded is
    ''' set.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        UserControl_MFUintScope.uc_MFUintScope_Shown()
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()
        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()
        UserControl_MFULogbook.uc_Logbook_Shown()
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()

        'Disable this so that the number of available spaces will be printed if the user tries to add a file
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a user close is intercepted. Application exit, Task Manager and Windows shutdown fall
    ''' through, closing the form without RemoveHandlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' A user close just minimises the form unless the flag was set beforehand. Only
                ' then is the close allowed and the handlers removed. The flag is cleared after
                ' every user close, so each real close must set it again.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub
#End Region

#Region "USI High Speed configuration Tab functions"
#Region "USI High Speed -- Initialisation"
    ''' <summary>
    ''' Runs whenever the form is activated or the tab control gets focus. It refills the combo
    ''' boxes with a False first argument, whereas the initialisation call uses True.
    ''' </summary>
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, TabControl.GotFocus
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)
    End Sub

    ''' <summary>
    ''' Selects the high-speed tab by matching its page name. FirstOrDefault gives 0 when no page
    ''' matches, which selects the first tab.
    ''' </summary>
    Private Sub USIHighSpeedConfiguration_Init()
        Dim lstConfigurations As New List(Of String)

        TabControl.SelectedIndex = (From x In Enumerable.Range(0, TabControl.TabPages.Count) _
                                    Where TabControl.TabPages(x).Name.Equals(TabUSIHighSpeedConfiguraton.Name)).FirstOrDefault

        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr

        ' The entries are added in the order the combo box will list them.
        lstConfigurations.Clear()
        lstConfigurations.Add("V5_OnOff & Commands (ON, OFF, RESET...)")
        lstConfigurations.Add("ERL Out & V5_OnOff & Commands")
        lstConfigurations.Add("Adder2 Out & V5_OnOff & Commands")
        lstConfigurations.Add("Controller 1 set value & V5_OnOff & Commands")
        lstConfigurations.Add("Controller 2 set value & V5_OnOff & Commands")
        lstConfigurations.Add("Load switching system & Commands")
        lstConfigurations.Add("Set value A & V5_OnOff & Commands")
        lstConfigurations.Add("Set value B & V5_OnOff & Commands")
        lstConfigurations.Add("ICM Highspeed Return Channel")
        lstConfigurations.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value [19..6] & Commands")
        lstConfigurations.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value [19..6] & Commands")
        lstConfigurations.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstConfigurations.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value [19..6] & Commands")
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstConfigurations

        ' The same list object is cleared and refilled for the word-selector entries.
        lstConfigurations.Clear()
        lstConfigurations.Add("20 Bit Data")
        lstConfigurations.Add("Upper 14 Bit Data")
        lstConfigurations.Add("Lower 14 Bit Data")
        lstConfigurations.Add("CurrentComparatorDeviation")
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstConfigurations

        ' The first fill passes True, unlike the refresh made on activation.
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)
    End Sub
#End Region

#End Region

#Region "Controller Configuration Tab functions"
    ''' <summary>
    ''' Green with "Enabled" text when checked, coral with "Disabled" text otherwise.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged() Handles chk_EnvironmentLiveView.CheckedChanged
        If chk_EnvironmentLiveView.Checked = True Then
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If

    End Sub

    ''' <summary>
    ''' Green means the configuration is added; yellow means it is not.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If

        'Set this so that if the module is done "nothing has to be sent" - the background color will stay yellow until the module is sent again to the MFU (indicating no changes needed)
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

#End Region

End Class
End Namespace
