Imports System.Math
Imports System.Threading.Thread

Imports System.IO

Imports ZedGraph


Namespace Power_Config_Advanced
Partial Friend Class frm_FPGA_QuD_7_0
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters

#Region "Management of the available versions"

    'Gets a value indicating "AddConfigurationToParameters" checkbox
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

#End Region

#Region "Subs and functions used by all forms - Do NOT edit"

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Name 'Form.Handle is first invoked here

        If Me.Name.Contains("USI No.:") Then
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [FPGA_QuD]", ShowMessage.ShowMsgImage.Critical)
        End If

        lbl_ParentFormName.Text = FriendGlobal_ParentFormName
        '------------------------------------------------
        EnterAllCommonMultiplexerItems()
        '================================================
        chk_RefreshGaugeableValues_CheckedChanged(chk_ADC128S022_RefreshGaugeableValues, Nothing)
        chk_RefreshGaugeableValues_CheckedChanged(chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues, Nothing)

        chk_RefreshGaugeableValues_CheckedChanged(chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues, Nothing)
        chk_RefreshGaugeableValues_CheckedChanged(chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues, Nothing)
        '------------------------------------------------
        btn_FSP084_Read_Click(Nothing, Nothing)
        btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP_Click(Nothing, Nothing)
        '================================================
        AddHandlers()
        '------------------------------------------------
        chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Checked = True
        '------------------------------------------------
        Timer100ms.Enabled = True
    End Sub
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'Allow closure
            Case CloseReason.TaskManagerClosing
                'Allow closure
            Case CloseReason.UserClosing
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                'Allow closure
            Case Else
                'Allow closure
        End Select
    End Sub

#End Region

#Region "Handler and Button"
    Private Sub AddHandlers()

        mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub

    Private Sub RemoveHandlers()

        mod_Functions_RemoveCommonHandlers(Me, _handler)

    End Sub
#End Region

#Region "Debug Output and File"

    Private Sub btn_StartStopFSPDataRecording_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_StartStopFSPDataRecording.Click

    End Sub

#End Region

