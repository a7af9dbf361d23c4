' This form sends an MFU module's parameters to the device and manages the form's lifecycle.
' SendModuleParameters writes an info string, then a run of "WR" requests to the shared USB send
' buffer between a checksum start and a checksum stop, and then two more writes after the stop.
' Load reads the USI and module numbers from the form name, passes them to every embedded user
' control, runs the init routines, stops the live views and enables the main form's write buttons.
' It then subscribes to module events and starts the timer. A user close only minimizes the form
' unless the global close flag is set.
Imports System.IO
Imports System.Convert
Imports System.Math

Imports Power_Config_Advanced.mod_General
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_ChecksumTools
Imports Power_Config_Advanced.frm_Main
Imports Power_Config_Advanced.mod_Constants


Imports Power_Config_Advanced.mod_MathAndConversion
Imports Power_Config_Advanced.mod_Convert

Imports ACU_Controls
Imports ACU_Controls.uc_MuxControlNamespace
Imports ACU_Controls.uc_ControlViewModelNamespace
Imports System.ComponentModel

Imports ACU_Controls.modValidationControl
Imports ACU_Controls.modGlobalObjects

Imports ShowMessage.ShowMessage



Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters, ISendModuleConfiguration





    ''' <summary>
    ''' Returns True whatever the state of chk_AddConfigurationToParameters, so anything querying
    ''' the interface always sees this form's configuration as included.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' One handler serves the write events of four user controls and passes each request, with the
    ''' original control as sender, unchanged to the common buffer writer.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer, UserControl_MFUintScope_4ch.evt_WriteIntoUSBSendBuffer, UserControl_SerialCom_4x.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

    ''' <summary>
    ''' bSendParametersToFlash only decides whether the warning below is shown; the sequence of
    ''' writes is the same either way.
    ''' </summary>
    Friend Sub SendModuleParameters(bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters

        Dim sFileInfoString As String = ""

        ' The warning only informs the user: sending continues after the message box.
        If bSendParametersToFlash = True And MuxControlSetValue1.piMuxSelectedIndex = 7 Then
            ShowMsg("The set value of 1 controller is fed by the function generator.",
                    ShowMessage.ShowMsgImage.Warning_Triangle,
                    "Send MFU parameters",
                    "Microsoft Sans Serif",
                    8)
        End If

        ' Writing file info to USI
        sFileInfoString = "File Name:" & mod_Strings_CheckLenghtAndTrimString(Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & vbCr
        ' Each field is cut with a limit of 50 and ends with vbCr, so the device receives one
        ' carriage-return-separated block of labelled lines.
        sFileInfoString = sFileInfoString & "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & vbCr
        sFileInfoString = sFileInfoString & "Date:" & Date.Now.ToString("dd.MM.yyyy") & vbCr
        sFileInfoString = sFileInfoString & "Time:" & Date.Now.ToString("HH:mm:ss") & vbCr
        sFileInfoString = sFileInfoString & "PCA Version:7.9.8 / 04.09.2026" & vbCr

        ' The info string is written before the checksum bracket opens on the next line, and its
        ' mutated vowels are replaced first.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sFileInfoString)))

        ' Every write from here up to StopAndWrite_BuildChecksumOverAllWRParameterData falls
        ' inside the checksum bracket, so new parameter writes belong between these two calls.
        Start_BuildChecksumOverAllWRParameterData()

        ' FSP014 is a two-hex-digit prefix plus Imax as six hex digits. For example, an Imax of
        ' 100 becomes hex 64, sent with prefix "00" when unipolar and "80" otherwise.
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP014_CurrentScale", "00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
        Else
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP014_CurrentScale", "80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
        End If

        'ActualValuePhysicalQuantities -> values determined with combobox.selectedindex
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1)))
        'SetValuePhysicalQuantities -> values determined with combobox.selectedindex
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1)))

        'send mps configuration
        SendFSP063_MPSConfiguration()

        'USI high speed configuration
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        ' OUT2's index is written first, so it forms the high byte. With OUT1 = 3 and OUT2 = 1 the
        ' value is "0103".
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_FrontLemoMultiplexer", mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2)))

        'Send configuration parameters of mfucontroller
        SendControllerConfTabParameters(False)

        ' The serial, scope and function-generator subsystems each write their own parameters
        ' here, so their writes also fall inside the checksum bracket.
        UserControl_SerialCom_4x.f_WriteSerialComSettings_IntoMFU()

        SendInternalScopeParameters()

        UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)


        ' Closes the checksum bracket; the FSP013 bit and FSP243 writes below are not included in
        ' it.
        StopAndWrite_BuildChecksumOverAllWRParameterData()
        ' Write PSU is field controlled into flash. Not possible via RAM because setting will come to late.
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked = True Then
            ' Both branches write bit 2 of FSP013, so the device always mirrors the current
            ' checkbox state, whether it is checked or cleared.
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If

        'for comparison between MFU Parameterliste and hw configuration
        mod_Events_WriteIntoUSBSendBuffer(Me, _
                                          New USICommunication("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification()))
    End Sub

#Region "Form"

    ''' <summary>
    ''' The order matters: the module position is decoded first because most of the later steps copy
    ''' iUSINr and iModuleNr into the user controls.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Initialize the form text. It will serve later as identifier.
        Me.Text = Me.Name
        ' RemoteControl locking?
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False ' False means locked!

        'Update variables that are stored as text (USI No. and Module No.). Use mostly numeric variables!
        If Me.Name.Contains("USI No.:") Then
            ' Exactly two characters after each marker are converted. A name containing "USI
            ' No.:03" and "Module No.:12" yields 3 and 12.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure the position fields are left untouched and loading continues.
            ShowMsg("Form name decoding failed. [MFU_SE]", ShowMessage.ShowMsgImage.Warning_Triangle)
        End If

        'Reset set value textboxes trimmed with 0. Do not touch set value slider.
        For Each ctrl As Control In Me.Controls
            ' Only tab pages directly inside top-level TabControls are searched. Each text box
            ' there whose name contains tbo_ControllerSetValue is set to zero, formatted with two
            ' decimals in the current culture.
            If TypeOf (ctrl) Is TabControl Then
                For Each tabPageCtrl As Control In ctrl.Controls
                    If TypeOf (tabPageCtrl) Is TabPage Then
                        For Each TextBoxInsideTabPage As Control In tabPageCtrl.Controls
                            If TypeOf (TextBoxInsideTabPage) Is TextBox Then
                                If TextBoxInsideTabPage.Name.Contains("tbo_ControllerSetValue") Then
                                    TextBoxInsideTabPage.Text = CDbl(0).ToString("0.00")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        'PSU data
        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr

        USIHighSpeedConfiguration_Init()

        SerialCom_Init()

        'internal scope
        UserControl_MFUintScope_4ch.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUintScope_4ch.piParentModuleNr = strctModulePosition.iModuleNr
        ' The scope is given the tab name and the mux control names, which it can use to reach the
        ' DAC mux controls by name.
        UserControl_MFUintScope_4ch.psParentTabNameDACMuxSelection = TabControllerConfiguration.Name
        UserControl_MFUintScope_4ch.psMuxControName_lDAC1 = "MuxControlDAC1"
        UserControl_MFUintScope_4ch.psMuxControName_lDAC2 = "MuxControlDAC2"
        UserControl_MFUintScope_4ch.psMuxControName_lDAC3 = "MuxControlDAC3"
        UserControl_MFUintScope_4ch.psMuxControName_lDAC4 = "MuxControlDAC4"

        'int function generator
        UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
        UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        ' Tells the function generator control which FSP parameter name to use for its
        ' configuration.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFURemoteControl.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFURemoteControl.piParentModuleNr = strctModulePosition.iModuleNr
        ' Labels the remote control for two slope limiters and hides both current-equal labels.
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = False
        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = False

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        'Configuration/Diagnose TAB
        UserControl_MFUConfigurationDiagnosis.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUConfigurationDiagnosis.piParentModuleNr = strctModulePosition.iModuleNr


        ' The init routines run after every control has its parent position.
        DataLogger_Init()

        'Use the latest offset and gain settings
        mod_Functions_InitDACOffsetGainSettings(Me)

        ControllerConfiguration_Init()
        MPS_Init()

        'stop live displayed data
        chk_ControllerLiveView.Checked = False
        ' CheckedChanged does not fire when the value is already False, so the handler is called
        ' directly to make sure the stop logic always runs.
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, System.EventArgs.Empty)
        'Environment
        chk_EnvironmentLiveView.Checked = False
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, System.EventArgs.Empty)
        'MPS
        chk_MPSLiveView.Checked = False
        chk_MPSLiveView_CheckedChanged(chk_MPSLiveView, System.EventArgs.Empty)

        'set timer extension reset
        iTimerExtensionCounter = 0

        'add configuration to parameter selection
        chk_AddConfigurationToParameters.Checked = True
        ' Called directly for the same reason, here with Nothing as the event argument.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' Opening a module form enables the main form's RAM and flash write buttons.
        With My.Forms.frm_Main
            .btn_WriteToRAM.Enabled = True
            .btn_WriteToFlash.Enabled = True
            .btn_WR_IntTxt_ToFlash.Enabled = True
        End With

        ' Sets up the degauss comparator's title, its width when expanded (270) and its two
        ' threshold labels.
        DegaussTreshholdComparatorControl.psControlName = "Degaussing"
        DegaussTreshholdComparatorControl.piControlSizeWidthWhenControlExpanded = 270
        DegaussTreshholdComparatorControl.psComparatorOnThresholdLabelText = "Deactivate when set value is more than"
        DegaussTreshholdComparatorControl.psComparatorOffThresholdLabelText = "Activate when set value is less than"

        ' The subscriptions are added only after all initialization, so forwarded module events
        ' reach a fully set up form.
        AddHandlers()

        ' The timer is started last, once all state is initialized.
        TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' The three module-level subscriptions plus the common set must match RemoveHandlers one for
    ''' one. Otherwise a closed form would stay subscribed and still receive events.
    ''' </summary>
    Private Sub AddHandlers()

        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        mod_Functions_AddCommonHandlers(Me, _handler)


    End Sub

    ''' <summary>
    ''' Called only when the form is really closed, never when it is merely minimized.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' bFormCompletelyLoaded becomes True only after every embedded user control has run its Shown
    ''' routine.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        UserControl_MFUintScope_4ch.uc_MFUintScope_4ch_Shown()
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()
        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()
        UserControl_MFULogbook.uc_Logbook_Shown()
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()
        UserControl_SerialCom_4x.uc_SerialCom_4x_Shown()
        bFormCompletelyLoaded = True

    End Sub

    ''' <summary>
    ''' Only a user close has any effect here; the other listed reasons close the form with no
    ''' action in this handler.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' Do not really close the Form
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling keeps the form and its state alive, and the form is minimized
                    ' instead.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so the next close minimizes again
                ' unless the flag is set once more.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Also runs on the setup form's module event subscribed in AddHandlers, so the USI-to-system
    ''' combo boxes are refreshed on tab focus, on form activation and on that event.
    ''' </summary>
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabControl.GotFocus, Me.Activated

        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, True, Nothing)

    End Sub
End Class
End Namespace
