' Fills the selector lists for the high-speed link channels and the four DAC outputs, checks the
' DAC gain and comparator threshold text boxes, and sends the chosen settings to the module as hex
' register strings. Each send builds one string from the current control states and hands it to
' mod_Events_WriteIntoUSBSendBuffer with a "WR" command and the register name, addressed by
' strctModulePosition's USI and module numbers. The init routines must fill the lists before any
' send, because each write reads the selections from those lists. bFormCompletelyLoaded decides
' whether edit handlers highlight or re-check a field, so events raised while the form loads leave
' fields unmarked. A calibration or measurement event from the ADC user control turns the
' high-speed back channel off at its start and writes the configured selection back at its end.
#Region " Option Strict On "

Option Strict On

#End Region

#Region " Imports "

Imports System.Math
Imports System.Collections
Imports NationalInstruments.NI4882
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data


#End Region


Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Globals for all USIHighSpeed channel
    '************************************

#Region "1.ZFC Directory"
    ' ''INFOS frm_ZFCPortA_7_4.vb(Page 1 of 12) : 

    ' ''Globals for all DAC channels
    ' ''************************

#Region "ADCCalibration"
    ' ''INFOS frm_ZFCPortA_7_4.vb(Page 3 of 12) : 


#End Region



#Region "Interface Functions"
    ' ''INFOS frm_ZFCPortA_7_4.vb(Page 7 of 12) : 


#End Region

#End Region

#Region "A. Useroutines of frm_ZFCPortA_7_4->Setup->FSP007_Dummy Module USI Connection->FSP070_HS_BackCH_MuxSel,FSP071_HS_IncomCH_MuxSel"

#Region "1. Declare of frm_ZFCPortA_7_4->Setup->FSP007_Dummy Module USI Connection->FSP070_HS_BackCH_MuxSel,FSP071_HS_IncomCH_MuxSel-Variables and Constants"
    '************************************
#End Region


#Region "2.Initialisation ofUSI HighSpeed channel"
    ''' <summary>
    ''' Clears each list before adding, so calling this again rebuilds the lists instead of
    ''' appending duplicates. The four lists are filled here and read later by
    ''' WriteFSP070_FSP071_USIHighSpeedChannelConfiguration.
    ''' </summary>
    Private Sub USIHighSpeed_Init()
        '
        '   "SOURCE 1 of the Muxdata"
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Clear()
        ' "Disabled" takes list position 0, so each later entry sits one place above the number in
        ' its trailing comment; for example "SetValue Ctrl 1" is at position 3 but marked 2.
        ' Inserting or reordering entries moves every later position, and that changes what the
        ' write routine reads for an existing selection.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value (18b)")                        '0
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("High Speed Input A")                           '1 for current share support
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("SetValue Ctrl 1")                              '2
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ActValue Ctrl 1")                              '3
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Multiplied Dev Ctrl 1")                        '4
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_P_Part")                                '5
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_I_Part")                                '6
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Ctrl_1_PI_Part")                               '7
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value Calibrated")                   '8
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompNegIn")                    '9
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Field Act Value CompPosIn")                    '10
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("U_ZW_Average")                                 '11
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("Incoming ADC Value")                           '12
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("I_Load_Average")                               '13
        ' Sixteen entries in all, positions 0 to 15, so any selection fits in a single hex digit.
        MuxControl_SendingHS_USI1_Up.pcboMuxItems.Add("ZeroField ActValue (16b)")                     '14
        '
        '   "SOURCE 2 of the Muxdata"
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Clear()
        ' Matches the Up source list entry for entry, except that position 2 is High Speed Input B
        ' instead of A; keep the two lists aligned when adding entries.
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Disabled")
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value (18b)")                        '0
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("High Speed Input B")                           '1 for current share support
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("SetValue Ctrl 1")                              '2
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ActValue Ctrl 1")                              '3
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Multiplied Dev Ctrl 1")                        '4
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_P_Part")                                '5
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_I_Part")                                '6
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Ctrl_1_PI_Part")                               '7
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value Calibrated")                   '8
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompNegIn")                    '9
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Field Act Value CompPosIn")                    '10
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("U_ZW_Average")                                 '11
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("Incoming ADC Value")                           '12
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("I_Load_Average")                               '13
        MuxControl_SendingHS_USI1_Dw.pcboMuxItems.Add("ZeroField ActValue (16b)")                     '14
        '
        '   "DESTINATION 1 of the Muxdata"
        MuxControl_HighspeedInput_A.pcboMuxItems.Clear()
        ' The destination lists are shorter, six entries at positions 0 to 5, and they name a
        ' different set of signals from the source lists.
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt(20b)")                           '0
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Up (14b)")                       '1
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("Incoming HS Dt Dw (14b)")                       '2 not assigned
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_030_SetValue_A")                            '3
        MuxControl_HighspeedInput_A.pcboMuxItems.Add("FSP_031_SetValue_B")                            '4
        '
        '   "DESTINATION 2 of the Muxdata"
        MuxControl_HighspeedInput_B.pcboMuxItems.Clear()
        ' Same entries and order as the High Speed Input A list.
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Disabled")
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt(20b)")                           '0
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Up (14b)")                       '1
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("Incoming HS Dt Dw (14b)")                       '2
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_030_SetValue_A")                            '3
        MuxControl_HighspeedInput_B.pcboMuxItems.Add("FSP_031_SetValue_B")                            '4

    End Sub
#End Region

#Region "3.Writing Register starts for USIHighSpeed_Configuration"

    ''' <summary>
    ''' Sends two registers in turn, each built by joining the hex selection strings of two lists.
    ''' The Dw or B selection comes first and the Up or A selection last, so the Up and A choices
    ''' fill the rightmost characters. Swapping the operands would swap which hardware channel each
    ''' list drives. The ADC calibration handler also calls this to restore the back channel.
    ''' </summary>
    Private Sub WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        ' FSP070 is the register the calibration handler overwrites with a fixed value, so
        ' whatever is written here is also what is restored when calibration ends.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", Me.MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue & Me.MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HS_IncomCH_MuxSel", Me.MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue & Me.MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub


    ''' <summary>
    ''' Sends whatever is selected at the moment of the click; it does not check for an empty
    ''' selection before sending.
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
    End Sub
