' Builds and queues this module's parameter writes, and sets the form up when it loads and is
' first shown. SendModuleParameters writes a text header first, then opens a checksum span around
' the parameter writes, which are read from the user controls and passed to
' mod_Events_WriteIntoUSBSendBuffer. Field-control and hardware-verification writes follow after
' the span is closed. Load decodes the USI and module numbers from the form name and hands them to
' every user control, then initializes the sub-blocks, registers event handlers and starts the 100
' ms timer. Shown calls each docked control's shown routine and only then sets
' bFormCompletelyLoaded.
Imports ShowMessage

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "   - Properties -"

    ''' <summary>
    ''' The getter ignores the chk_AddConfigurationToParameters checkbox and always reports True to
    ''' callers using the interface.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

#End Region

    ''' <summary>
    ''' A ISendModuleConfiguration interface implementation that sends all parameters relative to this specific module.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters

        ' The header is a set of label:value lines, each ended by vbCr, and the file and PSU names
        ' go through mod_Strings_CheckLenghtAndTrimString with a limit of 50.
        Dim sParameterInformation As String = ""


        '   - File Header -
        '-----------------
        sParameterInformation = "File Name:" & mod_Strings_CheckLenghtAndTrimString(System.IO.Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & vbCr
        sParameterInformation = sParameterInformation & "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & vbCr
        sParameterInformation = sParameterInformation & "Date:" & Format(Now, "dd.MM.yyyy") & vbCr
        sParameterInformation = sParameterInformation & "Time:" & Format(Now, "HH:mm:ss") & vbCr
        sParameterInformation = sParameterInformation & "PCA Version:7.9.8 / 04.09.2026" & vbCr
        ' The header is written before Start_BuildChecksumOverAllWRParameterData is called, so it
        ' lies outside the checksummed span, and mutated vowels are replaced before it is queued.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sParameterInformation))

        '   - Start of Checksum building -
        '---------------------------------
        Start_BuildChecksumOverAllWRParameterData()

        '   - FSP014_CurrentScale -
        '-------------------------
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            ' The first hex byte marks polarity: "00" for unipolar and "80" otherwise, followed by
            ' six hex digits of the maximum positive current. CLng rounds the parsed double half
            ' to even, so 12.5 becomes 12 and 13.5 becomes 14.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "00" & (mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
        Else
            ' Any selection other than "Unipolar" takes this branch, including no selection at
            ' all.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "80" & (mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
        End If

        '   - Actual value / Sensor physical quantities -
        '-------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) & _
                                                                                              mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) & _
                                                                                              mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) & _
                                                                                              mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1))

        '   - Set value / Sensor physical quantities -
        '--------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) & _
                                                                                           mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) & _
                                                                                           mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) & _
                                                                                           mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1))

        '   - USI high speed configuration -
        '----------------------------------------------------------------
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        '   - Switches -
        '--------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", _
                                          mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & _
                                          mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))

        '   - Actual value (DCCT) adjustment factor -
        '-------------------------------------------------------------------------------------------
        If UserControl_MFUPSUData.chk_CopyFactor.Checked = True Then
            ' With the copy box checked, both 8-digit halves come from the same ratio, DCCT10Volts
            ' / ImaxPositive. For example, 10 / 500 gives 0.02 for each half before
            ' CalculateDCCTCorrectionFactorForParameters converts it.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8) & _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        Else
            ' Only the first half differs between the branches: here it comes from the B factor
            ' text box, while the second half is still the DCCT10Volts / ImaxPositive ratio.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ActualValueBFactor.Text)), 8) & _
                                              mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        End If

        '   - MFU Firmware settings -
        '------------------------------------------------------
        '   - Order dependent -
        SendControllerConfTabParameters()
        ' These three writes must stay before StopAndWrite_BuildChecksumOverAllWRParameterData, or
        ' their data would be left out of the checksum.
        SendInternalScopeParameters()
        ' Argument 0 is passed to the function generator's write routine; the FSP name it uses is
        ' set during Load.
        UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        '   - End of Checksum building -
        '-------------------------------
        StopAndWrite_BuildChecksumOverAllWRParameterData()


        ' This bit change comes after the checksum span is closed, so it is not covered by the
        ' checksum.
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked Then
            ' The value 2 is the mask for bit 1, because 2 = 2^1.
            mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)           'Set Bit 1
        Else : mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)       'Clear Bit 1
        End If

        '   - Write Hardware configuration verification parameters -
        '-----------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", _
                                          CalcHWConfigVerification())


    End Sub

    ''' <summary>
    ''' Forwards the write requests raised by the logbook and remote-control user controls, sender
    ''' and arguments unchanged, to the shared send-buffer writer.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub


    ''' <summary>
    ''' The order of steps matters: the module position must be decoded before it is copied into the
    ''' user controls below, and the timer is started only at the end.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The window title becomes the form name, which also carries the position text parsed
        ' next.
        Me.Text = Me.Name
        ' The form always starts in local control mode.
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False
        '   - Module position -
        '---------------------
        If Me.Name.Contains("USI No.:") = True Then
            ' Exactly two characters after the marker are parsed. A name like "... USI No.:03
            ' Module No.:12" gives USI 3 and module 12, while a non-numeric pair makes
            ' Convert.ToInt32 throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' Only "USI No.:" is checked before this line, so the name must also contain "Module
            ' No.:" followed by two digits.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure the position fields are left as they were, and loading continues with
            ' those values.
            ShowMsg("Form name decoding failed. [MFU_SE]", 1)
        End If


        '   - "SetValue" calc. block -
        '----------------------------
        For Each Ctrl As Control In Me.Controls
            ' The search goes only three levels deep (TabControl, then TabPage, then TextBox), so
            ' controller set-value boxes nested inside panels or user controls are not reset.
            If TypeOf Ctrl Is TabControl Then
                For Each Ctrl2 As Control In Ctrl.Controls
                    If TypeOf Ctrl2 Is TabPage Then
                        For Each Ctrl3 As Control In Ctrl2.Controls
                            If TypeOf Ctrl3 Is TextBox Then
                                ' InStr returns the match position, and any non-zero position
                                ' converts to True, so any name containing the text matches; each
                                ' match is set to "0.00".
                                If InStr(Ctrl3.Name, "tbo_ControllerSetValue") Then
                                    Ctrl3.Text = Format(0, "0.00")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        '   - INIcontrols High speed config. -
        '---------------------------------------
        USIHighSpeedConfiguration_Init()

        ' Each user control receives the decoded USI and module numbers through its parent
        ' properties.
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
        ' The FSP name assigned here is the one the function generator uses when
        ' SendModuleParameters calls f_WriteConfigurationIntoMFU.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr

        '   - DataLogger Init -
        '----------------------
        DataLogger_Init()

        '   - INI DAC - Offset and Gain settings -
        '-----------------------------------------
        mod_Functions_InitDACOffsetGainSettings(Me)

        '   - Controller configuration init minimum -
        '----------------------------------------------
        ControllerConfig_ExpertModeCheck()
        ' The expert-mode check runs before the controller controls are initialized.
        ControllerConfiguration_InitControls()

        '   - INI Live Mode flags -
        '-------------------------------
        chk_ControllerLiveView.Checked = False
        ' CheckedChanged fires only when the value actually changes, so the handler is called
        ' explicitly here; this makes the live-view setup run even when the box was already
        ' unchecked.
        chk_ControllerLiveView_CheckedChanged()
        chk_EnvironmentLiveView.Checked = False
        chk_EnvironmentLiveView_CheckedChanged()

        ' Resets the timer extension counter before the timer is enabled below.
        iTimerExtensionCounter = 0

        chk_AddConfigurationToParameters.Checked = True
        ' The checkbox is set and its handler is called explicitly for the same reason as the
        ' live-view boxes.
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' The main form's three write buttons become usable once this module form has loaded.
        frm_Main.btn_WriteToRAM.Enabled = True
        frm_Main.btn_WriteToFlash.Enabled = True
        frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True

        ' The handlers are subscribed before the timer starts, so timer work and data-logger
        ' requests meet a fully wired form.
        AddHandlers()

        ' Enabling the timer is the last step of Load, after position, controls and handlers are
        ' all set.
        Timer100ms.Enabled = True
    End Sub

    ''' <summary>
    ''' Subscribes to two module-wide events and to the common handlers through _handler;
    ''' RemoveHandlers must stay an exact mirror of these calls.
    ''' </summary>
    Private Sub AddHandlers()

        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated

        mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub
    ''' <summary>
    ''' Each RemoveHandler names the same method and event as its AddHandler, which is required for
    ''' the delegate to be matched and detached.
    ''' </summary>
    Private Sub RemoveHandlers()

        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
        mod_Functions_RemoveCommonHandlers(Me, _handler)

    End Sub

    ''' <summary>
    ''' Runs on the form's Shown event, after Load, and calls the shown routine of each docked user
    ''' control.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown

        '   - To show usercontrols which are docked -
        '--------------------------------------------
        UserControl_MFUintScope.uc_MFUintScope_Shown()
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()
        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()
        UserControl_MFULogbook.uc_Logbook_Shown()
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()
        UserControl_DataLogger.uc_DataLogger_Shown()

        ' Set only after all eight user-control shown routines have returned.
        bFormCompletelyLoaded = True


    End Sub

End Class
End Namespace
