' Builds the write ("WR") records that configure the module and queues them in the USB send
' buffer, while also telling callers that this form's configuration counts as part of the
' parameters. SendModuleParameters reads values from the form's child user controls and writes a
' header string first. It then starts a checksum run, queues its own records and those of several
' sub-controls, and closes the run. The peripheral-config bit and the hardware verification value
' are written only after that. Buffer-write events raised by three child controls are forwarded to
' the same writer routine.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Always returns True, so any caller checking this interface treats the form's configuration
    ''' as added to the parameters.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The flag only decides whether the function-generator notice is shown; every record below is
    ''' queued whether it is set or not.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters

        Dim sParameterInformation As String = ""

        ' Check if the function generator is configured and if the MUX at the set value 1 is configured right
        If bSendParametersToFlash And (MuxControlSetValue1.piMuxSelectedIndex = 7) Then 'call "internal function generator"
            ' The message is informational only; sending carries on after it.
            ShowMessage.ShowMessage.ShowMsg("The set value of 1 controller is fed by the function generator.", ShowMessage.ShowMsgImage.Info, "Send MFU parameters", "Microsoft Sans Serif", 8)
        End If

        ' Each header field is passed through the length helper with a limit of 50 and ends with a
        ' carriage return, giving one field per line.
        sParameterInformation = "File Name:" & mod_Strings_CheckLenghtAndTrimString(System.IO.Path.GetFileName(mod_Variables.ProjectWideVariables.sXPC7File_PathAndName), 50, False, False) & vbCr
        sParameterInformation = sParameterInformation & "PSU Name:" & mod_Strings_CheckLenghtAndTrimString(UserControl_MFUPSUData.tbo_PSUName.Text, 50, False, False) & vbCr
        sParameterInformation = sParameterInformation & "Date:" & DateTime.Now.ToString("dd.MM.yyyy") & vbCr
        sParameterInformation = sParameterInformation & "Time:" & DateTime.Now.ToString("HH:mm:ss") & vbCr
        sParameterInformation = sParameterInformation & "PCA Version:7.9.8 / 04.09.2026" & vbCr
        ' The header is queued before the checksum run is started, after passing through
        ' mod_Strings_ReplaceMutatedVowels.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP254_Parameter_Information_String", mod_Strings_ReplaceMutatedVowels(sParameterInformation))

        ' Records queued between this call and StopAndWrite_BuildChecksumOverAllWRParameterData
        ' form the checksum run, so moving a write across either call changes what the run spans.
        Call Start_BuildChecksumOverAllWRParameterData()

        'Pos oder Neg I-max Value
        If UserControl_MFUPSUData.cbo_PSUpolarity.SelectedItem Is "Unipolar" Then
            ' The value is a two-digit prefix followed by Imax, converted to Long (CLng rounds)
            ' and rendered as six hex digits. For example, Imax 1000 gives 3E8, so a unipolar PSU
            ' sends "000003E8" and any other selection sends "800003E8".
            Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "00" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        Else
            Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP014_CurrentScale", "80" & mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(UserControl_MFUPSUData.tbo_ImaxPositive.Text)), 6))
        End If

        ' Four one-digit hex values are joined in D, C, B, A order, so A is the last character;
        ' indices D=0, C=1, B=2, A=3 give "0123". Each index first goes through
        ' mod_Functions_CheckSmallerZero, because SelectedIndex is -1 when nothing is selected.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP029_ActualValuePhysicalQuantities", _
                                   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_D.SelectedIndex), 1) & _
                                   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_C.SelectedIndex), 1) & _
                                   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_B.SelectedIndex), 1) & _
                                   mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_ActualValue_PhysicalQuantity_A.SelectedIndex), 1))

        ' Uses the same D-to-A one-digit layout as the actual-value record above.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP039_SETValuePhysicalQuantities", _
                                           mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_D.SelectedIndex), 1) & _
                                           mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_C.SelectedIndex), 1) & _
                                           mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_B.SelectedIndex), 1) & _
                                           mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(UserControl_MFUPSUData.cbo_SetValue_PhysicalQuantity_A.SelectedIndex), 1))

        'MPS_DS0, DS1, DS2, FS1, FS0, HS0, CSReload
        SendFSP063_MPSConfiguration()

        'FSP066_USI_HighSpeedConfiguration, FSP074_USI_PulseLength_SpeedConfiguration, FSP067_Rampsettings
        'FSP078_USI_PulseLength_RampSettings, FSP081_ConfigOfThePulseValueBitPositions, FSP241_CRCUpdateTime_CurrentRegister
        Call UserControl_MFUUSIHighSpeedConfiguration.WriteUSIHighSpeedConfiguration()

        'FSP065_FrontLemoMultiplexser
        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT2.piMuxSelectedIndex, 2) & _
                                                                                                                                       mod_Convert_LongToHexString(UserControl_MFUConfigurationDiagnosis.MuxControlTriggerOUT1.piMuxSelectedIndex, 2))
        ' Queued inside the checksum run like the other configuration groups.
        SendControllerConfTabParameters(False)

        'Internal Scope
        SendInternalScopeParameters()


        'function generator
        Call UserControl_intFunctionGenerator.f_WriteConfigurationIntoMFU(0)

        'End Send module parameters and write into flash
        Call StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' This bit and the verification value are written after the checksum run is closed, so
        ' they fall outside it.
        If UserControl_MFUPSUData.chk_PSUIsFieldControlled.Checked Then
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, True)
        Else
            Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 2, False)
        End If

        'Calculating the HW-configuration verification value
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP243_SW_VerifyHWConfig_ModuleClasses", CalcHWConfigVerification())
    End Sub

    ''' <summary>
    ''' Passes the sender and event data from the switching, logbook and remote-control controls
    ''' unchanged to the shared buffer writer.
    ''' </summary>
    Private Sub evt_UserControl_______evt_WriteIntoUSBSendBuffer(ByVal sender As System.Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_MFUSwitchingOperations.evt_WriteIntoUSBSendBuffer, UserControl_MFULogbook.evt_WriteIntoUSBSendBuffer, UserControl_MFURemoteControl.evt_WriteIntoUSBSendBuffer
        Call mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

End Class
End Namespace