#Region "Button Initialisation"

    ''' <summary>
    ''' Enter all Multiplexer items, connected via UUT-USB-Interface-Platine to Power_Config
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnterAllCommonMultiplexerItems()

        With muxCtrl_OnExternalBoard_DAC1
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH1[15..0]")
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH5[15..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch0[11..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch4[11..0]")
            .pcboMuxItems.Add("FSP070_OnCarriereBoard_DAC1_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP071_OnCarriereBoard_DAC2_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP072_OnCarriereBoard_DAC3_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP073_OnCarriereBoard_DAC4_ThrsVal[23..8]")
        End With

        With muxCtrl_OnExternalBoard_DAC2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH2[15..0]")
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH6[15..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch1[11..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch5[11..0]")
            .pcboMuxItems.Add("FSP070_OnCarriereBoard_DAC1_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP071_OnCarriereBoard_DAC2_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP072_OnCarriereBoard_DAC3_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP073_OnCarriereBoard_DAC4_ThrsVal[23..8]")
        End With

        With muxCtrl_OnExternalBoard_DAC3
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH3[15..0]")
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH7[15..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch2[11..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch6[11..0]")
            .pcboMuxItems.Add("FSP070_OnCarriereBoard_DAC1_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP071_OnCarriereBoard_DAC2_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP072_OnCarriereBoard_DAC3_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP073_OnCarriereBoard_DAC4_ThrsVal[23..8]")
        End With

        With muxCtrl_OnExternalBoard_DAC4
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH4[15..0]")
            .pcboMuxItems.Add("OnCarrierBoard_ADC_CH8[15..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch3[11..0]")
            .pcboMuxItems.Add("GND_BUS[3..0], ADC128S022_Ch7[11..0]")
            .pcboMuxItems.Add("FSP070_OnCarriereBoard_DAC1_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP071_OnCarriereBoard_DAC2_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP072_OnCarriereBoard_DAC3_ThrsVal[23..8]")
            .pcboMuxItems.Add("FSP073_OnCarriereBoard_DAC4_ThrsVal[23..8]")
        End With
    End Sub

    Private Sub InitButtons()
        btn_OnCarrierBoardDAC1Source.Text = "EEPROM_DAC1ThrsVal"
        btn_OnCarrierBoardDAC2Source.Text = "EEPROM_DAC2ThrsVal"
        btn_OnCarrierBoardDAC3Source.Text = "EEPROM_DAC3ThrsVal"
        btn_OnCarrierBoardDAC4Source.Text = "EEPROM_DAC4ThrsVal"

    End Sub

#End Region

#Region "FSP000-099 - OnCarrierBoard Registers - FPGA"

    '*********************************************************************
    'FSP030: SetValue_A_ForTripline_Emultation: Set Value for Tripline Emulation (A)********
    Private Sub tbo_FSP030_SetValue_A_ForTripline_Emultation_Leave(sender As Object, e As EventArgs) Handles tbo_FSP030_SetValue_A_ForTripline_Emultation.Leave
        Dim _textbox As TextBox = CType(sender, TextBox)
        Dim _wert As String = Strings.Right(_textbox.Name, Len(_textbox.Name) - 4)

        If bFormCompletelyLoaded Then
            _textbox.Text() = mod_Strings_CheckAndFormatValue(_textbox.Text, 65536, 0, "The """ & _wert & """ must not", "", "0", _wert, False)
        End If
    End Sub
    Private Sub btn_FSP030_SetValue_A_ForTripline_Emultation_Click(sender As Object, e As EventArgs) Handles btn_FSP030_SetValue_A_ForTripline_Emultation.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A_ForTripline_Emultation", mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_FSP030_SetValue_A_ForTripline_Emultation.Text), 4))
    End Sub

    'FSP066: GUI
    '=> see digital Pad
    Private Sub chk_Write_FSP066_Bit44_DataAcquisition_Cfg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.CheckedChanged
        ''Check the parameters - and force write the parameter to this class
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", 44, chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Checked)
        '------------------------------------------------------------
        If chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource.Checked = True Then
            btn_DataInputSelectedSource_CH0.Text = "OnCarrierBoard_ADC_CH0"
            btn_DataInputSelectedSource_CH1.Text = "OnCarrierBoard_ADC_CH1"
            btn_DataInputSelectedSource_CH2.Text = "OnCarrierBoard_ADC_CH2"
            btn_DataInputSelectedSource_CH3.Text = "OnCarrierBoard_ADC_CH3"

            btn_DataInputSelectedSource_CH4.Text = "OnCarrierBoard_ADC_CH4"
            btn_DataInputSelectedSource_CH5.Text = "OnCarrierBoard_ADC_CH5"
            btn_DataInputSelectedSource_CH6.Text = "OnCarrierBoard_ADC_CH6"
            btn_DataInputSelectedSource_CH7.Text = "OnCarrierBoard_ADC_CH7"


            btn_DataInput_TriplineSource.Text = "EmulatedTripline"
            btn_DataInput_DataReadySource.Text = "ChxDataReady"
        Else
            btn_DataInputSelectedSource_CH0.Text = "i_cntCmdInDriven_CH0"
            btn_DataInputSelectedSource_CH1.Text = "i_cntCmdInDriven_CH1"
            btn_DataInputSelectedSource_CH2.Text = "i_cntCmdInDriven_CH2"
            btn_DataInputSelectedSource_CH3.Text = "i_cntCmdInDriven_CH3"

            btn_DataInputSelectedSource_CH4.Text = "i_cntCmdInDriven_CH0"
            btn_DataInputSelectedSource_CH5.Text = "i_cntCmdInDriven_CH1"
            btn_DataInputSelectedSource_CH6.Text = "i_cntCmdInDriven_CH2"
            btn_DataInputSelectedSource_CH7.Text = "i_cntCmdInDriven_CH3"

            btn_DataInput_TriplineSource.Text = "QUD_TRIG-N"
            btn_DataInput_DataReadySource.Text = "OnCarrierBoard_ADC_DtValid"
        End If
    End Sub 'Bit 44
    Private Sub chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.CheckedChanged
        '------------------------------------------------------------
        If chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.Checked = True Then
            chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.BackColor = Color.LightGreen
        Else
            chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable.BackColor = Color.LightCoral
        End If
    End Sub 'Bit 43
    Private Sub btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand.Click
        '------------------------------------------------------------
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", 42, True)
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", 42, False)
    End Sub  'Bit 42
    Private Sub btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand.Click
        '------------------------------------------------------------
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", 41, True)
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", 41, False)
    End Sub  'Bit 41
    Private Sub btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger.Click
        '------------------------------------------------------------
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", 40, True)
        mod_General_GenericFSP_BitManipulation(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DataAcquisition_Cfg", 40, False)
    End Sub  'Bit 40

    Private Sub tbo_FSP066_nrSkippableValues_TextChanged(sender As Object, e As EventArgs) Handles tbo_FSP066_nrSkippableValues.TextChanged
        Dim _textbox As TextBox = CType(sender, TextBox)
        Dim _wert As String = Strings.Right(_textbox.Name, Len(_textbox.Name) - 4)

        If bFormCompletelyLoaded Then
            _textbox.Text() = mod_Strings_CheckAndFormatValue(_textbox.Text, 65536, 0, "The """ & _wert & """ must not", "", "0", _wert, False)
        End If
    End Sub

    Private Sub tbo_FSP066_lbl_FSP066_preTrigLocNr_TextChanged(sender As Object, e As EventArgs) Handles tbo_FSP066_lbl_FSP066_preTrigLocNr.TextChanged
        Dim _textbox As TextBox = CType(sender, TextBox)
        Dim _wert As String = Strings.Right(_textbox.Name, Len(_textbox.Name) - 4)

        If bFormCompletelyLoaded Then
            _textbox.Text() = mod_Strings_CheckAndFormatValue(_textbox.Text, 16 * 1024 * 1024, 0, "The """ & _wert & """ must not", "", "0", _wert, False)
        End If
    End Sub
    Private Sub tbo_FSP069_RAM_LocProCh_TextChanged(sender As Object, e As EventArgs) Handles tbo_FSP069_RAM_LocProCh.TextChanged
        Dim _textbox As TextBox = CType(sender, TextBox)
        Dim _wert As String = Strings.Right(_textbox.Name, Len(_textbox.Name) - 4)

        If bFormCompletelyLoaded Then
            _textbox.Text() = mod_Strings_CheckAndFormatValue(_textbox.Text, 16 * 1024 * 1024, 0, "The """ & _wert & """ must not", "", "0", _wert, False)
        End If

        lbl_RAM_Depth_Info.Text = "Each measured value requires 2 bytes of RAM." & vbCrLf & _
        "Therefore, " & CInt(_textbox.Text) * 2 * 8 & " Bytes memory is used for " & _textbox.Text & " measured values ​​with 8 channels."
    End Sub

#End Region

End Class
End Namespace
