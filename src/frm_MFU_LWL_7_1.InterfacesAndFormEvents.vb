' Configures one MFU module window and sends its configuration to the module. SendModuleParameters
' reads the user controls and queues WR commands in a fixed order through
' mod_Events_WriteIntoUSBSendBuffer; only the commands between
' Start_BuildChecksumOverAllWRParameterData and StopAndWrite_BuildChecksumOverAllWRParameterData
' count toward the checksum. Load reads the USI and module numbers from the form name, passes them
' to the embedded user controls, runs the subsystem Init routines and subscribes to module-wide
' events. Shown then notifies each control and sets bFormCompletelyLoaded. A user close only
' minimizes the form unless FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set, and only then
' are the handlers removed.
Imports System.IO
Imports ACU_Controls
Imports ACU_Controls.UserControl_MathRelatedTextBox

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

	''' <summary>
	''' Returns True in every case, whatever the state of the chk_AddConfigurationToParameters
	''' checkbox on the form.
	''' </summary>
	Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
		Get
			Return True
		End Get
	End Property

	''' <summary>
	''' Queues the commands in a fixed order: the information string, then the checksummed block,
	''' then FSP013 and FSP243. In the shown code bSendParametersToFlash only decides whether the
	''' function-generator notice appears. FSP029 and FSP039 each pack four combo indices into one
	''' hex digit apiece, D first and A last. mod_Functions_CheckSmallerZero is applied to each
	''' index before it is packed.
	''' </summary>
	Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
		Dim sFSP004 As String = ""

		' Mux index 7 means the function generator feeds the set value, as the message says; the
		' notice is informational and sending continues.
		If bSendParametersToFlash And MuxControlSetValue1.piMuxSelectedIndex = 7 Then
            ShowMessage.ShowMessage.ShowMsg("The set value of 1 controller is fed by the function generator.", ShowMessage.ShowMsgImage.Information, "Send MFU parameters", "Microsoft Sans Serif", 8)
        End If

		'FSP004------------------------------------
		sFSP004 = "File Name:" & mod_Strings_CheckLenghtAndTrimString(IO.Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & vbCr
		' Each text field is cut to at most 50 characters, and every field ends with vbCr.
		sFSP004 = sFSP004 & "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & vbCr
		' Date and time are stamped at send time, as day.month.year and as a 24-hour clock.
		sFSP004 = sFSP004 & "Date:" & DateTime.Now.ToString("dd.MM.yyyy") & vbCr
		sFSP004 = sFSP004 & "Time:" & DateTime.Now.ToString("HH:mm:ss") & vbCr
        sFSP004 &= "PCA Version:7.9.8 / 04.09.2026" & vbCr

		' The string passes through mod_Strings_ReplaceMutatedVowels before it is queued. It is
		' queued before the checksum starts, so it is not part of the checksum.
		mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sFSP004)))
		'<---------------- FSP004 ends here

		Start_BuildChecksumOverAllWRParameterData()

		'FSP014_CurrentScale
		'MSB.Bit7 (0=Unipolar; 7=Bipolar DCCT); 
		'MSB.Bit6...5 (0=1scale; 3=4scale (For UPF1 not needed as this PSU has no bipolar PSUs)); 
		'MSB.Bit4...0 (not used jet); 
		'Current per scale in mA (32 Bit)
		If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
			' The two-digit prefix is the MSB from the comment above, and the six hex digits fill
			' the remaining three bytes with ImaxPositive in mA, giving the 32-bit value. A
			' Unipolar selection gets prefix 00.
			mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP014_CurrentScale", "00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
		Else
			' Any other selection, including none, gets prefix 80, which sets bit 7 (bipolar).
			mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP014_CurrentScale", "80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6)))
		End If

		'FSP029_ActualValuePhysicalQuantities
		mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) & _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) & _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) & _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1)))

		'FSP039_SETValuePhysicalQuantities
		mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) & _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) & _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) & _
		   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1)))
		'MPS
		SendFSP063_MPSConfiguration()

        '--------------------------------------------------
        'FSP030_MFUHighSpeedConfiguration - USI High speed configuration
        '--------------------------------------------------
        UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

		'------------------------
        'FSP065_FrontLemo_Multiplexer
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_FrontLemoMultiplexer", _
                                                           mod_Convert_LongToHexString(CLng(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex), 2) & _
                                                           mod_Convert_LongToHexString(CLng(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex), 2)))

		' Runs inside the checksum window. It is always called with False, whatever
		' bSendParametersToFlash is.
		SendControllerConfTabParameters(False)
        
        '-----------------------------------------------------------------------------------------------------
        'FSP052_SerialCom_TM Configuration - gemäss 192-020-04E
        UserControl_SerialCom_4x.f_WriteSerialComSettings_IntoMFU()

        ' Also inside the checksum window, so the scope settings count toward the checksum.
        SendInternalScopeParameters()

        'Send DAC Configuration
        UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        'Build the checksum over the FSP's transmitted during the last configuration.
        StopAndWrite_BuildChecksumOverAllWRParameterData()

        'FSP013_MFUOperationConditionAndPeripheralConfiguration
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked = True Then
            ' Sets bit 2 of FSP013_PeripheralConfig when the PSU is field controlled. This command
            ' comes after StopAndWrite, so it is outside the checksum.
            mod_General_FSP_BitManipulation(Nothing, Nothing, "FSP013_PeripheralConfig", 2, True)
        Else
            ' The bit is cleared otherwise, so every send writes this bit explicitly.
            mod_General_FSP_BitManipulation(Nothing, Nothing, "FSP013_PeripheralConfig", 2, False)
        End If

		' The last command in the sequence carries the value returned by CalcHWConfigVerification.
		mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification()))


	End Sub

#Region "Recept the Event evt_WriteIntoUSBSendBuffer from a user control and pass it to the main form"
    ''' <summary>
    ''' Forwards the send-buffer requests of four user controls. The originating control is passed
    ''' on as sender, whereas SendModuleParameters passes Me.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As [Object], ByVal e As USICommunication) _
    Handles UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, _
    UserControl_MFUintScope_4ch.evt_WriteIntoUSBSendBuffer, _
    UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer, _
    UserControl_SerialCom_4x.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub
