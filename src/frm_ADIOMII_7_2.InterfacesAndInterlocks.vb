Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form

#Region "Interfaces and module parameters (after frm_ADIOMII_7_1)"

    ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst_AllCurrentlyPendingOrMemorizedInterlocks As New List(Of String)
            Dim i32InterlockIndex As Int32
            With InterlocklistControl
                ' This only writes a read request into the USB send buffer. The loop below does
                ' not wait for an answer; it reads whatever the interlock list control holds at
                ' this moment.
                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks" _
                , "")
                ' The module has 32 interlock bits, indexed 0 to 31.
                For i32InterlockIndex = 0 To 31
                    .ReadInterlockDataFromInterlockList(i32InterlockIndex)
                    ' Both flags are negative: False means pending or memorized. An interlock is
                    ' listed if either state applies.
                    If .pbInterlockNotPending = False Or .pbInterlockNotMemorized = False Then
                        ' Each entry packs fixed-width fields, e.g. bit 5, USI 1, module 3, type
                        ' 12, pending and not memorized gives
                        ' "Interlock005USI01Module03Type012Pending0Memorized1Name" plus the
                        ' display name. The Pending and Memorized digits carry the "Not" flags, so
                        ' 0 means pending or memorized.
                        lst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" + i32InterlockIndex.ToString("000") + "USI" + strctModulePosition.iUSINr.ToString("00") + "Module" + strctModulePosition.iModuleNr.ToString("00") + "Type" + .piInterlockType.ToString("000") + "Pending" + Math.Abs(Convert.ToInt32(.pbInterlockNotPending)).ToString("0") + "Memorized" + Math.Abs(Convert.ToInt32(.pbInterlockNotMemorized)).ToString("0") + "Name" + .psInterlockTFTDisplayedName)
                    End If
                Next
            End With
            Return lst_AllCurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property

    Friend Function InterlockNotPending(iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)    'False means pending; True means: Interlock is NOT pending
    End Function

    Friend Function InterlockNotMemorized(iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)    'False means memorized; True means: Interlock is NOT memorized
    End Function

    ReadOnly Property plst_AllInterlockTexts As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_AllInterlockTexts As New List(Of String)
            Dim iInterlockIndex As Integer
            With InterlocklistControl
                ' The list always has 32 entries, and the list index equals the interlock bit.
                For iInterlockIndex = 0 To 31
                    lst_AllInterlockTexts.Add(.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockIndex))
                Next
            End With
            Return lst_AllInterlockTexts
        End Get
    End Property

    ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return Me.tbo_ModuleName.Text
        End Get
    End Property

    ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return Me.chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Sub SendModuleParameters(bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' This check must run before the FSP066 write, which reads the same text box. A zero or
        ' negative charging time triggers the prompt. If the user answers No, the value is left as
        ' it is and sending goes on.
        If Not (mod_Convert_StringToInteger(Me.tbo_ChargingTimeForTheCapacitorBank.Text) > 0) Then
            If (ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on." _
            , "Should a standard charging time of 5 seconds be entered?" _
            , ShowMessage.ShowMsgImage.Question _
            , ShowMessage.ShowMsgButtons.YesNo _
            , ShowMessage.ShowMsgDefaultButton.Button1 _
            , "No charging time is defined" _
            , "Microsoft Sans Serif" _
            , 8) = DialogResult.Yes) Then
                ' This assigns an integer to Text and relies on implicit conversion to "5".
                Me.tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        WriteFSP011_InterlockMasksConfiguration()
        btn_WriteSetValueA_Click()
        btn_WriteSetValueB_Click()
        btn_WriteSetValueC_Click()
        btn_WriteSetValueD_Click()
        ' The averaging setting is taken from the calibration control and sent as two hex digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_AverageDetermination", mod_Convert_LongToHexString(UserControl_ADCCalibration.ADCConfiguration_SetGet_AverageDeterminationInfo(), 2))

        WriteFSP064_InterlockSelectMUX()
        ' FSP066 carries four fields of two hex digits each: reclosing blocking time, blocking
        ' time before controller enable, the constant 1, and charging time. For example, 10, 20
        ' and 5 give 0A, 14, 01, 05. Each value must fit in two hex digits (0 to 255).
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ValCounter", mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_BlockingTimeForReclosing.Text), 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_BlockingTimeBeforeControllerEnables.Text), 2) + mod_Convert_LongToHexString(1, 2) + mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        WriteFSP070_Configure_ICJX_Chip()
        btn_WriteDACConfigurationIntoModuleRAM_Click()
        WriteFSP074_FSP075_USIHighSpeedChannelConfiguration()
        WriteFSP077_Generic_ADCs_ComparatorThresholds()
    End Sub

    ''' <summary>
    ''' Requests raised inside the calibration control are passed on unchanged to the common send
    ''' buffer.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(sender As Object, e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub

#End Region

#Region "Set values, DAC and write buttons (after frm_ADIOMII_7_1)"

    Friend Sub WriteFSP077_Generic_ADCs_ComparatorThresholds()
        ' Haupt-Programmierung.
        Dim adReturnChannel_ComparatorThresholds(0 To 10) As Double

        For i As Integer = 0 To 7
            ' Comparator thresholds 0 to 7 are taken from interlock bits 16 to 23. The bit index
            ' has to be set before each read, because the read and the threshold property both
            ' work on that index.
            InterlocklistControl.piInterlockBitIndex = 16 + i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            adReturnChannel_ComparatorThresholds(i) = InterlocklistControl.pdInterlockComparatorThresholdSetValue
        Next

        ' The thresholds are sent in swapped pairs (1,0, 3,2, 5,4, 7,6), so each odd channel goes
        ' ahead of its even partner. Changing this order changes which channel each threshold
        ' reaches in the module. The last argument equals 22 / 2^32, which is the 11 to -11 span
        ' spread over 32 bits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Generic_ADCs_ComparatorThresholds",
                                          (mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(1), 4, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                           mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(0), 4, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                           mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(3), 4, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                           mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(2), 4, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                           mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(5), 4, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                           mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(4), 4, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                           mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(7), 4, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                           mod_Convert_DoubleToHexString(adReturnChannel_ComparatorThresholds(6), 4, 11.0, -11.0, 32, 5.122274161577754E-09)
                                          ))
    End Sub

    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click

        ' The write buttons run the set-value check first, so the text is limited to -11..11
        ' before it is converted and sent. That check does nothing until the form has completely
        ' loaded.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' FSP030 - SetValue. A
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click

        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        ' FSP031 - SetValue. B
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueC_Click() Handles btn_WriteSetValueC.Click

        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)

        ' FSP032 - SetValue. C
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueD_Click() Handles btn_WriteSetValueD.Click

        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)

        ' FSP033 - SetValue. D
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Runs when a set-value box is left, and when a write button calls it directly before sending.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave, tbo_SetValueC.Leave, tbo_SetValueD.Leave
        Dim stbo_SetValue_x As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        Dim iSourceLen As Integer
        Dim strMsgIntro As String

        iSourceLen = stbo_SetValue_x.Name.Length

        ' Dropping the first four characters of the control name gives the label used in messages.
        ' For example, "tbo_SetValueA" becomes "SetValueA". The control names must keep this
        ' four-character prefix.
        strMsgIntro = mod_Functions_StringRight(stbo_SetValue_x.Name, iSourceLen - 4)

        ' Content was entered.
        If bFormCompletelyLoaded Then
            ' The limits are 11 and -11 V, the same range used when converting the value to hex,
            ' with two decimals. While the form is still loading, the text is left unchanged.
            stbo_SetValue_x.Text = mod_Strings_CheckAndFormatValue(stbo_SetValue_x.Text, 11, -11, "The """ & strMsgIntro & """ value must not", "V", "0.00", strMsgIntro, False)
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all four gain boxes. The sender's name decides which label appears in the
    ''' message.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave,
                                                                                                                 tbo_DACGain_3.Leave,
                                                                                                                 tbo_DACGain_1.Leave,
                                                                                                                 tbo_DACGain_2.Leave

        Dim stbo_DAC_x_GainBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        Dim iSourceLen As Integer
        Dim strMsgIntro As String

        iSourceLen = stbo_DAC_x_GainBox.Name.Length

        ' For example, "tbo_DACGain_1" becomes "DACGain_1", and the message descriptor becomes
        ' "DAC DACGain_1".
        strMsgIntro = mod_Functions_StringRight(stbo_DAC_x_GainBox.Name, iSourceLen - 4)

        If bFormCompletelyLoaded Then
            Dim sUnit As String = ""
            Dim sText As String = "The " & strMsgIntro & " value must not"
            Dim sDescritptor As String = "DAC " & strMsgIntro
            ' A gain is accepted from 0 up to cdMaxDACGainValue and shown with four decimals.
            stbo_DAC_x_GainBox.Text = mod_Strings_CheckAndFormatValue(stbo_DAC_x_GainBox.Text, cdMaxDACGainValue, 0, sText, sUnit, "0.0000", sDescritptor, False)
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all four offset boxes, in the same way as the gain boxes.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave,
                                                                                                                   tbo_DACOffset_3.Leave,
                                                                                                                   tbo_DACOffset_1.Leave,
                                                                                                                   tbo_DACOffset_2.Leave
        Dim stbo_DAC_x_OffsetBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        Dim iSourceLen As Integer
        Dim strMsgIntro As String

        iSourceLen = stbo_DAC_x_OffsetBox.Name.Length

        strMsgIntro = mod_Functions_StringRight(stbo_DAC_x_OffsetBox.Name, iSourceLen - 4)

        ' Content was entered.
        If bFormCompletelyLoaded Then

            Dim sUnit As String = ""
            Dim sText As String = "The " & strMsgIntro & " value must not"
            Dim sDescritptor As String = "DAC " & strMsgIntro
            ' An offset is accepted from cdMinDACOffsetValue up to 10, which stays inside the
            ' -11..11 range used when it is converted for FSP073.
            stbo_DAC_x_OffsetBox.Text = mod_Strings_CheckAndFormatValue(stbo_DAC_x_OffsetBox.Text, 10, cdMinDACOffsetValue, sText, sUnit, "0.0000", sDescritptor, False)
        End If
    End Sub

    Friend Sub btn_WriteDACConfigurationIntoModuleRAM_Click() Handles btn_WriteDACConfigurationIntoModuleRAM.Click

        ' FSP072 - DAC x source selection multiplexer.
        Dim lDACSourceMultiplexerValue As Long = 0

        ' Each DAC's inversion flag takes its own bit, 0 to 3 for DAC1 to DAC4. Because the bits
        ' never overlap, adding them gives the same result as OR-ing them.
        lDACSourceMultiplexerValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lDACSourceMultiplexerValue = lDACSourceMultiplexerValue + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lDACSourceMultiplexerValue = lDACSourceMultiplexerValue + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lDACSourceMultiplexerValue = lDACSourceMultiplexerValue + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' The two-digit inversion mask comes first, then the mux selections from DAC4 down to
        ' DAC1. The order of this payload is fixed.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_DACxSourceSelectionMultiplexer",
                                                  mod_Convert_LongToHexString(lDACSourceMultiplexerValue, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() &
                                                                                                               MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() &
                                                                                                               MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() &
                                                                                                               MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())


        ' FSP073 - DAC Output Value.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_DACGain_Offset",
                                         mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304.0), 6) &
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                         mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304.0), 6) &
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                         mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304.0), 6) &
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) &
                                         mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304.0), 6) &
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Sends the full module parameter set, passing False to SendModuleParameters.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        SendModuleParameters(False)
    End Sub

    Friend Sub WriteFSP070_Configure_ICJX_Chip() Handles btn_ConfigureICJXChipWithStaticDefaultValues.Click
        ' Configure front end to accept very fast chagnes of input
        If bFormCompletelyLoaded = True Then
            ' The four FSP070 words are sent one after another in this order, and only once the
            ' form has completely loaded. Sending them in a different order or sending only some
            ' of them changes what the module receives.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "768000")
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "6C0000")
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "780800")
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "00F000")
        End If
    End Sub

