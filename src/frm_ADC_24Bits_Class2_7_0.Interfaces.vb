' Exposes this form's five FSP interlocks, module name and add-configuration checkbox to outside
' callers through the implemented interfaces, and sends the module configuration out on request.
' The pending/memorized list first queues an interlock read request into the USB send buffer, then
' walks interlocks 0 to 4 through the interlock list control. SendModuleParameters runs the form's
' configuration writers one after another. Send-buffer events raised by three user controls are
' routed to the same shared send-buffer routine this form uses.
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst_CurrentlyPendingOrMemorizedInterlocks As New System.Collections.Generic.List(Of String)

            ' Queues an "RD" request for FSP004_ModuleInterlocks addressed by this module's USI
            ' and module number; the loop below then reads whatever the interlock list control
            ' currently holds.
            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))

            For iFSPInterlockNr As Integer = 0 To 4
                ' Loads interlock iFSPInterlockNr into the control's properties, so the flag, type
                ' and name reads that follow refer to this interlock and must come after this
                ' call.
                Call Me.InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(iFSPInterlockNr)
                ' Both flags are negative ("Not"), so False means pending or memorized; Or
                ' evaluates both sides. Example: interlock 2 on USI 1, module 3, type 5, pending
                ' and not memorized gives "Interlock002USI01Module03Type005Pending0Memorized1Name"
                ' followed by the displayed name, since Convert.ToInt32(True) is 1 and Math.Abs
                ' keeps it 1.
                If Me.InterlocklistControlVII_7_1.pbInterlockNotPending = False Or Me.InterlocklistControlVII_7_1.pbInterlockNotMemorized = False Then
                    'Add interlock to list; if memorized or pending
                    lst_CurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & iFSPInterlockNr.ToString("000") & _
                                                                  "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                                                  "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                                                  "Type" & InterlocklistControlVII_7_1.piInterlockType.ToString("000") & _
                                                                  "Pending" & Math.Abs(Convert.ToInt32(Me.InterlocklistControlVII_7_1.pbInterlockNotPending)).ToString("0") & _
                                                                  "Memorized" & Math.Abs(Convert.ToInt32(Me.InterlocklistControlVII_7_1.pbInterlockNotMemorized)).ToString("0") & _
                                                                  "Name" & Me.InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                End If
            Next

            Return lst_CurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property

    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        ' Hands the bit index straight to the interlock list control; any range handling is the
        ' control's.
        Return Me.InterlocklistControlVII_7_1.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return Me.InterlocklistControlVII_7_1.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    Public ReadOnly Property plst_AllInterlockTexts() As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_InterlockTextsWithoutSuffix As New System.Collections.Generic.List(Of String)

            For iFSPInterlockNr As Integer = 0 To 4
                ' Adds all five names whatever their state, in index order, so a name's position
                ' in the list equals its interlock number.
                lst_InterlockTextsWithoutSuffix.Add(Me.InterlocklistControlVII_7_1.f_sReadInterlockTFTDisplayNameFromInterlockList(iFSPInterlockNr))
            Next

            Return lst_InterlockTextsWithoutSuffix
        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return Me.chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Calls the button's click handler directly, with Nothing as both sender and event
        ' arguments.
        btn_SetTempContrPIConfiguration_Click(Nothing, Nothing)
        Call WriteFSP011_InterlockMasksConfiguration()
        ' Passes this form as the sender argument.
        Call Me.UserControl_ADCCalibration_24Bits.f_SetTimeBaseANDAverageDetermination(Me, Nothing)
        Call Me.UserControl_SerialCom_2x.f_WriteSerialComSettings_IntoMFU()
        Call Me.WriteFSP064_CorrectionFactorConfiguration()
    End Sub

    Private Sub evt_UserControl_xxx_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As USICommunication) Handles _
       UserControl_ADCCalibration_24Bits.evt_WriteIntoUSBSendBuffer, _
       UserControl_SerialCom_2x.evt_WriteIntoUSBSendBuffer, _
       UserControl_DataStorage.evt_WriteIntoUSBSendBuffer

        ' Passes the original sender on, so the shared routine receives the user control that
        ' raised the event rather than this form.
        Call mod_Events.mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub
End Class
End Namespace
