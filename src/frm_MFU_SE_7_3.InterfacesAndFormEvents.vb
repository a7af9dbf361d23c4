' Configures one MFU module on a USI bus and sends its parameters over USB. On load, the form
' reads its USI and module numbers from its own Name and hands them to every embedded user
' control. It then fills the high-speed mux lists, sets the initial checkbox states, enables the
' main form's write buttons, attaches handlers and starts the 100 ms timer. SendModuleParameters
' queues "WR" requests into the shared USB send buffer, and most of them fall inside a checksum
' block opened by Start_BuildChecksumOverAllWRParameterData and closed by
' StopAndWrite_BuildChecksumOverAllWRParameterData. The user controls' Shown routines run only
' after Load, and bFormCompletelyLoaded is set after they finish.
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Variables"
    'For the UserControl to catch its events we declare an instance of each user control type. This allows us to hook up the the usercontrols' events.

#End Region

#Region "Interface Ichk_AddConfigurationToParameters"
    ''' <summary>
    ''' Returns True in every case and does not look at the chk_AddConfigurationToParameters
    ''' checkbox.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property
#End Region

#Region "Interface ISendModuleConfiguration"
    ''' <summary>
    ''' The order of the writes matters. The information string is queued first, then the checksum
    ''' block is opened, then the PSU data and the sub-control configurations are queued, then the
    ''' block is closed. The peripheral bit and the hardware verification are written last, after
    ''' the block is closed.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim Me_ As System.Windows.Forms.Form = Nothing 'Receives a dummy pointer to allow copying and pasting code without adaption
        Dim sParameterInformation As String

        sParameterInformation = ""
        ' Each field is written as "Key:value" and ends with a carriage return. The file name and
        ' the PSU name go through the length-check helper with a limit of 50.
        sParameterInformation = "File Name:" & mod_Strings_CheckLenghtAndTrimString(System.IO.Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & ControlChars.Cr
        sParameterInformation = sParameterInformation & "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & ControlChars.Cr
        sParameterInformation = sParameterInformation & "Date:" & Format(Now, "dd.MM.yyyy") & ControlChars.Cr
        sParameterInformation = sParameterInformation & "Time:" & Format(Now, "HH:mm:ss") & ControlChars.Cr
        sParameterInformation = sParameterInformation & "PCA Version:7.9.8 / 04.09.2026" & ControlChars.Cr
        ' This is queued before Start_BuildChecksumOverAllWRParameterData is called, so it lies
        ' outside the checksum block. The text passes through mod_Strings_ReplaceMutatedVowels
        ' before it is queued.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sParameterInformation))

        ' Every WR request queued from here until StopAndWrite_BuildChecksumOverAllWRParameterData
        ' is covered by the checksum, so any new parameter that needs to be covered must be
        ' written between the two calls.
        Start_BuildChecksumOverAllWRParameterData()

        'current scale
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            ' The value is a two-character prefix followed by Imax as a 6-digit hex string. The
            ' prefix is "00" for Unipolar and "80" for any other polarity. CLng rounds to even, so
            ' 12.5 becomes 12. If the helper pads to six digits, 1000 gives 000003E8 for Unipolar
            ' and 800003E8 otherwise.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", ("00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", ("80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
        End If
        'Physical quantities
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1))
        ' Four one-digit fields are written in the order D, C, B, A, so A ends up as the last
        ' character. This matches the FSP029 layout above. SelectedIndex is -1 when nothing is
        ' selected, and the value goes through mod_Functions_CheckSmallerZero before the hex
        ' conversion.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1))

        'high speed configuration
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        'Multiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))

        'CT reference values
        If UserControl_MFUPSUData.chk_CopyFactor.Checked Then
            ' When CopyFactor is checked, both 8-digit halves are built from the same ratio,
            ' DCCT10Volts divided by ImaxPositive. For example, 600 / 500 gives 1.2 for both
            ' halves. If Imax is zero, the Double division yields Infinity or NaN before
            ' CalculateDCCTCorrectionFactorForParameters receives it.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", (mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8) & mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8)))
        Else
            ' Otherwise the first half comes straight from ActualValueBFactor, while the second
            ' half still uses the DCCT10Volts / ImaxPositive ratio.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", (mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ActualValueBFactor.Text)), 8) & mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8)))
        End If

        'controller configuration tab
        SendControllerConfTabParameters()

        'scope configuration
        SendInternalScopeParameters()

        'function generator
        UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        'Finalize the checksum block and bring it into the write buffer, also write buffer if it has been specified
        StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' This runs after the checksum block has been closed. It sets or clears bit position 2 of
        ' FSP013 according to the field-controlled checkbox.
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked Then
            'Peripheral/Config
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If

        'HW Configuration Verification for EN50155 units... only if it contains modules!!
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification())

    End Sub

    ''' <summary>
    ''' Forwards write requests raised by the logbook and remote control user controls into the same
    ''' shared USB send buffer that this form uses.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

#End Region

#Region "Load and Exit Events of Form"
    ''' <summary>
    ''' Runs before Shown. Everything below depends on the module position decoded here, so the
    ''' decoding has to stay first.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctrl As Windows.Forms.Control
        Dim tabctrl As Windows.Forms.Control

        ' The caption is set to the form name, which also carries the position text decoded below.
        Me.Text = Me.Name

        ProjectWideVariables.bMFU_Remote_nLocal_Control = False  'External remote control over USB channel is not allowed

        ' The name must contain "USI No.:" followed by two digits and "Module No.:" followed by
        ' two digits. For example, "...USI No.:03 Module No.:12" gives USI 3 and module 12.
        ' Non-digit characters make Convert.ToInt32 throw, and fewer than two remaining characters
        ' make Substring throw.
        If Me.Name.Contains("USI No.:") Then 'Decode form name "USI No.:" is defined in the designer
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure, strctModulePosition keeps whatever values it already held, and those
            ' values are still handed to the user controls below.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [MFU_SE]", ShowMessage.ShowMsgImage.Critical_Error)
        End If

        ' Only TextBoxes placed directly on a TabPage of a top-level TabControl are reached. Text
        ' boxes nested inside panels or user controls are not visited.
        For Each ctrl In Me.Controls
            If TypeOf (ctrl) Is System.Windows.Forms.TabControl Then
                For Each tabctrl In ctrl.Controls
                    If TypeOf (tabctrl) Is TabPage Then
                        For Each tab_ctrl As Windows.Forms.Control In tabctrl.Controls
                            If TypeOf (tab_ctrl) Is TextBox Then
                                ' InStr returns the 1-based position of the match, or 0 if there
                                ' is none, so any name that contains the text counts as True.
                                If InStr(tab_ctrl.Name, "tbo_ControllerSetValue") Then
                                    tab_ctrl.Text = Format(0, "0.00")
                                End If
                            End If
                        Next tab_ctrl
                    End If
                Next tabctrl
            End If
        Next ctrl

        'Populate and fill the combobox on TabPage USI HighSpeed Configuration
        USIHighSpeedConfiguration_Init()

        'User Controls - Set USIModuleAddress
        UserControl_MFUintScope.piParentUSINr = strctModulePosition.iUSINr
        ' Each user control gets the decoded USI and module number as its parent address.
        UserControl_MFUintScope.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUConfigurationDiagnosis.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUConfigurationDiagnosis.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFURemoteControl.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFURemoteControl.piParentModuleNr = strctModulePosition.iModuleNr

        ' On this module type the remote control shows a second slope limiter for C2 and hides
        ' both current-equal labels.
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = False
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = False

        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        ' Sets the FSP parameter name that the function generator uses for its configuration.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr

        'Init UC_DataLogger
        DataLogger_Init()

        'Set up DAC Offset and Gain Settings checkboxes to FALSE
        mod_Functions_InitDACOffsetGainSettings(Me)

        ControllerConfiguration_InitControls()

        ' The handler is called explicitly because setting Checked to a value it already has does
        ' not raise CheckedChanged. Calling it guarantees the color and text match the unchecked
        ' state.
        chk_ControllerLiveView.Checked = False
        chk_ControllerLiveView_CheckedChanged()
        chk_EnvironmentLiveView.Checked = False
        chk_EnvironmentLiveView_CheckedChanged()

        iTimerExtensionCounter = 0

        ' The checkbox starts checked. The explicit call below applies its color and text and
        ' updates the main form's module entry, even if Checked was already True.
        chk_AddConfigurationToParameters.Checked = True

        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' The main form's RAM and Flash write buttons are enabled once this module form is loaded.
        frm_Main.btn_WriteToRAM.Enabled = True
        frm_Main.btn_WriteToFlash.Enabled = True
        frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True

        ' Handlers are attached near the end, after the position data and the controls have been
        ' set.
        AddHandlers()

        ' The timer is started last, once all initialisation above is complete.
        Timer100ms.Enabled = True

    End Sub

