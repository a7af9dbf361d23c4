' Turns the values on this form into "WR" commands in the USB send buffer, each addressed by the
' USI and module numbers in strctModulePosition. Values come from three places: text boxes parsed
' into numbers, thresholds read through the shared InterlocklistControl, and the selected indexes
' of multiplexer controls. Several values are joined as hex strings into one field in a fixed
' order. Leave handlers check and reformat text box entries against ranges, but only once
' bFormCompletelyLoaded is set. The set-value buttons call the same checker directly before
' sending, so the number sent is parsed from the reformatted text.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region " UNIQUE CODE "


#Region " Write module parameters "

    ''' <summary>
    ''' Sends eight comparator thresholds as one FSP077 field. It moves the shared
    ''' InterlocklistControl to each interlock bit in turn and copies that bit's threshold into the
    ''' array.
    ''' </summary>
    Friend Sub WriteFSP077_Generic_ADCs_ComparatorThresholds()
        ' Haupt-Programmierung.
        Dim adReturnChannel_ComparatorThresholds(0 To 10) As Double

        For i As Integer = 0 To 7
            ' The bit index is set before the read, and the threshold property is taken only after
            ' the read. For example, i = 3 loads bit 19 and stores its threshold in element 3.
            ' Changing the order would store the values under the wrong channels.
            InterlocklistControl.piInterlockBitIndex = 16 + i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            adReturnChannel_ComparatorThresholds(i) = InterlocklistControl.pdInterlockComparatorThresholdSetValue
        Next

        ' Channels are joined in the order 1, 0, 3, 2, 5, 4, 7, 6, so within each pair the odd
        ' channel comes first. Keep this order if channels are added or moved. The converter gets
        ' the same 11.0 / -11.0 limits, 32 and factor as the set values and DAC offsets. The only
        ' difference is 4 where those pass 6.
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

    ''' <summary>
    ''' Calls the checker with the text box as sender, because that routine casts sender to TextBox
    ''' and builds its message from the box name. The conversion below therefore reads the already
    ''' formatted text. Before the form has loaded, the check is skipped and the raw text is parsed
    ''' as typed.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click

        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' FSP030 - SetValue. A
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence as channel A: check and format tbo_SetValueB, then send it to FSP031 with the
    ''' same conversion arguments.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click

        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        ' FSP031 - SetValue. B
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence for channel C, sent to FSP032. Only the text box and the field name change
    ''' from the A and B handlers.
    ''' </summary>
    Private Sub btn_WriteSetValueC_Click() Handles btn_WriteSetValueC.Click

        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)

        ' FSP032 - SetValue. C
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same sequence for channel D, sent to FSP033. The ±11 check in tbo_SetValueX_Leave matches
    ''' the ±11 limits given to the converter.
    ''' </summary>
    Private Sub btn_WriteSetValueD_Click() Handles btn_WriteSetValueD.Click

        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)

        ' FSP033 - SetValue. D
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D",
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Has no Handles clause in this code, so it runs when the four set-value buttons call it. It
    ''' takes a label from the box name minus its first four characters: "tbo_SetValueA" has 13
    ''' characters, and keeping the right 9 gives "SetValueA".
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim stbo_SetValue_x As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        Dim iSourceLen As Integer
        Dim strMsgIntro As String

        iSourceLen = stbo_SetValue_x.Name.Length

        ' Depends on the naming rule that every box starts with a four-character prefix such as
        ' "tbo_". A box named otherwise would get a clipped or wrong label.
        strMsgIntro = mod_Functions_StringRight(stbo_SetValue_x.Name, iSourceLen - 4)

        ' Content was entered.
        If bFormCompletelyLoaded Then
            ' The value must lie between -11 and 11, uses the unit "V" and is formatted as "0.00".
            ' The trailing False is passed the same way by all three checkers here.
            stbo_SetValue_x.Text = mod_Strings_CheckAndFormatValue(stbo_SetValue_x.Text, 11, -11, "The """ & strMsgIntro & """ value must not", "V", "0.00", strMsgIntro, False)
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all four DAC gain boxes. The label comes from the name the same way, so
    ''' "tbo_DACGain_4" gives "DACGain_4" and the descriptor becomes "DAC DACGain_4".
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave,
                                                                                                                 tbo_DACGain_3.Leave,
                                                                                                                 tbo_DACGain_1.Leave,
                                                                                                                 tbo_DACGain_2.Leave

        Dim stbo_DAC_x_GainBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        Dim iSourceLen As Integer
        Dim strMsgIntro As String

        iSourceLen = stbo_DAC_x_GainBox.Name.Length

        strMsgIntro = mod_Functions_StringRight(stbo_DAC_x_GainBox.Name, iSourceLen - 4)

        If bFormCompletelyLoaded Then
            Dim sUnit As String = ""
            Dim sText As String = "The " & strMsgIntro & " value must not"
            Dim sDescritptor As String = "DAC " & strMsgIntro
            ' Gain must lie between 0 and cdMaxDACGainValue, with no unit and four decimals. The
            ' formatted text is what btn_WriteDACConfigurationIntoModuleRAM_Click later scales by
            ' 4194304.
            stbo_DAC_x_GainBox.Text = mod_Strings_CheckAndFormatValue(stbo_DAC_x_GainBox.Text, cdMaxDACGainValue, 0, sText, sUnit, "0.0000", sDescritptor, False)
        End If

    End Sub

    ''' <summary>
    ''' Shared by all four DAC offset boxes. It labels and checks them the same way as the gain
    ''' handler, but with a different range.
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
            ' The allowed range is cdMinDACOffsetValue to 10. When sending, the offset is
            ' converted with the ±11 limits used for the set values.
            stbo_DAC_x_OffsetBox.Text = mod_Strings_CheckAndFormatValue(stbo_DAC_x_OffsetBox.Text, 10, cdMinDACOffsetValue, sText, sUnit, "0.0000", sDescritptor, False)
        End If
    End Sub

    ''' <summary>
    ''' Sends two DAC fields in turn. FSP072 holds the output inversion flags plus the source
    ''' multiplexer choices, and FSP073 holds gain and offset for each DAC. Both are built from the
    ''' current control states, with no check step, so they rely on the Leave handlers having
    ''' formatted the boxes.
    ''' </summary>
    Friend Sub btn_WriteDACConfigurationIntoModuleRAM_Click() Handles btn_WriteDACConfigurationIntoModuleRAM.Click

        ' FSP072 - DAC x source selection multiplexer.
        Dim lDACSourceMultiplexerValue As Long = 0

        ' Each DAC's inverted-output flag gives the value for its own bit position, 0 for DAC1 up
        ' to 3 for DAC4. The four values are added into one number.
        lDACSourceMultiplexerValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lDACSourceMultiplexerValue = lDACSourceMultiplexerValue + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lDACSourceMultiplexerValue = lDACSourceMultiplexerValue + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lDACSourceMultiplexerValue = lDACSourceMultiplexerValue + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' The combined inversion value is sent as two hex characters first. The multiplexer
        ' indexes follow from DAC4 down to DAC1, so the highest channel comes first.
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
    ''' The whole parameter send is delegated to SendModuleParameters, with False as its only
    ''' argument.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Sends four fixed configuration words to the same FSP070 field, one after another in the
    ''' order written. It does nothing before the form has finished loading. Because it is Friend
    ''' and not tied to event arguments, other code can call it besides the button.
    ''' </summary>
    Friend Sub Configure_ICJX_Chip() Handles btn_ConfigureICJXChipWithStaticDefaultValues.Click
        ' Configure front end to accept very fast chagnes of input
        If bFormCompletelyLoaded = True Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "768000")
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "6C0000")
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "780800")
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_ICJX_WR_Config", "00F000")
        End If
    End Sub

    ''' <summary>
    ''' Writes the backchannel configuration into the modules RAM.
    ''' </summary>
    Public Sub WriteUSIHighSpeedReturnChannelConfiguration()

        ' FSP074 - Back channel Control.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_BackChannel_InputSourceSelectionMultiplexer", HighspeedOutputMuxControl6.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighspeedOutputMuxControl5.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighSpeedReturnChannelPreMuxOut4.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighSpeedReturnChannelPreMuxOut3.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                                                                     HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue())


        ' FSP075 - High speed input source selection.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_HighSpeed_IncomingChannel_SourceSelectionMux", "0" &
                                                                                                                     MuxControl_HighspeedInput_3.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                     MuxControl_HighspeedInput_2.f_sMuxSelectedIndexAsHexValue() &
                                                                                                                     MuxControl_HighspeedInput_1.f_sMuxSelectedIndexAsHexValue())

    End Sub

    ''' <summary>
    ''' Both dummy-module buttons share this handler. It passes the form's own name, so the setup
    ''' form can tell which module made the request.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI_CH_C.Click, btn_DefineHS_DummyModuleUSI_CH_B.Click

        ' Define Dummy Module USI Setup on the setup form.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)

    End Sub

    ''' <summary>
    ''' The button only triggers the return-channel routine, so the FSP074 and FSP075 fields can
    ''' also be sent without using this button.
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteUSIHighSpeedReturnChannelConfiguration()
    End Sub

#End Region

#End Region

End Class
End Namespace
