' Serializes one power-supply module's settings from this form's user controls into an ordered
' series of "WR" parameter records in the USB send buffer, and manages the form's lifecycle. Load
' reads the USI and module numbers from the form's name into strctModulePosition, then passes them
' to every embedded user control. Module-level event handlers are registered only after that, and
' the Shown handler finishes by setting bFormCompletelyLoaded. A user close only minimizes the
' form unless the shared close flag is set, in which case the same handlers are detached.
Imports System.Math

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_4
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region " Definitions "

    ''' <summary>
    ''' Returns True whatever state chk_AddConfigurationToParameters is in, so the interface always
    ''' reports that this module's configuration is to be added.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Queues records in a fixed order: the info string (FSP254), clearing bit 1 of FSP013, then a
    ''' checksum-bracketed block. The block holds current scale, the packed physical-quantity
    ''' indices, USI high-speed, front LEMO multiplexer, DCCT factors, controller, scope and
    ''' function generator. After the block come bit 2 of FSP013 and FSP243. FSP029 and FSP039 each
    ''' pack four combo indices, one hex digit apiece, in D, C, B, A order;
    ''' mod_Functions_CheckSmallerZero is applied to each SelectedIndex first, so an empty selection
    ''' (-1) goes through that helper.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim sMessage As String = ""

        'WR FSP254_Parameter_Information_String
        If bSendParametersToFlash And MuxControlSetValue1.piMuxSelectedIndex = 7 Then
            ' Only informs the user; the method does not return here, so every record is still
            ' queued.
            Call ShowMessage.ShowMessage.ShowMsg("The set value of 1 controller is fed by the function generator.", _
                                       ShowMessage.ShowMsgImage.Error_, "Send MFU parameters", "Microsoft Sans Serif", 8)
        End If

        'File Name
        sMessage = "File Name:" & mod_Strings_CheckLenghtAndTrimString(System.IO.Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & vbCr
        'PSU Name
        sMessage &= "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & vbCr
        'Datum
        sMessage &= "Date:" & Format(Now, "dd.MM.yyyy") & vbCr
        'Uhrzeit
        sMessage &= "Time:" & Format(Now, "HH:mm:ss") & vbCr
        sMessage &= "PCA Version:7.9.8 / 04.09.2026" & vbCr
        ' The info lines are each ended with vbCr and joined. The whole text goes through
        ' mod_Strings_ReplaceMutatedVowels before it is queued as FSP254.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sMessage))

        'WR FSP013_PeripheralConfig 
        'E_Demux
        Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 1, False)

        ' Writes queued from here up to the StopAndWrite_BuildChecksumOverAllWRParameterData call
        ' form the bracketed block. The info string and the first FSP013 write lie before it, and
        ' the field-control bit and FSP243 after it.
        Call Start_BuildChecksumOverAllWRParameterData()

        'nur 1 Message!
        'WR FSP014_CurrentScale
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            ' Unipolar puts "00" before six hex digits of Imax, and any other selection takes
            ' "80". CLng rounds half to even, so 100.5 A becomes 100. If 100 renders as 000064,
            ' the record is 00000064 here and 80000064 in the other branch.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)) 'I max in A with 24bit resolution
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)) 'I max in A with 24bit resolution
        End If

        'FSP029_ActualValuePhysicalQuantities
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

        'USI High Speed Configuration 
        'FSP060_USI_HighSpeed_ToSystemMUXDataIn, FSP061_USI_HighSpeed_ToSystemBitSelectorMuxDataIn,
        'FSP062_USI_HighSpeed_FromSystemDataOut, FSP238_USIToSysDeMuxSet
        Call UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        'Frontbuchsenverschaltung
        'FSP065_FrontLemoMultiplexer 
        'TriggerOUT2, TriggerOUT1
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", _
            mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & _
            mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))

        'DCCT Adjustment Factor          
        If UserControl_MFUPSUData.chk_CopyFactor.Checked = True Then
            ' With the copy box ticked, both 8-digit halves come from the same ratio DCCT10Volts /
            ' ImaxPositive. For example, 200 and 100 give a ratio of 2, which is passed twice
            ' through CalculateDCCTCorrectionFactorForParameters.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8) & _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        Else
            ' Unticked, only the first half changes: it comes from the typed B factor. The second
            ' half still uses the DCCT10Volts / ImaxPositive ratio.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ActualValueBFactor.Text)), 8) & _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        End If

        'Controller / Switches
        Call SendControllerConfTabParameters()

        'Internal Scope
        Call SendInternalScopeParameters()

        'Funktionsgenerator Level 2, V2 Parameters
        Call UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        'WR FSP013_PeripheralConfig
        'Feldkontroll / Current controlled
        Call StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' Bit 2 of FSP013 is written after the checksum bracket has closed, set when the PSU is
        ' field controlled and cleared otherwise.
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked = True Then
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If

        'WR FSP243_HWConfig_Verify
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification())

    End Sub

#End Region

    ''' <summary>
    ''' One handler serves both the logbook and remote-control user controls, passing their requests
    ''' on unchanged to the shared send-buffer routine.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles _
            UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer

        Call mod_Events_WriteIntoUSBSendBuffer(sender, e)

    End Sub

