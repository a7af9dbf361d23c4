' Runs the form-level side of one module's configuration. On load it reads the module's USI and
' module numbers from the form name and hands them to every embedded user control. It then resets
' the controls and live views, enables the main form's write buttons, registers event handlers and
' starts the 100 ms timer. Sending parameters queues "WR" records into the USB send buffer in a
' fixed order: an information string first, then the checksummed block of PSU, multiplexer, DCCT,
' controller, scope and function generator settings, then the peripheral bit and the hardware
' verification record. The Shown handler lets each user control run its own startup before
' bFormCompletelyLoaded is set.
Imports ShowMessage.ShowMessage
Imports System.IO
Imports iTextSharp.text.pdf
Imports ZedGraph
Imports System.ComponentModel
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Returns a constant True whatever the state of the chk_AddConfigurationToParameters checkbox,
    ''' which the load handler also sets checked.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim frm As Form = Nothing
        Dim sParameterInformation As String = ""

        ' Builds a carriage-return-separated text block: the file name and PSU name are each
        ' limited to 50 by mod_Strings_CheckLenghtAndTrimString, and date and time come from the
        ' current clock.
        sParameterInformation = "File Name:" & mod_Strings_CheckLenghtAndTrimString(Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & vbCr
        sParameterInformation = sParameterInformation & "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & vbCr
        sParameterInformation = sParameterInformation & "Date:" & Format(Now, "dd.MM.yyyy") & vbCr
        sParameterInformation = sParameterInformation & "Time:" & Format(Now, "HH:mm:ss") & vbCr
        sParameterInformation = sParameterInformation & "PCA Version:7.9.8 / 04.09.2026" & vbCr

        ' Mutated vowels are replaced before queuing, and this record goes out before the checksum
        ' starts, so it is not covered by it.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sParameterInformation))

        ' Every WR record queued from here until StopAndWrite_BuildChecksumOverAllWRParameterData
        ' is included in the checksum, so new parameter records belong between the two calls.
        Start_BuildChecksumOverAllWRParameterData()


        ' The leading byte is a polarity flag, "00" for unipolar and "80" otherwise, followed by
        ' six hex digits of ImaxPositive converted with CLng, so "99.6" becomes 100.
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        End If

        ' Packs four combo selections into one value with one hex digit each, ordered D, C, B, A
        ' so channel A is the lowest digit. mod_Functions_CheckSmallerZero is applied to each
        ' SelectedIndex, which is -1 when nothing is selected.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities",
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) &
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) &
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) &
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1))

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP039_SETValuePhysicalQuantities",
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) &
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) &
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) &
            mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1))

        ' The high-speed user control queues its own records here, inside the checksum range.
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        '-------------------------------------------------------------------------
        ' (7) front Lemo Multiplexer
        '-------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))
        '-------------------------------------------------------------------------
        ' (13) factor of DCCT signal
        ' --------------------------------------------------------------------------------
        If UserControl_MFUPSUData.chk_CopyFactor.Checked = True Then
            ' With chk_CopyFactor set, both eight-digit halves carry the same factor, DCCT10Volts
            ' divided by ImaxPositive. For example, 600 and 500 give 1.2 before
            ' CalculateDCCTCorrectionFactorForParameters converts it.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8) &
                      mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        Else
            ' Otherwise the first half comes from the ActualValueBFactor text, and only the second
            ' half uses the DCCT/Imax ratio.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP107_DCCT_AdjusmentFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ActualValueBFactor.Text)), 8) &
                          mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 8))
        End If

        ' Controller tab and internal scope settings are queued next, still within the checksum.
        SendControllerConfTabParameters()
        SendInternalScopeParameters()

        '----------------------------------------------------------------------------------------------
        ' (24) internFunctionGenerator                [1E]
        '----------------------------------------------------------------------------------------------
        UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        ' Closes the checksum range and writes the checksum; the records queued after this point
        ' are not covered.
        StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' Bit 2 of FSP013 mirrors the field-controlled checkbox and is set or cleared explicitly
        ' in both branches.
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked = True Then
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If

        ' The hardware verification record from CalcHWConfigVerification is queued last.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification())
    End Sub

    ''' <summary>
    ''' Passes send-buffer requests from the logbook and remote-control user controls to the shared
    ''' send buffer unchanged, with the originating control as sender.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(sender As Object, e As USICommunication) Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

    Private Sub LoadThisForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim c As Control
        Dim oTabPage As Control

        Me.Text = Me.Name

        ' Each load of this form starts in local control mode.
        ProjectWideVariables.bMFU_Remote_nLocal_Control = False

        ' Decode the Name of the Form:
        If Me.Name.Contains("USI No.:") Then
            ' Takes exactly two characters after each marker, so "USI No.:03 ... Module No.:12"
            ' gives USI 3 and module 12. Only the USI marker is tested before both are parsed. On
            ' failure only a warning is shown, and the position is left unchanged here.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMsg("Form name decoding failed. [MFU_SE]", ShowMessage.ShowMsgImage.Warning)
        End If

        ' Searches only one level deep. Text boxes named with "tbo_ControllerSetValue" that sit
        ' directly on a tab page of a top-level TabControl get "0.00"; controls inside nested
        ' containers are not reached.
        For Each c In Me.Controls
            If TypeOf (c) Is TabControl Then
                For Each oTabPage In c.Controls
                    If TypeOf (oTabPage) Is TabPage Then
                        For Each y As Control In oTabPage.Controls
                            If TypeOf (y) Is TextBox Then
                                If InStr(y.Name, "tbo_ControllerSetValue") Then
                                    y.Text = Format(0, "0.00")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        USIHighSpeedConfiguration_Init()

        ' Every embedded user control receives the decoded USI and module numbers, so these
        ' assignments must follow the name decoding above.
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
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr


        DataLogger_Init()

        ' Initialize all Offsets and Gains to default!
        mod_Functions_InitDACOffsetGainSettings(Me)

        ControllerConfig_ExpertModeCheck()

        ControllerConfiguration_InitControls()

        ' Setting Checked to False and calling the handler directly applies the off state even
        ' when Checked was already False, in which case CheckedChanged would not fire.
        chk_ControllerLiveView.Checked = False
        chk_ControllerLiveView_CheckedChanged()

        chk_EnvironmentLiveView.Checked = False
        chk_EnvironmentLiveView_CheckedChanged()

        iTimerExtensionCounter = 0

        ' Same pattern: the handler is called directly so the checked state takes effect even if
        ' the value did not change.
        chk_AddConfigurationToParameters.Checked = True
        chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' Enables the main form's write buttons once this module form has loaded.
        My.Forms.frm_Main.btn_WriteToRAM.Enabled = True
        My.Forms.frm_Main.btn_WriteToFlash.Enabled = True
        My.Forms.frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True

        ' Handlers are attached only after all controls are initialised, so shared events cannot
        ' reach a half-built form.
        AddHandlers()

        ' The timer is started as the final step of loading.
        Timer100ms.Enabled = True

    End Sub

    Private Sub AddHandlers()

        ' Subscribes to data logger fetch requests and to combo-box update notices.
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated

        ' RemoveHandlers detaches these same delegates and the same _handler, so the two methods
        ' must stay in step or handlers will remain attached.
        mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub

    Private Sub RemoveHandlers()

        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated

        mod_Functions_RemoveCommonHandlers(Me, _handler)

    End Sub
    ''' <summary>
    ''' Runs when the form is first displayed. Each user control's Shown routine is called in turn,
    ''' and bFormCompletelyLoaded becomes True only after all of them return.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown

        'MFUintScope
        UserControl_MFUintScope.uc_MFUintScope_Shown()

        'MFUScope
        UserControl_MFUUSIHighSpeedConfiguration.uc_MFUUSIHighSpeedConfiguration_Shown()

        'intFunctionGenerator
        UserControl_intFunctionGenerator.uc_intFunctionGenerator_Shown()

        'RemoteControl
        UserControl_MFURemoteControl.uc_RemoteControl_Shown()

        UserControl_MFUConfigurationDiagnosis.uc_MFUConfigurationDiagnosis_Shown()

        'Logbook
        UserControl_MFULogbook.uc_Logbook_Shown()

        'PSU Data
        UserControl_MFUPSUData.uc_MFUPSUData_Shown()

        'DataLogger
        UserControl_DataLogger.uc_DataLogger_Shown()

        bFormCompletelyLoaded = True

    End Sub

End Class
End Namespace