#Region "Handlers"
    ''' <summary>
    ''' Each AddHandler here needs a matching RemoveHandler in RemoveHandlers. Otherwise the
    ''' module-level events keep a reference to this form after it has closed.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
#End Region

    ''' <summary>
    ''' Calls each user control's Shown routine, then marks the form as fully loaded.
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

        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' If the user closes the form, it is only minimized unless
    ''' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set. Only a real user close removes the
    ''' handlers. The other close reasons let the form close without calling RemoveHandlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Close this form. Do not cancel the event
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so each real close needs the flag to
                ' be set again beforehand.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select

    End Sub

    ''' <summary>
    ''' Refreshes the USI-to-system mux combo boxes when the form is activated, when the tab control
    ''' gets focus, and when the setup form raises its update event.
    ''' </summary>
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, TabControl.GotFocus
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)
    End Sub

#End Region

#Region "Initialisation of Rectifier"
    Private Sub USIHighSpeedConfiguration_Init()
        Dim lstMuxInputEntries As New List(Of String)

        ' Selects the tab whose Name matches TabUSIHighSpeedConfiguraton. If no tab matches,
        ' FirstOrDefault returns 0, so the first tab is selected.
        Me.TabControl.SelectedIndex = Enumerable.Where(Enumerable.Range(0, Me.TabControl.TabPages.Count), Function(x) Me.TabControl.TabPages(x).Name.Equals(Me.TabUSIHighSpeedConfiguraton.Name)).FirstOrDefault

        ' The position is set before the mux lists are assigned and before
        ' FillUSIToSystemMuxControlComboBoxes runs below.
        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr

        'USI to System Muxes
        lstMuxInputEntries.Clear()
        ' Each entry's position in the list is its mux input number, so inserting or reordering
        ' entries shifts every later number.
        lstMuxInputEntries.Add("V5_OnOff & Commands (ON, OFF, RESET...)") 'Input entry 0
        lstMuxInputEntries.Add("ERL Out & V5_OnOff & Commands") 'Input entry 1
        lstMuxInputEntries.Add("Adder2 Out & V5_OnOff & Commands") 'Input entry 2
        lstMuxInputEntries.Add("Controller 1 set value & V5_OnOff & Commands") 'Input entry 3
        lstMuxInputEntries.Add("Controller 2 set value & V5_OnOff & Commands") 'Input entry 4
        lstMuxInputEntries.Add("Load switching system & Commands") 'Input entry 5
        lstMuxInputEntries.Add("Set value A & V5_OnOff & Commands") 'Input entry 6
        lstMuxInputEntries.Add("Set value B & V5_OnOff & Commands") 'Input entry 7
        lstMuxInputEntries.Add("ICM Highspeed Return Channel") 'Input entry 8

        'MUX inputs, 14 bit information
        lstMuxInputEntries.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value [19..6] & Commands") 'Input entry 9
        ' Entries 9 to 13 each combine two 14-bit fields with the command bits.
        lstMuxInputEntries.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value [19..6] & Commands") 'Input entry 10
        lstMuxInputEntries.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands") 'Input entry 11
        lstMuxInputEntries.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value [19..6] & Commands") 'Input entry 12
        lstMuxInputEntries.Add("Contr. 1 act. value [19..6] & Contr. 2 act. value [19..6] & Commands") 'Input entry 13

        'Copy list to the user control
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstMuxInputEntries

        'USI WordSelector MUX Input Entries
        lstMuxInputEntries.Clear()
        ' The word selector list has three entries: the full 20-bit word, the upper 14 bits and
        ' the lower 14 bits.
        lstMuxInputEntries.Add("20 Bit Data") 'Input entry 0
        lstMuxInputEntries.Add("Upper 14 Bit Data") 'Input entry 1
        lstMuxInputEntries.Add("Lower 14 Bit Data") 'Input entry 2

        'Copy list to the user control
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstMuxInputEntries

        'Fill the comboboxes with the data of the other module muxes
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)

    End Sub
#End Region

#Region "Optische Darstellung der Maus bei Aktivitaet"
    ''' <summary>
    ''' Shows light green with "Enabled" text when checked, and light coral with "Disabled" text
    ''' when unchecked.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged() Handles chk_EnvironmentLiveView.CheckedChanged
        If chk_EnvironmentLiveView.Checked Then
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Shows light green when checked and light yellow when unchecked, then passes the checked
    ''' state to the main form.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"

        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"

        End If
        ' Colors this module's direct-access entry in the main form's tool strip, using the
        ' decoded USI and module number.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Asks a yes/no question with No as the default button. The MFU real-time clock is set to the
    ''' PC's current local time only after Yes.
    ''' </summary>
    Private Sub btn_SetMFUSystemClock_Click(sender As Object, e As EventArgs) Handles btn_SetMFURealTimeClock.Click
        Dim sQuestion As String = "Would you like to set the MFU real-time clock?"
        Dim sMessage2 As String = ""
        Dim eImage As ShowMessage.ShowMsgImage = ShowMessage.ShowMsgImage.Question
        Dim Buttons As ShowMessage.ShowMsgButtons = ShowMessage.ShowMsgButtons.YesNo
        Dim DefaultButton As ShowMessage.ShowMsgDefaultButton = ShowMessage.ShowMsgDefaultButton.Button2
        Dim Title As String = "Set MFU real time clock"
        Dim FontName As String = "Microsoft Sans Serif"
        Dim FontSize As Integer = 8

        If ShowMessage.ShowMessage.ShowMsg(sQuestion, sMessage2, eImage, Buttons, DefaultButton, Title, FontName, FontSize) = DialogResult.Yes Then
            mod_Functions_SetMFURealTimeClock(Now)
        End If
    End Sub

End Class
End Namespace
