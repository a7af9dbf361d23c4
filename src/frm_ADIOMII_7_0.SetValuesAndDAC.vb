' Turns values entered on this module configuration form into hex-encoded payloads and queues them
' through mod_Events_WriteIntoUSBSendBuffer, either as WR commands or as RD requests, every call
' addressed by the USI and module numbers in strctModulePosition. Each multi-channel payload is
' built by concatenating one hex field per channel in a fixed order, so reordering any
' concatenation changes which module slot receives which value. Set-value, DAC gain and DAC offset
' text boxes are checked and reformatted on Leave, but only after bFormCompletelyLoaded is set.
' The set-value write buttons run that check themselves before converting, so the sent number
' matches the corrected text.
Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "ADC (Generic) Status"

        ''' <summary>
        ''' Reads eight comparator thresholds from the shared InterlocklistControl and sends them in
        ''' one FSP121 write. The control is used like a cursor: the loop sets piInterlockBitIndex,
        ''' asks the control to reload, and only then reads pdInterlockComparatorThresholdSetValue.
        ''' Those three steps must stay in that order so each slot gets the threshold for its own
        ''' index. After the loop the control is left pointing at index 23.
        ''' </summary>
        Friend Sub WriteFSP121_Generic_ADCs_ComparatorThresholds()

            ' A VB array bound is its upper index, so this holds eight slots, 0 to 7, one per loop
            ' pass.
            Dim pdArray(7) As Double
            Dim iloop As Integer

            For iloop = 0 To 7
                ' Loop slots 0 to 7 map to interlock bit indices 16 to 23, so slot 0 holds the
                ' entry at index 16.
                InterlocklistControl.piInterlockBitIndex = iloop + 16 'Should be +8, but needs to be +16 because of a bug in the module software on 14.01.2013

                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                pdArray(iloop) = InterlocklistControl.pdInterlockComparatorThresholdSetValue
            Next iloop

            ' Slots are sent in swapped pairs, in the order 1, 0, 3, 2, 5, 4, 7, 6, so the odd
            ' slot of each pair (bit index 17, 19, 21, 23) comes first in the payload. Every field
            ' passes 18 \ 4, which integer division evaluates to 4.
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                              strctModulePosition.iUSINr, _
                                              strctModulePosition.iModuleNr, _
                                              "FSP121_Generic_ADCs_ComparatorThresholds", _
                                              mod_Convert_DoubleToHexString(pdArray(1), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(0), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(3), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(2), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(5), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(4), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(7), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(6), 18 \ 4, 11, -11, 32, 5.122274161577754E-09))

        End Sub

#End Region

#Region "Configuration"
    ''' <summary>
    ''' Queues five read requests, each with an empty payload. This handler neither waits for the
    ''' replies nor uses them.
    ''' </summary>
    Private Sub btn_ReadControllerConfigurationFromModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadControllerConfigurationFromModule.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP095_ComparatorControl", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_Comparator_HystersisValue", "")

    End Sub

    ''' <summary>
    ''' Runs the shared Leave handler first so the text in tbo_SetValueA is range-checked and
    ''' reformatted before conversion. Passing Nothing for e is harmless because that handler never
    ''' reads it.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' Sends a single field, passing 24 \ 4 (which evaluates to 6) and the same 11 and -11
        ' bounds that the Leave check applies.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same pattern as the A button, but for tbo_SetValueB and FSP031.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same pattern as the A button, but for tbo_SetValueC and FSP032.
    ''' </summary>
    Private Sub btn_WriteSetValueC_Click() Handles btn_WriteSetValueC.Click
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same pattern as the A button, but for tbo_SetValueD and FSP033.
    ''' </summary>
    Private Sub btn_WriteSetValueD_Click() Handles btn_WriteSetValueD.Click
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' One handler serves all four set-value boxes, so sender is always one of those TextBoxes and
    ''' the cast succeeds. The first four characters of the control name are dropped to build the
    ''' label: "tbo_SetValueC" has 13 characters, and keeping the rightmost 9 gives "SetValueC",
    ''' which is then used in the message text.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave, tbo_SetValueC.Leave, tbo_SetValueD.Leave
        Dim e1 As System.Windows.Forms.TextBox

        e1 = CType(sender, System.Windows.Forms.TextBox)

        Dim sName As String
        sName = mod_Functions_StringRight(e1.Name, e1.Name.Length - 4)

        ' Before the form has finished loading, any text assigned to these boxes passes through
        ' unchecked.
        If bFormCompletelyLoaded Then
            ' Applies the same 11 and -11 bounds that the write buttons later pass to
            ' mod_Convert_DoubleToHexString, together with unit "V" and format "0.00". The
            ' returned string replaces the box text.
            e1.Text = mod_Strings_CheckAndFormatValue(e1.Text, _
                                                      11, _
                                                      -11, _
                                                      "The """ & sName & """ value must not", _
                                                      "V", _
                                                      "0.00", _
                                                      sName, _
                                                      False)
        End If
    End Sub

    ''' <summary>
    ''' Delegates the whole configuration send to SendModuleParameters, passing False.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        SendModuleParameters(False)
    End Sub

#End Region

#Region "High Speed Backchannel Configuration"
    ''' <summary>
    ''' Packs ten multiplexer selections into one FSP113 payload, highest-numbered first: output
    ''' muxes 6 down to 1, then pre-muxes 4 down to 1. Each control supplies its own hex fragment,
    ''' so the payload length depends on what each fragment returns.
    ''' </summary>
    Private Sub WriteUSIHighSpeedReturnChannelConfiguration()

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_BackChannel_InputSourceSelectionMultiplexer", HighspeedOutputMuxControl6.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighspeedOutputMuxControl5.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighSpeedReturnChannelPreMuxOut4.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighSpeedReturnChannelPreMuxOut3.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                 HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Only forwards to WriteUSIHighSpeedReturnChannelConfiguration, which reads the current mux
    ''' selections at click time.
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteUSIHighSpeedReturnChannelConfiguration()
    End Sub

#End Region

#Region "ADC 17-bit Control/Status/DAC Data"
    ''' <summary>
    ''' Issues two writes in sequence: FSP100 carries the inversion flags and source selections for
    ''' DAC1 to DAC4, and FSP101 carries the gain and offset for each DAC.
    ''' </summary>
    Friend Sub btn_WriteDACConfigurationIntoModuleRAM_Click() Handles btn_WriteDACConfigurationIntoModuleRAM.Click
        Dim llBitValue As Long

        llBitValue = 0
        ' Bit positions 0 to 3 carry the inverted-output flags of DAC1 to DAC4. The results are
        ' combined by addition, which matches a bitwise OR as long as each call contributes only
        ' its own bit.
        llBitValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        llBitValue = llBitValue + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        llBitValue = llBitValue + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        llBitValue = llBitValue + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' The payload starts with the flag mask converted with 4 \ 2, which evaluates to 2,
        ' followed by the mux selections from DAC4 down to DAC1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_DACxSourceSelectionMultiplexer", _
                                            mod_Convert_LongToHexString(llBitValue, 4 \ 2) & _
                                            MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                            MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                            MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                            MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' For each channel from 4 down to 1, a gain field is followed by an offset field. Gain is
        ' multiplied by 2^22 and rounded by CLng, then written with 24 \ 4, which evaluates to 6.
        ' For example, 1.0 becomes 4194304 (&H400000) and 0.25 becomes 1048576 (&H100000). The
        ' offset goes through the same double conversion as the set values. Both are read from the
        ' box text as it stands, because no Leave check runs here.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_DACGain_Offset", _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 2 ^ 22), 24 \ 4) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 2 ^ 22), 24 \ 4) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 2 ^ 22), 24 \ 4) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 2 ^ 22), 24 \ 4) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))

    End Sub


    ''' <summary>
    ''' Shared by the four gain boxes. The label keeps the name after its first four characters, so
    ''' "tbo_DACGain_2" gives "DACGain_2", shown as "DAC DACGain_2". The bounds are
    ''' cdMaxDACGainValue and 0, with format "0.0000" and no unit.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        Dim tb1 As System.Windows.Forms.TextBox

        tb1 = CType(sender, System.Windows.Forms.TextBox)

        Dim sName As String
        sName = mod_Functions_StringRight(tb1.Name, tb1.Name.Length - 4)

        If bFormCompletelyLoaded Then
            tb1.Text = mod_Strings_CheckAndFormatValue(tb1.Text, _
                                                       cdMaxDACGainValue, _
                                                       0, _
                                                       "The " & sName & " value must not", _
                                                       "", _
                                                       "0.0000", _
                                                       "DAC " & sName, _
                                                       False)
        End If

    End Sub

    ''' <summary>
    ''' Shared by the four offset boxes and built the same way as the gain handler. The bounds here
    ''' are 10 and cdMinDACOffsetValue, again with format "0.0000" and no unit.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        Dim tb1 As System.Windows.Forms.TextBox

        tb1 = CType(sender, System.Windows.Forms.TextBox)

        Dim sName As String
        sName = mod_Functions_StringRight(tb1.Name, tb1.Name.Length - 4)

        If bFormCompletelyLoaded Then
            tb1.Text = mod_Strings_CheckAndFormatValue(tb1.Text, _
                                                       10, _
                                                       cdMinDACOffsetValue, _
                                                       "The " & sName & " value must not", _
                                                       "", _
                                                       "0.0000", _
                                                       "DAC " & sName, _
                                                       False)
        End If

    End Sub

#End Region


End Class
End Namespace