#Region " Loading the Form "
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caption shows the form name, which also carries the position text decoded below.
        Me.Text = Me.Name
        ' Every load of this form puts the shared remote/local flag back to False.
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False

        If Me.Name.Contains("USI No.:") Then
            ' Reads exactly two characters after each marker. A name containing "USI No.:03 ...
            ' Module No.:12" yields USI 3 and module 12. The module marker is located separately
            ' from the USI marker.
            strctModulePosition.iUSINr = (Convert.ToInt32(Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2)))
            strctModulePosition.iModuleNr = (Convert.ToInt32(Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2)))
        Else
            ' On failure, strctModulePosition keeps whatever it held before, and loading carries
            ' on with those numbers.
            Call ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [MFU_SE]", ShowMessage.ShowMsgImage.Error_)
        End If

        ' Searches only tab pages that sit directly inside top-level tab controls, and their
        ' direct children. A set-value box nested in a panel or group box is not reset.
        For Each obj As Control In Me.Controls
            If TypeOf obj Is System.Windows.Forms.TabControl Then
                For Each tabpg As Control In obj.Controls
                    If TypeOf tabpg Is TabPage Then
                        For Each lbl As Control In tabpg.Controls
                            If (TypeOf lbl Is TextBox) Then
                                If InStr(lbl.Name, "tbo_ControllerSetValue") <> 0 Then
                                    ' Format uses the current culture, so the separator may be a
                                    ' comma, for example "0,00".
                                    lbl.Text = Format(0, "0.00")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        'USI High Speed Configuration 
        Call USIHighSpeedConfiguration_Init()

        'Internal Scope Initialization
        UserControl_MFUintScope.piParentUSINr = strctModulePosition.iUSINr
        ' Each user control must get the parent numbers before its own Shown routine runs later
        ' on.
        UserControl_MFUintScope.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUConfigurationDiagnosis.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUConfigurationDiagnosis.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFURemoteControl.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFURemoteControl.piParentModuleNr = strctModulePosition.iModuleNr

        ' The remote-control panel is shared, so this form relabels the C1 limiter, shows C2 and
        ' hides both current-equal labels.
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = False
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = False

        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr

        ' Names the FSP parameter that the function generator reads and writes for this module.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr

        Call DataLogger_Init() 'public datalogger handles
        Call mod_Functions_InitDACOffsetGainSettings(Me)

        'Controller Configuration Tab
        Call ControllerConfiguration_InitControls()

        'LiveView Initialization
        chk_ControllerLiveView.Checked = False
        ' The handler is called directly because setting Checked to a value it already has raises
        ' no CheckedChanged. Without the call, the colour and text would not be applied on load.
        chk_ControllerLiveView_CheckedChanged()
        chk_EnvironmentLiveView.Checked = False
        ' Same reason as the controller live view: the colours and text are applied even if the
        ' box was already unchecked.
        chk_EnvironmentLiveView_CheckedChanged()
        iTimerExtensionCounter = 0

        'chk_AddConfigurationToParameters Initialization
        chk_AddConfigurationToParameters.Checked = True
        ' A direct call is made for the same reason, and it also updates the main form's tool
        ' strip colour for this module position.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' Opening a module form enables the main window's write-to-RAM and write-to-flash buttons.
        frm_Main.btn_WriteToRAM.Enabled = True
        frm_Main.btn_WriteToFlash.Enabled = True
        frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True
        ' Handlers are attached only after all controls are initialized, and the 100 ms timer is
        ' started last.
        Call AddHandlers()
        Timer100ms.Enabled = True

    End Sub

    ''' <summary>
    ''' Subscribes to module-wide events with AddressOf delegates. RemoveHandlers detaches exactly
    ''' the same pairs, so the two methods must be changed together, or events keep reaching a
    ''' closed form.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated

        ' _handler is passed to both the common add and remove helpers, so it must be the same
        ' object at close time.
        Call mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub
    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated

        Call mod_Functions_RemoveCommonHandlers(Me, _handler)

    End Sub

    ''' <summary>
    ''' Shown fires after Load has finished. Each user control's Shown routine is called in turn,
    ''' and bFormCompletelyLoaded is set only after all of them, so code testing the flag sees a
    ''' fully initialized form.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        'wird immer als letztes aufgerufen
        '************Form initialisieren************beginn
        'Internal Scope Form Shown Event
        UserControl_MFUintScope.uc_MFUintScope_Shown()
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()
        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()
        UserControl_MFULogbook.uc_Logbook_Shown()
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()

        Me.bFormCompletelyLoaded = True
        '************Form initialisieren************ende
    End Sub

    ''' <summary>
    ''' Only a user close is intercepted. Application exit, Task Manager and Windows shutdown pass
    ''' through without cancel and without detaching handlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'intercept close via x, alt+F4, etc.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' Unless the shared flag asks for a real close, the close is cancelled and the
                ' form is only minimized, so its state and subscriptions survive.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True     ' keep form alive ...
                    Me.WindowState = FormWindowState.Minimized
                Else
                    Call RemoveHandlers()
                End If
                ' The flag is reset after every user close, so the next click on X minimizes again
                ' unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown

        End Select

    End Sub

    ''' <summary>
    ''' Handles form activation, tab-control focus and, through AddHandlers, the setup form's update
    ''' event. Each time, it refills the USI-to-system multiplexer combo boxes with both flags False
    ''' and no extra argument.
    ''' </summary>
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, TabControl.GotFocus
        'force it to update when the form is selected
        Call UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)
    End Sub

