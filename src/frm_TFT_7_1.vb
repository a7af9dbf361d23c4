' Shows live supply voltages and status and diagnostic bits for one module, and forwards DAC gain
' and offset values received from another form to that module. Load reads the module position from
' the form's name, resets the live-view labels, subscribes to two module-wide events and starts
' the timer. On each tick, if the device and form are in a usable state, the timer queues RD
' requests for the data on the selected tab. Responses return through
' evt_modEvents_ForwardReadFSPData, which is filtered by position and drawn into labels. DAC
' values arrive through another event, are kept in eight string fields, and are packed into one
' FSP065 write, either at once or later through SendModuleParameters.
Option Strict On
Option Explicit On
Option Infer On

Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Interfaces
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables
Imports System.Runtime.InteropServices 'needed for gettaciveform API call


Namespace Power_Config_Advanced
''' <summary>
''' When the user closes the form it is normally only minimized, so its event subscriptions and
''' stored DAC values stay alive until a real close removes the handlers.
''' </summary>
Friend Class frm_TFT_7_1
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Becomes True in the Shown handler, after Load has already run.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' Filled in Load from the form name. It addresses every RD and WR request this form queues and
    ''' is compared with each incoming response, so responses for other modules are ignored. If the
    ''' name holds no "USI No.:" it keeps its default values.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Limits for the three digital supply readings. Each max and min pair is passed with the coral
    ''' and green colours to mod_Functions_CheckValueSetColor, which picks the label's back colour.
    ''' For example, the 3.3 V rail uses 3.5 as max and 3.1 as min.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private dLEMO_X4_ADC_ActualValue As Double

    'Store received Informations
    Private sTFTReadModuleSN As String  'Variable to buffer the received serial number
    Private lFSP064_StatusAndDiagnostics As ULong

    'Store values send by the MFU
    Private sMFU_DAC_Gain1 As String = String.Empty
    Private sMFU_DAC_Gain2 As String = String.Empty
    Private sMFU_DAC_Gain3 As String = String.Empty
    Private sMFU_DAC_Gain4 As String = String.Empty

    Private sMFU_DAC_Offset1 As String = String.Empty
    Private sMFU_DAC_Offset2 As String = String.Empty
    Private sMFU_DAC_Offset3 As String = String.Empty
    Private sMFU_DAC_Offset4 As String = String.Empty

#Region " Define if parameters of this form are used for device configuration ---------------------------------------"

    ''' <summary>
    ''' Returns True unconditionally, so this form's parameters always take part in the device
    ''' configuration.
    ''' </summary>
    ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean _
Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

