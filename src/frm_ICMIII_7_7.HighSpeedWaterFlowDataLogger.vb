' Sets up and drives the module's high-speed return channel, water flow and data logger sections
' of this form. The two multiplexer controls are filled with source lists, and the index picked in
' each is written to the module as one combined hex value. The water flow write gathers per-hub
' content from the SPI extension user controls on the hub tab pages and joins it with values from
' the two water measurement controls into FSP101 and FSP055 writes. Each data-logger tick turns
' the channel names chosen in the shared data logger rows into read requests. Every request is
' addressed by strctModulePosition's USI and module numbers.
Option Explicit On

Imports System.Threading.Thread
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.ModulPrg

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements Iplst_AllInterlockTexts

    ''' <summary>
    ''' Each list is cleared before it is filled, so calling this again does not duplicate entries.
    ''' An item's position is its multiplexer index, and that index is what gets sent, so inserting
    ''' or reordering items changes the value the module receives. USI1 gets 12 sources (indexes 0
    ''' to 11) and USI2 gets 10 (0 to 9), with Disabled at index 0 in both.
    ''' </summary>
    Private Sub USIHighSpeedReturnChannel_Init()
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Clear()
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("Disabled")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_2_Direct")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_2_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_4_Direct")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_4_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Direct")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Filtered")
        muxc_USIHighSpeedReturnChannel_USI1.pcboMuxItems.Add("HighSpeedPort_Received_USI_Slave_1[31..12]")
        ' The expand button is shown but the control starts collapsed, and the inverted-output
        ' checkbox is hidden because these channels offer no inversion.
        muxc_USIHighSpeedReturnChannel_USI1.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_USI1.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_USI1.pbInvertedOutputCheckBoxVisible = False
        muxc_USIHighSpeedReturnChannel_USI1.psControlName = "USI HighSpeed Return Channel USI1"

        ' USI2 draws on the external SPI ADC channels rather than the on-board comparator ADCs, so
        ' its list is shorter and its indexes mean different sources from USI1's.
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Clear()
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("Disabled")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")
        muxc_USIHighSpeedReturnChannel_USI2.pcboMuxItems.Add("HSPort_USI_Slave_2[31..12]")
        muxc_USIHighSpeedReturnChannel_USI2.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_USI2.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_USI2.pbInvertedOutputCheckBoxVisible = False
        muxc_USIHighSpeedReturnChannel_USI2.psControlName = "USI HighSpeed Return Channel USI2"

    End Sub

    ''' <summary>
    ''' Only delegates, so the same write can be reused without a click.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles _
    btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

    ''' <summary>
    ''' The form's Name is passed so the shared event routine knows which module form asked for the
    ''' dummy USI connection.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(sender As Object, e As EventArgs) Handles _
    btn_DefineHS_DummyModuleUSI2.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' USI2's hex value is placed before USI1's, so USI1 ends up in the rightmost, low-order part
    ''' of the FSP113 payload. Swapping the operands would swap the two channels' sources on the
    ''' module.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
        "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", _
         muxc_USIHighSpeedReturnChannel_USI2.f_sMuxSelectedIndexAsHexValue & muxc_USIHighSpeedReturnChannel_USI1.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' The loop builds the names "WaterMeasurementControl01" and "WaterMeasurementControl02" with
    ''' the "00" format and looks each up among the tab page's direct children. A control that is
    ''' renamed or moved into a nested container is not found, and setting its property then fails.
    ''' Both controls start with live view on and collapsed.
    ''' </summary>
    Private Sub WaterFlowConfiguration_Init()
        For WaterMeasureCtrl As Integer = 1 To 2 Step 1
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & WaterMeasureCtrl.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbLiveViewEnabled = True
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & WaterMeasureCtrl.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbExpandControlPossible = True
            CType(tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" & WaterMeasureCtrl.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbchk_ExpandControl = False
        Next WaterMeasureCtrl
    End Sub

    ''' <summary>
    ''' The checkbox colour and caption mirror its state, and the same Checked value is pushed to
    ''' both water measurement controls so they stay in step.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles _
    chk_WaterFlowLiveView.CheckedChanged
        With CType(sender, CheckBox)
            If .Checked = True Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If
            WaterMeasurementControl01.pbLiveViewEnabled = .Checked
            WaterMeasurementControl02.pbLiveViewEnabled = .Checked
        End With
    End Sub

    ''' <summary>
    ''' The defaults of eight zeros and 0 are what gets sent for a hub whose tab holds no SPI
    ''' extension module.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles _
    btn_WriteWaterflowConfigurationIntoModuleRAM.Click
        Dim SumOfAllValidMinTimeBetweenTwoPulses_in_us() As String = {"00000000", "00000000"}
        Dim SumAllScaleConstantsOf128bitValues(2 - 1) As Long
        Dim iTabIndex As Integer

        For UCtrlNr As Integer = 1 To 2 Step 1
            ' Tab pages are found by the keys "tabpg_SPIHubCH1" and "tabpg_SPIHubCH2". IndexOfKey
            ' returns -1 when a key is missing, and indexing TabPages with -1 throws, so both
            ' keyed pages must exist.
            iTabIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & UCtrlNr.ToString)

            ' OfType keeps only extension-module controls. If a tab holds several, each one
            ' overwrites the slot and the last one wins.
            For Each UCtrl In tabctl_FunctionalityCollection.TabPages(iTabIndex).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf UCtrl Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' Hub number 1 or 2 maps to array slot 0 or 1.
                    SumOfAllValidMinTimeBetweenTwoPulses_in_us(UCtrlNr - 1) = UCtrl.fsGenerateFSP101Content
                    SumAllScaleConstantsOf128bitValues(UCtrlNr - 1) = UCtrl.flGenerateFSP055Content
                End If
            Next
        Next

        ' The payload runs from hub 2 to hub 1 and then from control 02 to control 01, so the
        ' first hub and first channel sit rightmost. This matches the high-first order used for
        ' FSP113.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                    "FSP101_WaterFlowThresholds", _
                                                    SumOfAllValidMinTimeBetweenTwoPulses_in_us(2 - 1) & SumOfAllValidMinTimeBetweenTwoPulses_in_us(1 - 1) & _
                                                    WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us & _
                                                    WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us)

        ' The same high-first order holds here: hub 2 and hub 1 scale constants, then the two
        ' meter types converted to Long for the helper, then the fixed values 6, 100 and 101. The
        ' helper's second argument is 2 for every field except the meter types, which use 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                    "FSP055_WaterFlowMeassurement", _
                                                    mod_Convert_LongToHexString(SumAllScaleConstantsOf128bitValues(2 - 1), 2) & _
                                                    mod_Convert_LongToHexString(SumAllScaleConstantsOf128bitValues(1 - 1), 2) & _
                                                    mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType), 1) & _
                                                    mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType), 1) & _
                                                    mod_Convert_LongToHexString(Convert.ToInt64(6), 2) & _
                                                    mod_Convert_LongToHexString(Convert.ToInt64(100), 2) & _
                                                    mod_Convert_LongToHexString(Convert.ToInt64(101), 2))
    End Sub

    ''' <summary>
    ''' DataLogger_RecordData picks its read request by matching substrings of these names
    ''' ("supply", "Comp. CH", "Temperature", "Controller1/2/3", "Adder1/2", "Waterflow"). Renaming
    ''' an entry can silently change which FSP block is read, or stop any read for it.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim DataLoggerList As New List(Of String)

        DataLoggerList.Clear()
        ' "Disabled" contains none of the matched substrings, so a row set to it sends no request.
        DataLoggerList.Add("Disabled")
        DataLoggerList.Add("Temperature environment")
        DataLoggerList.Add("Temperature regulator")
        DataLoggerList.Add("Temperature FPGA")
        DataLoggerList.Add("+1,2V supply")
        DataLoggerList.Add("+2,5V supply")
        DataLoggerList.Add("+3,3V supply")
        DataLoggerList.Add("+5,0V supply")
        DataLoggerList.Add("+12,0V supply")
        DataLoggerList.Add("-12,0V supply")
        DataLoggerList.Add("+2,75 supply (Vref)")
        DataLoggerList.Add("Comp. CH1 raw value")
        DataLoggerList.Add("Comp. CH1 filtered value")
        DataLoggerList.Add("Comp. CH1 tresh. value pos.")
        DataLoggerList.Add("Comp. CH1 tresh. value neg.")
        DataLoggerList.Add("Comp. CH2 raw value")
        DataLoggerList.Add("Comp. CH2 filtered value")
        DataLoggerList.Add("Comp. CH2 tresh. value pos.")
        DataLoggerList.Add("Comp. CH2 tresh. value neg.")
        DataLoggerList.Add("Comp. CH3 raw value")
        DataLoggerList.Add("Comp. CH3 filtered value")
        DataLoggerList.Add("Comp. CH3 tresh. value pos.")
        DataLoggerList.Add("Comp. CH3 tresh. value neg.")
        DataLoggerList.Add("Comp. CH4 raw value")
        DataLoggerList.Add("Comp. CH4 filtered value")
        DataLoggerList.Add("Comp. CH4 tresh. value pos.")
        DataLoggerList.Add("Comp. CH4 tresh. value neg.")
        DataLoggerList.Add("Comp. CH5 raw value")
        DataLoggerList.Add("Comp. CH5 filtered value")
        DataLoggerList.Add("Comp. CH5 tresh. value pos.")
        ' Each controller's six entries share one prefix, so the whole group is read through a
        ' single FSP block.
        DataLoggerList.Add("Controller1 SetValue")
        DataLoggerList.Add("Controller1 ActualValue")
        DataLoggerList.Add("Controller1 SetValueDeviation")
        DataLoggerList.Add("Controller1 P_Output")
        DataLoggerList.Add("Controller1 I_Output")
        DataLoggerList.Add("Controller1 PI_Output")
        DataLoggerList.Add("Controller2 SetValue")
        DataLoggerList.Add("Controller2 ActualValue")
        DataLoggerList.Add("Controller2 SetValueDeviation")
        DataLoggerList.Add("Controller2 P_Output")
        DataLoggerList.Add("Controller2 I_Output")
        DataLoggerList.Add("Controller2 PI_Output")
        DataLoggerList.Add("Controller3 SetValue")
        DataLoggerList.Add("Controller3 ActualValue")
        DataLoggerList.Add("Controller3 SetValueDeviation")
        DataLoggerList.Add("Controller3 P_Output")
        DataLoggerList.Add("Controller3 I_Output")
        DataLoggerList.Add("Controller3 PI_Output")

        ' Adder1 values are read with Controller1's block (FSP079) and Adder2 values with
        ' Controller2's (FSP089).
        DataLoggerList.Add("Adder1Summand1")
        DataLoggerList.Add("Adder1Summand2")
        DataLoggerList.Add("Adder1SumOut")
        DataLoggerList.Add("Adder2Summand1")
        DataLoggerList.Add("Adder2Summand2")
        DataLoggerList.Add("Adder2SumOut")

        DataLoggerList.Add("Waterflow 1")
        DataLoggerList.Add("Waterflow 2")

        ' The finished list is handed to the user control as the set of channels it offers.
        UserControl_DataLogger.plstDataLoggerEntrys = DataLoggerList
    End Sub

    ''' <summary>
    ''' The sender and EventArgs signature fits an EventHandler, so this can run as a periodic tick
    ''' handler. Nothing is queued unless logging is active and the USB device is open.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As Object, e As EventArgs)
        Dim sDLCurrentChannelName As String

        If bDataLoggerCapturesData = True AndAlso _
        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = True Then
            ' Rows 1 to 20 of the shared data logger array are scanned. A row counts only if it is
            ' in use and its stored form string is a substring of this form's Name, which is a
            ' containment test and not equality. Each matching row queues its own read, so two
            ' rows showing supply channels queue FSP050 twice in one tick.
            For iDLRowNr As Integer = 1 To 20 Step 1
                If mod_Variables.FriendGlobal_strctDataLogger(iDLRowNr).bDLChannelInUse And Me.Name.Contains(mod_Variables.FriendGlobal_strctDataLogger(iDLRowNr).sDLChannelInUseByThisForm) Then
                    sDLCurrentChannelName = mod_Variables.FriendGlobal_strctDataLogger(iDLRowNr).sDLCurrentChannelName

                    ' The first branch that matches wins. For example, "Comp. CH2 filtered value"
                    ' skips the "supply" test, matches "Comp. CH" and queues two reads, FSP051 and
                    ' then FSP052. "Temperature FPGA" falls through to the FSP053 branch.
                    If sDLCurrentChannelName.Contains("supply") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                      "FSP050_SupplyMonitoring", "")
                    ElseIf sDLCurrentChannelName.Contains("Comp. CH") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                         "FSP051_PotiValues", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                         "FSP052_ComparatorValues", "")
                    ElseIf sDLCurrentChannelName.Contains("Temperature") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                         "FSP053_ModuleTemperatures", "")
                    ElseIf sDLCurrentChannelName.Contains("Controller3") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                             "FSP069_Controller_3_Values", "")
                    ElseIf sDLCurrentChannelName.Contains("Controller1") Or _
                    sDLCurrentChannelName.Contains("Adder1") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                             "FSP079_Controller_1_Values", "")
                    ElseIf sDLCurrentChannelName.Contains("Controller2") Or _
                    sDLCurrentChannelName.Contains("Adder2") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                             "FSP089_Controller_2_Values", "")
                    ElseIf sDLCurrentChannelName.Contains("Waterflow") Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                             "FSP100_WaterFlowValues", "")
                    End If

                End If
            Next iDLRowNr
        End If

    End Sub

End Class
End Namespace