#End Region

#Region " USI High Speed Configuration "

    ''' <summary>
    ''' Gives the USI high-speed control its parent numbers and both entry lists, then fills its
    ''' combo boxes in initial mode (first flag True).
    ''' </summary>
    Private Sub USIHighSpeedConfiguration_Init()
        'muss temporär befüllt werden, weil .NET Framework nicht alle gemerkten Einträge ins Designer übernimmt
        Dim lstEntries As New List(Of String)

        ' Selects the tab whose name matches TabUSIHighSpeedConfiguraton. If no name matches,
        ' FirstOrDefault yields 0 and the first tab is selected.
        TabControl.SelectedIndex = (From x As Integer In Enumerable.Range(0, TabControl.TabPages.Count) Where TabControl.TabPages(x).Name.Equals(TabUSIHighSpeedConfiguraton.Name)).FirstOrDefault

        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr

        lstEntries.Clear()

        ' Fifteen multiplexer input descriptions, handed over in this order.
        lstEntries.Add("V5_OnOff & Commands (ON, OFF, RESET...)")
        lstEntries.Add("ERL Out & V5_OnOff & Commands")
        lstEntries.Add("Adder2 Out & V5_OnOff & Commands")
        lstEntries.Add("Controller 1 set value & V5_OnOff & Commands")
        lstEntries.Add("Controller 2 set value & V5_OnOff & Commands")
        lstEntries.Add("Load switching system & Commands")
        lstEntries.Add("Set value A & V5_OnOff & Commands")
        lstEntries.Add("Set value B & V5_OnOff & Commands")
        lstEntries.Add("ICM Highspeed Return Channel")
        lstEntries.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value [19..6] & Commands")
        lstEntries.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value [19..6] & Commands")
        lstEntries.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstEntries.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value [19..6] & Commands")
        lstEntries.Add("Contr. 1 act. value [19..6] & Contr. 2 act. value [19..6] & Commands")
        lstEntries.Add("Controller 1 Act value & V5_OnOff & Commands")
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstEntries

        lstEntries.Clear()

        ' Three word-selector choices for the USI data path.
        lstEntries.Add("20 Bit Data")
        lstEntries.Add("Upper 14 Bit Data")
        lstEntries.Add("Lower 14 Bit Data")

        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstEntries

        'Initialisieren der Multiplexer Comboboxen
        Call UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)

    End Sub

#End Region

#Region " LiveView / Scope Timer Initialization "
    ''' <summary>
    ''' Only recolours and relabels the check box: light green with "Enabled" text, light coral with
    ''' "Disabled" text.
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
#End Region

#Region " chk_AddConfigurationToParameters_CheckedChanged "
    ''' <summary>
    ''' Besides colour and text, passes the module's USI and module numbers and the new state to the
    ''' main form, which recolours that module's direct-access tool strip item.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If

        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub
#End Region

#Region " Set MFU Real Time Clock "
    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetMFURealTimeClock.Click
        ' Asks for confirmation first. Nothing is sent unless the answer is Yes.
        If (ShowMessage.ShowMessage.ShowMsg("Would you like to set the MFU real-time clock?", "", ShowMessage.ShowMsgImage.Question, _
                                     ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, _
                                     "Set MFU real time clock", "Microsoft Sans Serif", 8) = DialogResult.Yes) Then

            ' Passes the local time at the moment Yes was confirmed.
            Call mod_Functions_SetMFURealTimeClock(Now)

        End If
    End Sub
#End Region

End Class
End Namespace