#End Region

	Private Sub LoadThisForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Dim ctrlOnForm As Control
		Dim ctrlTabControl As Control
		Dim ctrlTabPage As Control

		' The form name holds the USI and module numbers that are decoded below, so it doubles as
		' the window title.
		Me.Text = Me.Name

		'---------------------------------------------------------------------
		 ProjectWideVariables.bMFU_Remote_nLocal_Control = False

		If Me.Name.Contains("USI No.:") = True Then
			' Reads exactly two characters after each label. For example, "USI No.:03 ... Module
			' No.:12" gives 3 and 12. Only the USI label is checked before decoding.
			strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
			strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))

		Else
			' On failure only a message is shown; strctModulePosition keeps its previous values
			' and loading continues.
			ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [MFU_SE]", ShowMessage.ShowMsgImage.Information)
		End If

		' Reaches only text boxes placed directly on tab pages of top-level tab controls; deeper
		' nesting is not searched. Matching boxes are reset to zero, formatted with the current
		' culture's decimal separator.
		For Each ctrlOnForm In Me.Controls
			If TypeOf ctrlOnForm Is TabControl Then
				For Each ctrlTabControl In ctrlOnForm.Controls
					If TypeOf ctrlTabControl Is TabPage Then
						For Each ctrlTabPage In ctrlTabControl.Controls
                            If TypeOf ctrlTabPage Is TextBox Then
                                If ctrlTabPage.Name.Contains("tbo_ControllerSetValue") = True Then
                                    ctrlTabPage.Text = (0).ToString("0.00")
                                End If
                            End If
						Next
					End If
				Next
			End If
		Next

        ' These assignments come after the name decoding, so every control receives the parsed USI
        ' and module numbers.
        UserControl_MFUPSUData.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUPSUData.piParentModuleNr = strctModulePosition.iModuleNr
        USIHighSpeedConfiguration_Init()
        SerialCom_Init()

        '--------------------------------------------
        'Pass the number of USI & Module from this form to UserControl_MFUintScope_4ch.ascx
        UserControl_MFUintScope_4ch.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUintScope_4ch.piParentModuleNr = strctModulePosition.iModuleNr
        ' The scope gets the tab name and the four DAC mux control names as strings, not as
        ' control references.
        UserControl_MFUintScope_4ch.psParentTabNameDACMuxSelection = Me.TabControllerConfiguration.Name
        'Pass the name of the multiplexer DAC1 - DAC3 to the UserControl_MFUintScope_4ch.ascx
        UserControl_MFUintScope_4ch.psMuxControName_lDAC1 = "MuxControlDAC1"
        UserControl_MFUintScope_4ch.psMuxControName_lDAC2 = "MuxControlDAC2"
        UserControl_MFUintScope_4ch.psMuxControName_lDAC3 = "MuxControlDAC3"
        UserControl_MFUintScope_4ch.psMuxControName_lDAC4 = "MuxControlDAC4"


        '--------------------------------------------------
		'Pass the number of USI & Module from this form to uc_MFU_intFunctionGenerator.ascx
		UserControl_intFunctionGenerator.piParentUSINr = strctModulePosition.iUSINr
		UserControl_intFunctionGenerator.piParentModuleNr = strctModulePosition.iModuleNr
        ' FSP key the function generator uses for its writes.
        UserControl_intFunctionGenerator.psFSPxxx_intFunctionGenerator = "FSP120_intFunctionGenerator"

        UserControl_MFURemoteControl.piParentUSINr = strctModulePosition.iUSINr
		UserControl_MFURemoteControl.piParentModuleNr = strctModulePosition.iModuleNr
		UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C1_Text = "Slope limiter C1 enable"
		' Shows and labels the C2 slope limiter and hides both current-equal labels for this
		' module.
		UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Visible = True
        UserControl_MFURemoteControl.plbl_RemoteControl_SlopeLimiterEnable_C2_Text = "Slope limiter C2 enable"

        UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqual_Visible = False
		UserControl_MFURemoteControl.plbl_RemoteControl_CurrentEqualSwitchOut_Visible = False

        UserControl_MFULogbook.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFULogbook.piParentModuleNr = strctModulePosition.iModuleNr

        UserControl_MFUConfigurationDiagnosis.piParentUSINr = strctModulePosition.iUSINr
		UserControl_MFUConfigurationDiagnosis.piParentModuleNr = strctModulePosition.iModuleNr

		DataLogger_Init()

		'Put the GUI into a default position
		mod_Functions_InitDACOffsetGainSettings(Me)

		ControllerConfiguration_Init()

        MPS_Init()

		' Setting Checked alone raises CheckedChanged only when the value actually changes.
		' Calling each handler directly makes its off-state code run even if the box was already
		' False.
		chk_ControllerLiveView.Checked = False
		chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, System.EventArgs.Empty)
		chk_EnvironmentLiveView.Checked = False
		chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, System.EventArgs.Empty)
		chk_MPSLiveView.Checked = False
		chk_MPSLiveView_CheckedChanged(chk_MPSLiveView, System.EventArgs.Empty)

		' Counter is reset before TimerXXXms is started at the end of Load.
		iTimerExtensionCounter = 0

		chk_AddConfigurationToParameters.Checked = True
		' Same pattern as the live-view boxes; the handler runs even if the box was already
		' checked.
		chk_AddConfigurationToParameters_CheckedChanged(chk_AddConfigurationToParameters, Nothing)

        ' Enables the main form's write buttons once this module form is loaded.
        frm_Main.btn_WriteToRAM.Enabled = True
        frm_Main.btn_WriteToFlash.Enabled = True
        frm_Main.btn_WR_IntTxt_ToFlash.Enabled = True


        ' Sets the degaussing comparator's name, expanded width and threshold captions.
        With DegaussTreshholdComparatorControl
            .psControlName = "Degaussing"
            .piControlSizeWidthWhenControlExpanded = 270
            .psComparatorOnThresholdLabelText = "Deactivate when set value is more than"
            .psComparatorOffThresholdLabelText = "Activate when set value is less than"
        End With

        '---------------------------------------------------------------------
        AddHandlers()

        ' The timer starts last, after all initialisation and handler subscription.
        TimerXXXms.Enabled = True

    End Sub

    ''' <summary>
    ''' Subscribes to events of the mod_Events module. Because those events are shared, they keep a
    ''' reference to this form until RemoveHandlers runs, so the two methods must stay paired.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
		AddHandler mod_Events.evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
		mod_Functions_AddCommonHandlers(Me, _handler)

	End Sub

	''' <summary>
	''' AddressOf must name the same methods as in AddHandlers for the removal to match. It is
	''' called only on a real close.
	''' </summary>
	Private Sub RemoveHandlers()
		RemoveHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
		RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
		RemoveHandler mod_Events.evt_modEvents_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes, AddressOf TabControl_GotFocus_Me_Activated
		mod_Functions_RemoveCommonHandlers(Me, _handler)

	End Sub

    ''' <summary>
    ''' Runs after Load. bFormCompletelyLoaded becomes True only after every control's Shown method
    ''' has returned.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown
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

	Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' Only UserClosing has any action; the other close reasons fall through and do nothing.
		Select Case e.CloseReason
			Case CloseReason.ApplicationExitCall
			Case CloseReason.TaskManagerClosing
			Case CloseReason.UserClosing
				'X has been clicked on the form
				'Minimize the form or close it?
				If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
					' Cancelling keeps the form and its subscriptions alive, and the form is only
					' minimized.
					e.Cancel = True
					Me.WindowState = FormWindowState.Minimized
				Else
                    RemoveHandlers()
                End If
                ' The flag is reset after each user close, so the next click on X minimizes again
                ' unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

			Case CloseReason.WindowsShutDown
		End Select
	End Sub

	''' <summary>
	''' Runs on TabControl focus and on form activation, and is also subscribed in AddHandlers; each
	''' time it refills the USI-to-system mux combo boxes from lstSpecFunc.
	''' </summary>
	Private Sub TabControl_GotFocus_Me_Activated(sender As Object, e As EventArgs) Handles TabControl.GotFocus, Me.Activated
		UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, True, lstSpecFunc)

	End Sub

End Class
End Namespace