#End Region 'Define if parameters of this form are used for device configuration -----------------------------------    

    ''' <summary>
    ''' The flag is not used here. The call re-sends the last DAC gain and offset set stored from
    ''' the MFU event as one FSP065 write.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        WriteFSPxxDAC_OffsetAndGain(Me, EventArgs.Empty)
    End Sub

#Region " Base Form Actions"

    ''' <summary>
    ''' Order matters here: the position is decoded first, the labels are reset, and handlers are
    ''' attached before the timer starts, so the first requests go to the right module and their
    ''' responses already have a subscriber.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        If Me.Name.Contains("USI No.:") = True Then
            ' Takes the two characters after each marker as the number. For example, a name
            ' containing "USI No.:02" and "Module No.:05" gives iUSINr 2 and iModuleNr 5.
            ' Convert.ToInt32 throws if those two characters are not numeric.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [TFT].", ShowMessage.ShowMsgImage.Critical)
        End If

        ' The shared handler is called once per checkbox with that checkbox as sender, because it
        ' DirectCasts the sender. This sets each box's colour and text for its current state and,
        ' when a box is unchecked, fills its labels with "- - -".
        chk_LiveView_CheckedChanged(chk_DiagnosisLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        ' The title bar shows the full form name, including the position markers decoded above.
        Me.Text = Me.Name

        'Handlers for the events
        AddHandlers()

        Timer250ms.Enabled = True

    End Sub

    ''' <summary>
    ''' Both events are shared module-level events, so each open TFT form receives every forwarded
    ''' response and every MFU DAC message. The position check in EvaluateResponseOfReadFSPxx_Event
    ''' separates them.
    ''' </summary>
    Private Sub AddHandlers()
        'Handlers from frmcomm
        AddHandler evt_modEvents_To_frmTFT_Send_DAC_OffsetAndGain, AddressOf ReceiveFrom_frm_MFU_DAC_OffsetAndGain
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
    End Sub

    ''' <summary>
    ''' Must name the same handler methods as AddHandlers. It is called only on a real user close,
    ''' so a minimized form keeps receiving events.
    ''' </summary>
    Private Sub RemoveHandlers()
        'Handlers from frmcomm
        RemoveHandler evt_modEvents_To_frmTFT_Send_DAC_OffsetAndGain, AddressOf ReceiveFrom_frm_MFU_DAC_OffsetAndGain
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Shown
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a user close is intercepted. The other close reasons fall through without cancelling
    ''' and without removing the handlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles MyBase.FormClosing

        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall
                'background and it's forms close...
            Case CloseReason.TaskManagerClosing
                'User use task manager to kill the program...

            Case CloseReason.UserClosing

                ' Unless the global flag asks for a real close, the close is cancelled and the
                ' form is minimized. Because the flag is cleared after every user close, the next
                ' close minimizes again unless the flag is set anew.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
                'Check why: http://www.tech-archive.net/Archive/DotNet/microsoft.public.dotnet.languages.vb.winforms/2004-06/0176.html

            Case CloseReason.WindowsShutDown
                'User is shutting down Windows...

        End Select

    End Sub

    ''' <summary>
    ''' One handler serves both live-view checkboxes and tells them apart by control name. Checking
    ''' a box only recolours it; the labels fill on the next response. Unchecking a box resets only
    ''' the labels of its own tab.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chk_EnvironmentLiveView.CheckedChanged, chk_DiagnosisLiveView.CheckedChanged

        Dim chk As CheckBox = DirectCast(sender, CheckBox)

        If chk.Checked = True Then
            chk.BackColor = cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        ' The serial number label is reset here too, even though its reply is drawn regardless of
        ' the checkbox.
        If chk.Name = "chk_EnvironmentLiveView" And Not chk.Checked Then
            'Set all values to "- - -" by default
            lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
            lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
            lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
            lbl_LEMO_X4_ADC_ActualValue.Text = "- - -"
            lbl_ModuleSerialNumber.Text = "- - -"

            'Set all backcolors to "unchanged" by default
            lbl_ModuleDigitalPowerPos1_2V.BackColor = cColorBackGray
            lbl_ModuleDigitalPowerPos2_5V.BackColor = cColorBackGray
            lbl_ModuleDigitalPowerPos3_3V.BackColor = cColorBackGray
            lbl_LEMO_X4_ADC_ActualValue.BackColor = cColorBackGray
            lbl_ModuleSerialNumber.BackColor = cColorBackGray
        Else

        End If

        ' Every diagnosis label goes back to "- - -" and gray, so stale bit states are not shown
        ' once live view stops.
        If chk.Name = "chk_DiagnosisLiveView" And Not chk.Checked Then
            'Set all values to "- - -" by default
            lbl_LEDH3.Text = "- - -"
            lbl_LEDH4.Text = "- - -"
            lbl_LEDH5.Text = "- - -"
            lbl_LEDH6.Text = "- - -"
            lbl_LED_nREMOTE_LOCAL.Text = "- - -"
            lbl_LEDOff.Text = "- - -"
            lbl_LEDOn.Text = "- - -"
            lbl_LEDReset.Text = "- - -"
            lbl_LEMOTriggerOut1_X1.Text = "- - -"
            lbl_LEMOTriggerOut2_X2.Text = "- - -"
            lbl_LEMOTriggerIn2_X4.Text = "- - -"
            lbl_LEMOTriggerIn1_X3.Text = "- - -"
            lbl_StatusButtonON.Text = "- - -"
            lbl_StatusButtonOFF.Text = "- - -"
            lbl_StatusButtonRESET.Text = "- - -"
            lbl_Switch_nRemote_Local.Text = "- - -"

            'Set all backcolors to "unchanged" by default
            lbl_LEDH3.BackColor = cColorBackGray
            lbl_LEDH4.BackColor = cColorBackGray
            lbl_LEDH5.BackColor = cColorBackGray
            lbl_LEDH6.BackColor = cColorBackGray
            lbl_LED_nREMOTE_LOCAL.BackColor = cColorBackGray
            lbl_LEDOff.BackColor = cColorBackGray
            lbl_LEDOn.BackColor = cColorBackGray
            lbl_LEDReset.BackColor = cColorBackGray
            lbl_LEMOTriggerOut1_X1.BackColor = cColorBackGray
            lbl_LEMOTriggerOut2_X2.BackColor = cColorBackGray
            lbl_LEMOTriggerIn2_X4.BackColor = cColorBackGray
            lbl_LEMOTriggerIn1_X3.BackColor = cColorBackGray
            lbl_StatusButtonON.BackColor = cColorBackGray
            lbl_StatusButtonOFF.BackColor = cColorBackGray
            lbl_StatusButtonRESET.BackColor = cColorBackGray
            lbl_Switch_nRemote_Local.BackColor = cColorBackGray
        Else

        End If

    End Sub

    ''' <summary>
    ''' The list order is fixed: items 0 to 3 are offsets for channels 4 down to 1, and items 4 to 7
    ''' are gains for channels 4 down to 1. For example, item 0 goes to sMFU_DAC_Offset4 and item 7
    ''' goes to sMFU_DAC_Gain1.
    ''' </summary>
    Private Sub ReceiveFrom_frm_MFU_DAC_OffsetAndGain(ByVal sender As Object, ByVal e As MyFrmMFUtoFrmTFTEventArgs)

        sMFU_DAC_Offset4 = e.lstStringArg.Item(0)
        sMFU_DAC_Offset3 = e.lstStringArg.Item(1)
        sMFU_DAC_Offset2 = e.lstStringArg.Item(2)
        sMFU_DAC_Offset1 = e.lstStringArg.Item(3)
        sMFU_DAC_Gain4 = e.lstStringArg.Item(4)
        sMFU_DAC_Gain3 = e.lstStringArg.Item(5)
        sMFU_DAC_Gain2 = e.lstStringArg.Item(6)
        sMFU_DAC_Gain1 = e.lstStringArg.Item(7)

        ' When the flag is True, the new set is written to the module at once. Otherwise it is
        ' only stored until SendModuleParameters is called.
        If e.bBooleanArg = True Then
            WriteFSPxxDAC_OffsetAndGain(Nothing, EventArgs.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Builds one payload for FSP065 in the order gain 4, offset 4, gain 3, offset 3, down to
    ''' offset 1, each part converted with a width of 6. A gain is scaled by 2^22 and rounded to
    ''' Long by CType; for example, gain 1.0 gives 4194304, which is 400000 in hex. Every offset
    ''' goes through mod_Convert_DoubleToHexString with the same parameter set.
    ''' </summary>
    Private Sub WriteFSPxxDAC_OffsetAndGain(ByVal sender As Object, ByVal e As System.EventArgs)

        'The sign is not handled correct in this function, shiftleft is not possible with a negative value, so sign is removed here and added later correct.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_DACGain_Offset", _
        mod_Convert_LongToHexString(CType((mod_Convert_StringToDouble(sMFU_DAC_Gain4) * Math.Pow(2, 22)), Long), 6) + _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(sMFU_DAC_Offset4), 6, 11, -11, 32, 11 * Math.Pow(2, -31)) + _
        mod_Convert_LongToHexString(CType((mod_Convert_StringToDouble(sMFU_DAC_Gain3) * Math.Pow(2, 22)), Long), 6) + _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(sMFU_DAC_Offset3), 6, 11, -11, 32, 11 * Math.Pow(2, -31)) + _
        mod_Convert_LongToHexString(CType((mod_Convert_StringToDouble(sMFU_DAC_Gain2) * Math.Pow(2, 22)), Long), 6) + _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(sMFU_DAC_Offset2), 6, 11, -11, 32, 11 * Math.Pow(2, -31)) + _
        mod_Convert_LongToHexString(CType((mod_Convert_StringToDouble(sMFU_DAC_Gain1) * Math.Pow(2, 22)), Long), 6) + _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(sMFU_DAC_Offset1), 6, 11, -11, 32, 11 * Math.Pow(2, -31)))

    End Sub

    ''' <summary>
    ''' Runs for every forwarded read response. Only responses whose USI and module numbers both
    ''' match this form's position are handled, and the FSP number is compared with the integer
    ''' codes from mod_Convert_FSPStringIntoInteger.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        If e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr Then

            Select Case e.iFSP
                Case mod_Convert_FSPStringIntoInteger("FSP009_SerialNumber")
                    'Receives and extracts the data...
                    lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)
                Case mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
                    If chk_EnvironmentLiveView.Checked = True Then
                        ' The reply holds four signed 16-bit words of four hex characters each:
                        ' the LEMO X4 value at offset 0, then 3.3 V at 4, 2.5 V at 8 and 1.2 V at
                        ' 12. Convert.ToInt16 reads them as two's complement, and scaling by 2^-15
                        ' maps them to -1 up to just under 1. For example, "6000" is 24576, giving
                        ' 0.75 and the text "0.75V", while "8000" gives -1.00.
                        Dim dLabelLEMO_X4_ADC_ActualValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * Math.Pow(2, -15))
                        Dim dLabelModuleDigitalPowerPos3_3V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * Math.Pow(2, -15))
                        Dim dLabelModuleDigitalPowerPos2_5V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * Math.Pow(2, -15))
                        Dim dLabelModuleDigitalPowerPos1_2V As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * Math.Pow(2, -15))

                        lbl_LEMO_X4_ADC_ActualValue.Text = dLabelLEMO_X4_ADC_ActualValue.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos3_3V.Text = dLabelModuleDigitalPowerPos3_3V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos2_5V.Text = dLabelModuleDigitalPowerPos2_5V.ToString("0.00") + "V"
                        lbl_ModuleDigitalPowerPos1_2V.Text = dLabelModuleDigitalPowerPos1_2V.ToString("0.00") + "V"

                        ' The LEMO X4 value has no limits, so its label only gets the unchanged
                        ' colour. The three supply rails are coloured against their min and max
                        ' constants.
                        lbl_LEMO_X4_ADC_ActualValue.BackColor = cColorBackUnchanged
                        lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dLabelModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)
                        lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dLabelModuleDigitalPowerPos2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)
                        lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dLabelModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)
                    Else
                    End If
                Case mod_Convert_FSPStringIntoInteger("FSP064_StatusAndDiagnostics")
                    If chk_DiagnosisLiveView.Checked = True Then

                        ' The whole reply is parsed as one hex UInt64, and single bits are then
                        ' tested. Bits 0 to 3 are the switch and buttons, pairs 7/8 through 21/22
                        ' drive the LED labels, and bits 26 to 29 are the LEMO triggers. Bits 4 to
                        ' 6 and 23 to 25 are not evaluated here.
                        Dim lStatusAndDiagnostics As ULong = Convert.ToUInt64(e.sData, 16)

                        ' A set bit 0 means the switch is LOCAL, shown in coral. A clear bit means
                        ' REMOTE, shown in green.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 0) Then
                            lbl_Switch_nRemote_Local.BackColor = cColorLightCoral
                            lbl_Switch_nRemote_Local.Text = "Switch LOCAL"
                        Else
                            lbl_Switch_nRemote_Local.BackColor = cColorLightGreen
                            lbl_Switch_nRemote_Local.Text = "Switch REMOTE"
                        End If

                        ' For the three buttons, a set bit shows "pressed" in green and a clear
                        ' bit shows "released" in coral.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 1) Then
                            lbl_StatusButtonRESET.BackColor = cColorLightGreen
                            lbl_StatusButtonRESET.Text = "Button Reset pressed"
                        Else
                            lbl_StatusButtonRESET.BackColor = cColorLightCoral
                            lbl_StatusButtonRESET.Text = "Button Reset released"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 2) Then
                            lbl_StatusButtonOFF.BackColor = cColorLightGreen
                            lbl_StatusButtonOFF.Text = "Button Off pressed"
                        Else
                            lbl_StatusButtonOFF.BackColor = cColorLightCoral
                            lbl_StatusButtonOFF.Text = "Button Off released"
                        End If

                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 3) Then
                            lbl_StatusButtonON.BackColor = cColorLightGreen
                            lbl_StatusButtonON.Text = "Button On pressed"
                        Else
                            lbl_StatusButtonON.BackColor = cColorLightCoral
                            lbl_StatusButtonON.Text = "Button On released"
                        End If

                        'LED Remote/Local
                        '      7 8
                        'H1A   1 0 Remote mode active.                                                  
                        'H1B   0 1 Local mode active.                                                  	  
                        'H1C   1 1 Local mode active, pressing a button reverts to the remote setting.	
                        'H1D   0 0 Intermediate state

                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 7) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 8) Then
                            lbl_LED_nREMOTE_LOCAL.BackColor = cColorLightGreen
                            lbl_LED_nREMOTE_LOCAL.Text = "LED REMOTE/Local"
                        Else
                            ' Bit 8 alone (local mode) is shown in coral. Both bits set or both
                            ' clear fall to the gray, neutral text, so the H1C and H1D states from
                            ' the table look alike.
                            If Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 7) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 8) Then
                                lbl_LED_nREMOTE_LOCAL.BackColor = cColorLightCoral
                                lbl_LED_nREMOTE_LOCAL.Text = "LED Remote/LOCAL"
                            Else
                                lbl_LED_nREMOTE_LOCAL.BackColor = cColorBackGray
                                lbl_LED_nREMOTE_LOCAL.Text = "LED Remote/Local"
                            End If
                        End If

                        'LED Reset
                        lbl_LEDReset.Text = "LED Reset"
                        ' The reset LED uses the same two-bit rule as 7 and 8. Bit 9 alone gives
                        ' green, bit 10 alone gives coral, and both or neither give gray. For
                        ' example, a value of &H200 sets only bit 9 and shows green.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 9) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 10) Then
                            lbl_LEDReset.BackColor = cColorLightGreen
                        ElseIf (Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 9) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 10)) Then
                            lbl_LEDReset.BackColor = cColorLightCoral
                        Else
                            lbl_LEDReset.BackColor = cColorBackGray
                        End If

                        'LED Off
                        lbl_LEDOff.Text = "LED Off"
                        ' The Off LED uses the same pair rule with bits 11 and 12. For example,
                        ' &H1000 sets only bit 12 and gives coral.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 11) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 12) Then
                            lbl_LEDOff.BackColor = cColorLightGreen
                        ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 11) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 12) Then
                            lbl_LEDOff.BackColor = cColorLightCoral
                        Else
                            lbl_LEDOff.BackColor = cColorBackGray
                        End If

                        'LED On
                        lbl_LEDOn.Text = "LED On"
                        ' The On LED uses the pair rule with bits 13 and 14. For example, &H6000
                        ' sets both bits and gives gray.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 13) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 14) Then
                            lbl_LEDOn.BackColor = cColorLightGreen
                        ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 13) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 14) Then
                            lbl_LEDOn.BackColor = cColorLightCoral
                        Else
                            lbl_LEDOn.BackColor = cColorBackGray
                        End If

                        'LED H6
                        lbl_LEDH6.Text = "LED H6"
                        ' LED H6 uses the pair rule with bits 15 and 16.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 15) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 16) Then
                            lbl_LEDH6.BackColor = cColorLightGreen
                        ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 15) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 16) Then
                            lbl_LEDH6.BackColor = cColorLightCoral
                        Else
                            lbl_LEDH6.BackColor = cColorBackGray
                        End If

                        'LED H5
                        lbl_LEDH5.Text = "LED H5"
                        ' LED H5 uses the pair rule with bits 17 and 18.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 17) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 18) Then
                            lbl_LEDH5.BackColor = cColorLightGreen
                        ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 17) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 18) Then
                            lbl_LEDH5.BackColor = cColorLightCoral
                        Else
                            lbl_LEDH5.BackColor = cColorBackGray
                        End If

                        'LED H4
                        lbl_LEDH4.Text = "LED H4"
                        ' LED H4 uses the pair rule with bits 19 and 20.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 19) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 20) Then
                            lbl_LEDH4.BackColor = cColorLightGreen
                        ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 19) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 20) Then
                            lbl_LEDH4.BackColor = cColorLightCoral
                        Else
                            lbl_LEDH4.BackColor = cColorBackGray
                        End If

                        'LED H3
                        lbl_LEDH3.Text = "LED H3"
                        ' LED H3 uses the pair rule with bits 21 and 22, the highest pair read.
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 21) And Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 22) Then
                            lbl_LEDH3.BackColor = cColorLightGreen
                        ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 21) And mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 22) Then
                            lbl_LEDH3.BackColor = cColorLightCoral
                        Else
                            lbl_LEDH3.BackColor = cColorBackGray
                        End If

                        'LEMO Trigger In 2 ; X4
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 26) Then
                            ' Each LEMO trigger is a single bit, not a pair. A set bit shows '1'
                            ' in green and a clear bit shows '0' in coral. Bit 26 is In 2 on X4,
                            ' 27 is In 1 on X3, 28 is Out 2 on X2 and 29 is Out 1 on X1.
                            lbl_LEMOTriggerIn2_X4.BackColor = cColorLightGreen
                            lbl_LEMOTriggerIn2_X4.Text = "LEMO Trigger In 2 (X4) = '1'"
                        Else
                            lbl_LEMOTriggerIn2_X4.BackColor = cColorLightCoral
                            lbl_LEMOTriggerIn2_X4.Text = "LEMO Trigger In 2 (X4) = '0'"
                        End If

                        'LEMO Trigger In 1 ; X3
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 27) Then
                            lbl_LEMOTriggerIn1_X3.BackColor = cColorLightGreen
                            lbl_LEMOTriggerIn1_X3.Text = "LEMO Trigger In 1 (X3) = '1'"
                        Else
                            lbl_LEMOTriggerIn1_X3.BackColor = cColorLightCoral
                            lbl_LEMOTriggerIn1_X3.Text = "LEMO Trigger In 1 (X3) = '0'"
                        End If

                        'LEMO Trigger Out 2 ; X2
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 28) Then
                            lbl_LEMOTriggerOut2_X2.BackColor = cColorLightGreen
                            lbl_LEMOTriggerOut2_X2.Text = "LEMO Trigger Out 2 (X2) = '1'"
                        Else
                            lbl_LEMOTriggerOut2_X2.BackColor = cColorLightCoral
                            lbl_LEMOTriggerOut2_X2.Text = "LEMO Trigger Out 2 (X2) = '0'"
                        End If

                        'LEMO Trigger Out 1 ; X1
                        If mod_Functions_CheckIfSpecificBitIsSet(lStatusAndDiagnostics, 29) Then
                            lbl_LEMOTriggerOut1_X1.BackColor = cColorLightGreen
                            lbl_LEMOTriggerOut1_X1.Text = "LEMO Trigger Out 1 (X1) = '1'"
                        Else
                            lbl_LEMOTriggerOut1_X1.BackColor = cColorLightCoral
                            lbl_LEMOTriggerOut1_X1.Text = "LEMO Trigger Out 1 (X1) = '0'"
                        End If
                    Else
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Polling is the only source of live data. Requests are queued here, and their replies are
    ''' drawn later by EvaluateResponseOfReadFSPxx_Event.
    ''' </summary>
    Private Sub Timer250ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer250ms.Tick

        ' No reads are queued while the device is closed, while MFU flash programming runs, or
        ' while parameters are being written into the USB send buffer, so polling does not mix
        ' with those transfers.
        If bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not bCurrentlyWritingParametersIntoUSBSendBuffer Then

            'Read every 250msec...
            If Not Me.WindowState = FormWindowState.Minimized And (GetActiveWindow() = Me.Handle) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then
                ' Only the selected tab is refreshed. The environment tab queues two reads per
                ' tick, supply monitoring and serial number; the diagnosis tab queues one. Any
                ' other tab queues nothing.
                Select Case tabctl_TFT.SelectedTab.Name
                    Case TabPage_EnvironmentData.Name
                        'if environment data live view is true, it will be updated
                        If chk_EnvironmentLiveView.Checked = True Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_SerialNumber", "")
                        Else
                            'The environment data live view is off, so there is nothing to refresh on the dialog 
                        End If

                    Case TabPage_Diagnosis.Name
                        'if diagnosis data live view is true, it will be updated
                        If chk_DiagnosisLiveView.Checked = True Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_StatusAndDiagnostics", "")
                        Else
                            'The diagnosis live view is off, so there is nothing to refresh on the dialog 
                        End If
                End Select
            Else
                'The form is minimized, so no action is required
            End If
        End If

    End Sub 'Timer used to update dialog/databuffer --------------------------------------------------------------------

#End Region 'Base Form Actions -----------------------------------------------------------------------------------------

End Class
End Namespace