#End Region

#End Region

#Region "B. Useroutines of frm_ZFCPortA_7_4->Setup->BF1_USI-HighSpeedConfiguration->FSP->"
#Region "1.Declaration il here"
    '************************************
    '"Dummy USI Module connection definitions"
#End Region

#Region "2.Writing Register starts for DUMMY module USI Connection"
    ''' <summary>
    ''' The Handles clause binds this to btn_DefineHS_DummyModuleUSI2, even though the method name
    ''' differs from the button name.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click

        ' Passes only the form's Name, so the module routine has to locate this form's module from
        ' that name.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)

    End Sub
#End Region
#End Region

#Region "C. Useroutines of frm_ZFCPortA_7_4->Setup->BF3_DigitalInputConfiguration->FSP005_Dig_Inp_Threshold, FSP057_DigInpFilter"
#Region "1.Declaration"

#End Region

#Region "2. DigitalInputConfiguration BF3 routines. Initialisation ofDigitalInputConfiguration channels"


#End Region

#Region "3.Writing Register starts for DigitalInputConfiguration"


#End Region
#End Region

#Region "D. Useroutines of frm_ZFCPortA_7_4->Setup->BF4_DACOffsetGainConfiguration->FSP771, ...."
#Region "1.Declaration il here"
#End Region

#Region "2. Initialisation of DACOffset and Gain channels"
    ''' <summary>
    ''' Builds the four DAC source lists. Each starts with "Disabled" at position 0 and holds
    ''' sixteen entries, positions 0 to 15. WriteFSP066_FSP067_DAC_Settings reads these lists, so
    ''' they must be filled before it runs.
    ''' </summary>
    Private Sub DACOffsetGain_Init()
        '
        '   "DACOUtput_1"
        MuxControlDAC1.pcboMuxItems.Clear()
        ' These lists differ from the high-speed source lists. There is no "Field Act Value (18b)"
        ' entry, both high-speed inputs A and B are listed, and the averaged signals are named
        ' U_ZW and I Load. A given position therefore does not mean the same signal in both sets.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input A")                           '0'
        MuxControlDAC1.pcboMuxItems.Add("High Speed Input B")                       '1
        MuxControlDAC1.pcboMuxItems.Add("SetValue Ctrl 1")                              '2'
        MuxControlDAC1.pcboMuxItems.Add("ActValue Ctrl 1")                              '3
        MuxControlDAC1.pcboMuxItems.Add("Multiplied Dev Ctrl 1")                           '4'
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_P_Part")                              '5
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_I_Part")                               '6
        MuxControlDAC1.pcboMuxItems.Add("Ctrl_1_PI_Part")                               '7
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value Calibrated")                   '8
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompNegIn")                    '9
        MuxControlDAC1.pcboMuxItems.Add("Field Act Value CompPosIn")                    '10
        MuxControlDAC1.pcboMuxItems.Add("U_ZW")                                         '11
        MuxControlDAC1.pcboMuxItems.Add("Incoming ADC Value")                           '12
        MuxControlDAC1.pcboMuxItems.Add("I Load")                                       '13'
        MuxControlDAC1.pcboMuxItems.Add("ZeroField ActValue (16b)")                     '14
        '
        '   "DACOUtput_2"
        MuxControlDAC2.pcboMuxItems.Clear()
        ' Same entries and order as DAC1; the four DAC lists must stay identical so that a
        ' position means the same source on every output.
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input A")                           '0'
        MuxControlDAC2.pcboMuxItems.Add("High Speed Input B")                       '1
        MuxControlDAC2.pcboMuxItems.Add("SetValue Ctrl 1")                              '2'
        MuxControlDAC2.pcboMuxItems.Add("ActValue Ctrl 1")                              '3
        MuxControlDAC2.pcboMuxItems.Add("Multiplied Dev Ctrl 1")                           '4'
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_P_Part")                              '5
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_I_Part")                               '6
        MuxControlDAC2.pcboMuxItems.Add("Ctrl_1_PI_Part")                               '7
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value Calibrated")                   '8
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompNegIn")                    '9
        MuxControlDAC2.pcboMuxItems.Add("Field Act Value CompPosIn")                    '10
        MuxControlDAC2.pcboMuxItems.Add("U_ZW")                                         '11
        MuxControlDAC2.pcboMuxItems.Add("Incoming ADC Value")                           '12
        MuxControlDAC2.pcboMuxItems.Add("I Load")                                       '13'
        MuxControlDAC2.pcboMuxItems.Add("ZeroField ActValue (16b)")                     '14
        '
        '   "DACOUtput_3"
        MuxControlDAC3.pcboMuxItems.Clear()
        ' Third copy of the same sixteen-entry list.
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input A")                           '0'
        MuxControlDAC3.pcboMuxItems.Add("High Speed Input B")                       '1
        MuxControlDAC3.pcboMuxItems.Add("SetValue Ctrl 1")                              '2'
        MuxControlDAC3.pcboMuxItems.Add("ActValue Ctrl 1")                              '3
        MuxControlDAC3.pcboMuxItems.Add("Multiplied Dev Ctrl 1")                           '4'
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_P_Part")                              '5
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_I_Part")                               '6
        MuxControlDAC3.pcboMuxItems.Add("Ctrl_1_PI_Part")                               '7
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value Calibrated")                   '8
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompNegIn")                    '9
        MuxControlDAC3.pcboMuxItems.Add("Field Act Value CompPosIn")                    '10
        MuxControlDAC3.pcboMuxItems.Add("U_ZW")                                         '11
        MuxControlDAC3.pcboMuxItems.Add("Incoming ADC Value")                           '12
        MuxControlDAC3.pcboMuxItems.Add("I Load")                                       '13'
        MuxControlDAC3.pcboMuxItems.Add("ZeroField ActValue (16b)")                     '14
        '
        '   "DACOUtput_4"
        MuxControlDAC4.pcboMuxItems.Clear()
        ' Fourth copy; any entry added to one DAC list must be added to all four in the same
        ' place.
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input A")                           '0'
        MuxControlDAC4.pcboMuxItems.Add("High Speed Input B")                       '1
        MuxControlDAC4.pcboMuxItems.Add("SetValue Ctrl 1")                              '2'
        MuxControlDAC4.pcboMuxItems.Add("ActValue Ctrl 1")                              '3
        MuxControlDAC4.pcboMuxItems.Add("Multiplied Dev Ctrl 1")                           '4'
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_P_Part")                              '5
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_I_Part")                               '6
        MuxControlDAC4.pcboMuxItems.Add("Ctrl_1_PI_Part")                               '7
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value Calibrated")                   '8
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompNegIn")                    '9
        MuxControlDAC4.pcboMuxItems.Add("Field Act Value CompPosIn")                    '10
        MuxControlDAC4.pcboMuxItems.Add("U_ZW")                                         '11
        MuxControlDAC4.pcboMuxItems.Add("Incoming ADC Value")                           '12
        MuxControlDAC4.pcboMuxItems.Add("I Load")                                       '13'
        MuxControlDAC4.pcboMuxItems.Add("ZeroField ActValue (16b)")                     '14
        '
    End Sub