#End Region

#Region "Interlock list (after frm_ADIOMII_7_0)"

    ''' <summary>
    ''' Builds the 32 interlock entries in bit order: 0 to 11 digital, 12 main contactor closed
    ''' failure, 13 unused, 14 to 23 ADC comparators, 24 to 26 USI highspeed, 27 to 31 unused. The
    ''' names of the unused bits assume this order, and WriteFSP011 walks indexes 0 to 31.
    ''' </summary>
    Private Sub InitInterlockListControl()
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.piMaxNumberOfTripLines = 1
        ' The model checkbox is hidden and set True, so the user cannot switch WriteFSP011 to the
        ' two-word branch from this control.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False

        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        Dim i As Integer = 0
        ' Every property is set before each AddNewInterlockToAllLists call, so no entry depends on
        ' values left by the previous one; keep that when adding entries.
        For i = 0 To 11
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Digital Interlock " & (i + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Main contactor closed failure
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = "Main Contactor Closed Failure"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True

        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        ' Only this entry is conditionally enabled, so bit 12 is the only bit set in the
        ' conditional-enable mask by default.
        InterlocklistControl.pbInterlockConditionallyEnabled = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Unused bit 13
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit 13"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False

        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()


        'ADC comparator interlocks
        Dim ilADCCounter As Integer = 1
        ' Even bits are negative and odd bits positive comparators. Bits 14 and 15 are the main
        ' ADC (type 1); bits 16 to 23 are generic ADCs 01 to 04 (type 6), one negative/positive
        ' pair each.
        For i = 14 To 23
            If i <= 15 Then
                InterlocklistControl.piInterlockType = 1
            Else
                InterlocklistControl.piInterlockType = 6
            End If

            If i Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                If i = 14 Then
                    InterlocklistControl.psInterlockName = "Main ADC neg. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = -11
                Else
                    InterlocklistControl.psInterlockName = "Generic ADC " & ilADCCounter.ToString("00") & " neg. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = cdMinDACOffsetValue
                End If
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                If i = 15 Then
                    InterlocklistControl.psInterlockName = "Main ADC pos. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.4
                Else
                    InterlocklistControl.psInterlockName = "Generic ADC " & ilADCCounter.ToString("00") & " pos. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
                    ' The counter advances only after a positive generic entry, so each pair
                    ' shares a number: 16/17 are ADC 01, 22/23 are ADC 04. The negative entry must
                    ' stay before the positive one.
                    ilADCCounter += 1
                End If
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If

            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            ' Unlike the other entries, the comparators start with the not-pending and
            ' not-memorized flags False.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        'USI highspeed interlocks
        Dim ilUSI As Integer
        For ilUSI = 24 To 26
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "USI Highspeed " & (ilUSI - 24 + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            ' Only USI Highspeed 01 (bit 24) is captured; bits 25 and 26 end up set in the pending
            ' and memorized masks.
            If ilUSI > 24 Then
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
            Else
                InterlocklistControl.pbCapturePendingInterlock = True
                InterlocklistControl.pbCaptureMemorizedInterlock = True
            End If

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        For i = 27 To 31
            InterlocklistControl.piInterlockType = 0
            ' Names run "Unused Bit 27" to "Unused Bit 31", matching the bit index.
            InterlocklistControl.psInterlockName = "Unused Bit " & (i).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

    End Sub

    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' Int64 keeps the sums from overflowing: a mask with bits 13 and 25 to 31 set reaches
        ' &HFE002000 = 4,278,198,272, above Int32.MaxValue.
        Dim ilFSP011_Value0 As Int64
        Dim ilFSP011_Value4 As Int64
        Dim ilFSP011_Value8 As Int64
        Dim iLoop As Integer

        ilFSP011_Value0 = 0
        ilFSP011_Value4 = 0
        ilFSP011_Value8 = 0

        For iLoop = 0 To 31
            ' The bit index is set before each read so that the properties used below belong to
            ' bit iLoop.
            InterlocklistControl.piInterlockBitIndex = iLoop
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The pending and memorized masks are inverted: a bit is set where the entry is not
            ' captured. With the list as built in InitInterlockListControl, bits 13, 25, 26 and 27
            ' to 31 are uncaptured, so Value0 and Value4 both come to &HFE002000.
            ilFSP011_Value0 = ilFSP011_Value0 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCapturePendingInterlock)
            ilFSP011_Value4 = ilFSP011_Value4 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' The conditional-enable mask is not inverted; with the initial list only bit 12, the
            ' main contactor entry, is set, giving 4096 (&H00001000).
            ilFSP011_Value8 = ilFSP011_Value8 + mod_Functions_GenerateBitValue(iLoop, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next iLoop

        'Write FSP011_ModuleInterlocksMask_n
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            ' Three 32-bit words of 8 hex digits each, highest first: Value8, Value4, Value0. With
            ' the initial list this is "00001000FE002000FE002000".
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value8, 8) & mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        Else
            ' Only Value4 and Value0 are sent here, so the conditional-enable mask is dropped.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        End If

    End Sub

    Friend Sub WriteFSP064_InterlockSelectMUX()
        ' Three bit numbers of two hex digits each, in the order main contactor, PSS, external
        ' controller lock; for example, a main contactor at bit 12 sends "0C". The PSS and
        ' external lock selectors are hidden on this form but are still sent.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

    ''' <summary>
    ''' Writes the interlock masks and the generic ADC comparator thresholds, as the interlock button of
    ''' frm_ADIOMII_7_0 does.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
        WriteFSP077_Generic_ADCs_ComparatorThresholds()
    End Sub

#End Region

End Class
End Namespace