#End Region

#Region "3.Writing Register starts for RegulationConfiguration"
    '
    Private Sub tbo_DAC_Gain_x_TextBoxLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                            Handles tbo_DAC_Gain_1.Leave, _
                                                    tbo_DAC_Gain_2.Leave, _
                                                    tbo_DAC_Gain_3.Leave, _
                                                    tbo_DAC_Gain_4.Leave
        '
        Dim tb As TextBox = CType(sender, TextBox)
        ' Takes the rightmost Length-4 characters of the control name, which drops the "tbo_"
        ' prefix. For example "tbo_DAC_Gain_1" has 14 characters, so the last 10 remain and
        ' "DAC_Gain_1" is used in the message and caption. A control renamed without that
        ' four-character prefix would show a clipped or wrong label.
        Dim sVisibleText As String = mod_Functions_StringRight(tb.Name, tb.Name.Length - 4)
        '
        tb.Text = mod_Strings_CheckAndFormatValue(tb.Text, cdMaxDACGainValue, 0, "The " & sVisibleText & " value must not", "", "", "ZFC DAC " & sVisibleText, False)
        '
    End Sub
#Region "DAC Gain and offset Register starts. Dt.2010.01.21"


    ''' <summary>
    ''' Sends two registers in order: the source selection with invert flags (FSP066), then gain and
    ''' offset for all four DACs (FSP067). It reads the text boxes as they stand at the click, so a
    ''' value still being typed in a box that has not lost focus has not passed the gain check yet.
    ''' </summary>
    Private Sub WriteFSP066_FSP067_DAC_Settings()
        ' Collects one invert flag per DAC; mod_Functions_GenerateBitValue is called with
        ' positions 0 to 3 for DAC1 to DAC4 and the results are added together.
        Dim lNo_InverseModeCBState As Long = 0
        '
        lNo_InverseModeCBState = mod_Functions_GenerateBitValue(0, Me.MuxControlDAC1.pbInvertedOutput)
        ' Uses += because each DAC has its own position, so the sum combines all four flags
        ' without any of them overwriting another.
        lNo_InverseModeCBState += mod_Functions_GenerateBitValue(1, Me.MuxControlDAC2.pbInvertedOutput)
        lNo_InverseModeCBState += mod_Functions_GenerateBitValue(2, Me.MuxControlDAC3.pbInvertedOutput)
        ' The combined value is written as two hex digits in front of the four selections, DAC4
        ' first and DAC1 last, so DAC1's selection ends up in the rightmost character.
        lNo_InverseModeCBState += mod_Functions_GenerateBitValue(3, Me.MuxControlDAC4.pbInvertedOutput)
        '

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lNo_InverseModeCBState, 2) & Me.MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & Me.MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & Me.MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & Me.MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)


        ' Each gain is scaled by 4194304 (2 to the 22nd) and written as six hex digits. A gain of
        ' 1.0 gives 4194304, which is 400000 hex; 0.5 gives 2097152, which is 200000 hex. CLng
        ' rounds to the nearest whole number, and a half rounds to the even neighbour. Each offset
        ' goes through mod_Convert_DoubleToHexString with the same fixed arguments for every
        ' channel. The pairs run from DAC4 down to DAC1, gain before offset in each pair.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(Me.tbo_DAC_Gain_4.Text) * 4194304.0), 6) & _
                                                                                                                       mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_DAC_Offset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                                       mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(Me.tbo_DAC_Gain_3.Text) * 4194304.0), 6) & _
                                                                                                                       mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_DAC_Offset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                                       mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(Me.tbo_DAC_Gain_2.Text) * 4194304.0), 6) & _
                                                                                                                       mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_DAC_Offset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                                                       mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(Me.tbo_DAC_Gain_1.Text) * 4194304.0), 6) & _
                                                                                                                       mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_DAC_Offset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Only sends; the selections and texts are taken from the controls as they stand when the
    ''' button is clicked.
    ''' </summary>
    Private Sub btn_WriteDACConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteDACConfigurationIntoModuleRAM.Click

        ' Writes FSP066 and FSP067 in one call, so both registers always go out together.
        WriteFSP066_FSP067_DAC_Settings()

    End Sub
#End Region
#End Region

#End Region

#Region "E. Useroutines of frm_ZFCPortA_7_4->Setup->BF6_DigitalCompConfiguration,BF7_SetvalCheck->FSP->"
#Region "1.Declaration"


#End Region


#Region "2. DigitalComp. Initialisation ofDigital Comparator Threshold Setvalues 1...4"
    ''' <summary>
    ''' Only walks the tab's direct children, so a text box or check box placed inside a group box
    ''' or panel on the tab is not reset.
    ''' </summary>
    Private Sub ComparatorThresholdSetValue_n_Init()

        ' Each text box is whitened before its text is set. Setting the text raises TextChanged,
        ' which turns the box salmon only once bFormCompletelyLoaded is set.
        For Each cCtl As Control In tab_DigitalComp.Controls
            If TypeOf (cCtl) Is TextBox Then
                cCtl.BackColor = Color.White
                ' Formats zero with "0.00" under the current culture, so the decimal separator
                ' follows the system settings, for example "0,00" where a comma is the separator.
                cCtl.Text = (0).ToString("0.00")
            End If

            ' Check boxes are only recoloured here; their checked state is left as it was.
            If TypeOf (cCtl) Is CheckBox Then
                cCtl.BackColor = Color.White
            End If
        Next

    End Sub

#End Region

#Region "3.Writing Register starts for Set Threshold l1.n "
    ''' <summary>
    ''' Shared Leave handler for all eight threshold boxes. It re-checks and reformats the text only
    ''' after the form has fully loaded, so focus changes during loading do not raise messages.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValue_n_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ComparatorNegThresholdSetValue1.Leave, _
                                                                                            tbo_ComparatorNegThresholdSetValue2.Leave, _
                                                                                            tbo_ComparatorNegThresholdSetValue3.Leave, _
                                                                                            tbo_ComparatorNegThresholdSetValue4.Leave, _
                                                                                            tbo_ComparatorPosThresholdSetValue1.Leave, _
                                                                                            tbo_ComparatorPosThresholdSetValue2.Leave, _
                                                                                            tbo_ComparatorPosThresholdSetValue3.Leave, _
                                                                                            tbo_ComparatorPosThresholdSetValue4.Leave

        ' While the form is still loading this handler does nothing, so values set by
        ' initialisation code are not validated here.
        If bFormCompletelyLoaded Then
            '

            Dim tb As TextBox = CType(sender, TextBox)
            ' Drops the four-character "tbo_" prefix, so "tbo_ComparatorPosThresholdSetValue1"
            ' becomes "ComparatorPosThresholdSetValue1" for the message text and caption.
            Dim sVisibleText As String = mod_Functions_StringRight(tb.Name, tb.Name.Length - 4)
            '
            tb.Text = mod_Strings_CheckAndFormatValue(tb.Text, 10, cdComparatorXnMinTreshold, "The " & sVisibleText & " value must not", "V", "0.00", "Comparator threshold settings - " & sVisibleText, False)
            '
        End If

    End Sub

    ''' <summary>
    ''' Marks any edited threshold box salmon to show its value has changed since the last reset.
    ''' Nothing in the code shown here turns it back, and ComparatorThresholdSetValue_n_Init makes
    ''' it white again.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValue_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ComparatorNegThresholdSetValue1.TextChanged, _
                                                                                                tbo_ComparatorNegThresholdSetValue2.TextChanged, _
                                                                                                tbo_ComparatorNegThresholdSetValue3.TextChanged, _
                                                                                                tbo_ComparatorNegThresholdSetValue4.TextChanged, _
                                                                                                tbo_ComparatorPosThresholdSetValue1.TextChanged, _
                                                                                                tbo_ComparatorPosThresholdSetValue2.TextChanged, _
                                                                                                tbo_ComparatorPosThresholdSetValue3.TextChanged, _
                                                                                                tbo_ComparatorPosThresholdSetValue4.TextChanged
        ' The same loading guard as the Leave handler, so text written during initialisation does
        ' not mark fields as changed.
        If bFormCompletelyLoaded Then
            '
            Dim tb As TextBox = CType(sender, TextBox)
            ' The colour is only a visual marker and has no effect on what
            ' WriteFSP065_ComparatorSettingsIntoModuleRAM sends.
            tb.BackColor = Color.LightSalmon
            '
        End If
    End Sub


    ''' <summary>
    ''' Marks the check box as changed once the form is loaded, then always brings the enabled state
    ''' of all four comparator rows up to date. That second step also runs during loading, so the
    ''' rows match their check boxes from the start.
    ''' </summary>
    Private Sub chk_ComparatorEnable_n_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                               Handles chk_ComparatorEnable1.CheckedChanged, _
                                                       chk_ComparatorEnable2.CheckedChanged, _
                                                       chk_ComparatorEnable3.CheckedChanged, _
                                                       chk_ComparatorEnable4.CheckedChanged

        ' The sender is cast directly, so this handler may only be wired to CheckBox events.
        Dim chk As CheckBox = CType(sender, CheckBox)
        Dim sDigit As String = mod_Functions_StringRight(chk.Name, 1)

        '
        If bFormCompletelyLoaded Then
            ' Only the check box that changed is coloured; the refresh call that follows updates
            ' every row.
            chk.BackColor = Color.LightSalmon
        End If

        ' Updates all four rows instead of only the one clicked, which keeps the rows consistent
        ' however the check state was set.
        ComparatorEnableDisable_n()
        '
    End Sub
    ''' <summary>
    ''' For each comparator 1 to 4, looks up its two labels, two threshold boxes and two unit labels
    ''' by name on tab_DigitalComp. Each one is enabled exactly when that comparator's enable box is
    ''' checked. A name lookup that finds nothing returns Nothing, and setting Enabled on it then
    ''' throws. So renaming any of these controls, or moving it off the tab's direct children,
    ''' breaks this routine.
    ''' </summary>
    Private Sub ComparatorEnableDisable_n()
        '
        Dim lN As Integer = 0
        '
        For lN = 1 To 4
            '
            CType(tab_DigitalComp.Controls("lbl_Comparator" & CStr(lN)), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & CStr(lN)), CheckBox).Checked
            ' The lookup names are built from a prefix plus the digit, so controls for comparator
            ' n must end in n, for example "lbl_ComparatorName3".
            CType(tab_DigitalComp.Controls("lbl_ComparatorName" & CStr(lN)), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & CStr(lN)), CheckBox).Checked
            ' The threshold boxes stay enabled for editing only while their comparator is enabled.
            ' A disabled box still holds its text, and the write routine sends it.
            CType(tab_DigitalComp.Controls("tbo_ComparatorPosThresholdSetValue" & CStr(lN)), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & CStr(lN)), CheckBox).Checked
            CType(tab_DigitalComp.Controls("tbo_ComparatorNegThresholdSetValue" & CStr(lN)), TextBox).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & CStr(lN)), CheckBox).Checked
            ' The unit labels follow the same name pattern with "V" before the digit, for example
            ' "lbl_ComparatorPosThresholdSetValueV2".
            CType(tab_DigitalComp.Controls("lbl_ComparatorPosThresholdSetValueV" & CStr(lN)), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & CStr(lN)), CheckBox).Checked

            ' The negative-threshold unit label is handled the same way, so every row has six
            ' controls driven by one check box.
            CType(tab_DigitalComp.Controls("lbl_ComparatorNegThresholdSetValueV" & CStr(lN)), Label).Enabled = CType(tab_DigitalComp.Controls("chk_ComparatorEnable" & CStr(lN)), CheckBox).Checked

        Next

    End Sub

    ''' <summary>
    ''' Declared with no parameters; Visual Basic still allows it to handle the Click event, because
    ''' it ignores the sender and event arguments.
    ''' </summary>
    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click() Handles btn_WriteComparatorSettingsIntoModuleRAM.Click
        ' Sends the comparator settings from the current control states, whatever their highlight
        ' colour.
        WriteFSP065_ComparatorSettingsIntoModuleRAM()
    End Sub

    ''' <summary>
    ''' Builds FSP065 from the four comparators, comparator 4 first and comparator 1 last. Each
    ''' group is the enable flag as two hex digits, then the negative threshold, then the positive
    ''' threshold. The thresholds are converted with the same fixed arguments and a width of 4,
    ''' narrower than the 6 used for the DAC offsets. The text boxes are parsed at send time, so a
    ''' box holding text that has not yet passed the Leave check is sent as it stands.
    ''' </summary>
    Private Sub WriteFSP065_ComparatorSettingsIntoModuleRAM()

        ' The flag uses position 0 for every comparator, because each flag gets its own two-digit
        ' field instead of sharing one value.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_CompThrs", _
        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable4.Checked), 2) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorNegThresholdSetValue4.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorPosThresholdSetValue4.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09) & _
        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable3.Checked), 2) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorNegThresholdSetValue3.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorPosThresholdSetValue3.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09) & _
        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable2.Checked), 2) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorNegThresholdSetValue2.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorPosThresholdSetValue2.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09) & _
        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnable1.Checked), 2) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorNegThresholdSetValue1.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09) & _
        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(Me.tbo_ComparatorPosThresholdSetValue1.Text), 4, _
                11, _
                -11, _
                32, 5.122274161577754E-09))


    End Sub

#End Region

#End Region


#Region "G. Useroutines of frm_ZFCPortA_7_4->Setup->BF3_Digital Comp 1...4 HighSpeedConfiguration->FSP_Dig_Comp_1...4"
#Region "1.Declare New Frame of HIGH SPEED streaming Link 1...n"

#End Region

#Region "2. RegulationConfiguration BF4 routines. Initialisation of RegulationConfiguration channels(1)"
#End Region

#Region "3.Writing Register starts for RegulationConfiguration 1 until n"

#End Region
#End Region


#Region "E. Useroutines of frm_ZFCPortA_7_4->Setup->Regulationsetvalue-> related to FSP_SetValue_1 ... n"
#Region "1.Declaration"

#End Region

#Region "2. SetPoint structure 1 until n"

#End Region

#Region "3.Writing Register starts for  FSP_ZF_REF_SetValueState(1)"

#End Region
#End Region

#Region "F. Useroutines of frm_ZFCPortA_7_4->Setup->Normalization11"
#Region "1.Declaration"

#End Region


#Region "3.Writing Register starts for Normalize 1 ... n"

#End Region
#End Region


#Region "G. Useroutines of frm_ZFCPortA_7_4->Setup->Normalization 1...6"

#Region "3.Writing Register starts for Normalize 1 ... n"

#End Region
#End Region


#Region "Useroutines of frm_ZFCPortA_7_4->Setup-> FSP_Dig_Comp_1 ... n"


#End Region


#Region "Useroutines of frm_ZFCPortA_7_4->Setup-> FSP_Dig_Comp_1 ... n"
#Region "1.Declaration"

#End Region


#Region "2. DigitalComp. Initialisation ofDigital Comparator channels (1)"

#End Region

#Region "3.Writing Register starts for DigComp1 ... n"

#End Region
#End Region


#Region "PID Controller 1...n"
#Region "1. Declaration of PID-Regulation EXTENDED Regulation of Frm_ZFCPortA_7_2"


#End Region    ' 1.

#Region "3.n.Writing Register starts for Regulation206 PIDController Factor Values"

#End Region

#Region "4.n. Error Handling for-PIDController Factor ítems"


#End Region    '4.
#End Region


#Region "generic ADC controls, Dt. 2010.06.08"

    ''' <summary>
    ''' One handler serves both the calibration event and the data-measurement event of the ADC user
    ''' control. bBooleanArg true means the start was detected, and the back channel register is
    ''' then set to a fixed value. False means the end, and the register is rebuilt from the current
    ''' list selections. The restore reads the lists at the moment the event ends, so any selection
    ''' change made during calibration is what gets written back, not the value in force before.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_uc_StartOrEndOf_xxx_Detected(ByVal sender As Object, ByVal e As Power_Config_Advanced.MyGenericEventArgs) Handles UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, _
                                                                                                                                                                UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        '
        If e.bBooleanArg Then
            '
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", "11") 'Switch OFF-0x11 HIGH SPEED
        Else
            '
            WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
            '
        End If
        '
    End Sub

#Region "generic ADC controls"
    '
    Private Sub btn_WR_genericADCAvCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WR_genericADCAvCfg.Click
        '
        WriteFSP091_GenericADC_AverageCfg()
        '
    End Sub
    '
#End Region

#End Region

    ''' <summary>
    ''' Sends FSP091 as four pairs of hex digits, in the order field actual value, load current,
    ''' external ADC and U_ZW. Each pair is a one-digit flag from the check box followed by the
    ''' averaging selection. The selection index is formatted with "X1", so each list should hold at
    ''' most 16 entries and have an item selected. An index of -1 (nothing selected) formats as
    ''' eight F digits, and an index above 15 gives two digits; either way the string length and
    ''' field positions change.
    ''' </summary>
    Private Sub WriteFSP091_GenericADC_AverageCfg()
        '
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_GenericADC_AverageCfg", _
                                            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_FieldActVal_RemOut.Checked), 1) & cbo_FieldActVal_AverageSel.SelectedIndex.ToString("X1") & _
                                            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_I_Load_RemOut.Checked), 1) & cbo_I_Load_AverageSel.SelectedIndex.ToString("X1") & _
                                            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ExtADC_RemOut.Checked), 1) & cbo_ExtADC_AverageSel.SelectedIndex.ToString("X1") & _
                                            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_U_ZW_RemOut.Checked), 1) & cbo_U_ZW_AverageSel.SelectedIndex.ToString("X1"))


    End Sub

    ''' <summary>
    ''' Sends four fixed configuration words to FSP072, in this order, but only when the connected
    ''' module's class, subclass and firmware major and minor release all match entry 66 of the
    ''' available-modules table. They are also sent whenever a PARA text file is being generated.
    ''' </summary>
    Private Sub WriteFSP072_Configure_ICJX_Chip()
        ' And binds tighter than Or, so the four equality tests are combined first and the
        ' text-file flag is then ORed with that result. The flag alone is enough to send. These
        ' Visual Basic operators do not short-circuit, so every comparison is evaluated even when
        ' the flag is set.
        If FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iModuleClass = FriendGlobal_strctAvailableModulesDefinition(66).iModuleClass And _
        FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iModuleSubClass = FriendGlobal_strctAvailableModulesDefinition(66).iModuleSubClass And _
        FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iFWMajorRelease = FriendGlobal_strctAvailableModulesDefinition(66).iFWMajorRelease And _
        FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).Connected.iFWMinorRelease = FriendGlobal_strctAvailableModulesDefinition(66).iFWMinorRelease Or _
            ProjectWideVariables.bGeneratingPARATextFile = True Then
            ' The four writes go out one after another as separate entries to the same register
            ' name; keep their order unchanged.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "760808")   ' FSP072_ICJX_WR_Config: Algorithm configuration register, Code 76 for register address 7
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "6C0000")   ' FSP072_ICJX_WR_Config: Low resolution mode threshold register, Code 6C for register address 12
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "780800")   ' FSP072_ICJX_WR_Config: Linearity setpoint order register, Code 78 for register address 8
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_ICJX_WR_Config", "000F0F")   ' FSP072_ICJX_WR_Config: Saftey register, Code 00 for register address 0

        End If
    End Sub

End Class
End Namespace
