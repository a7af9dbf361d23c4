' Gathers the water-flow settings of two SPI hub channels and queues them as two "WR" commands in
' the USB send buffer. It also supplies the data logger control with its list of selectable signal
' names, and queues "RD" requests for the module register groups that this form's active logger
' channels need. Every command is addressed through strctModulePosition (iUSINr, iModuleNr). The
' read handler depends on the shared ProjectWideVariables flags and the
' FriendGlobal_strctDataLogger slots, and it matches channels by substrings of their names.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Convert

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized

    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click
        ' These defaults are what gets written for a channel whose tab has no extension module.
        Dim strChFSP101Contents(1) As String
        strChFSP101Contents(0) = "00000000"
        strChFSP101Contents(1) = "00000000"
        Dim lngChFSP055Contents(1) As Long
        Dim cntCounter As Integer
        Dim ucSPI_IO_Extension_Module As uc_SPI_IO_Extension_Module_00_00
        Dim iTabIndex As Integer

        ' cntCounter 1 and 2 select the tabs "tabpg_SPIHubCH1" and "tabpg_SPIHubCH2". The index
        ' cntCounter - 1 stores channel 1 in element 0 and channel 2 in element 1.
        For cntCounter = 1 To 2 Step 1
            iTabIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & cntCounter.ToString)
            ' If a tab holds no extension module, that channel keeps the "00000000" and 0
            ' defaults. If it holds several, the last one found wins.
            For Each ucSPI_IO_Extension_Module In _
                tabctl_FunctionalityCollection.TabPages(iTabIndex).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)
                If TypeOf ucSPI_IO_Extension_Module Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' Each channel tab gets one FSP101 string and one FSP055 number from its
                    ' extension module. The two are then sent in separate commands.
                    strChFSP101Contents(cntCounter - 1) = ucSPI_IO_Extension_Module.fsGenerateFSP101Content
                    lngChFSP055Contents(cntCounter - 1) = ucSPI_IO_Extension_Module.flGenerateFSP055Content
                End If
            Next
        Next

        ' The payload is built by joining strings in a fixed order, with channel 2 ahead of
        ' channel 1. It runs: CH2 threshold string, CH1 threshold string,
        ' WaterMeasurementControl02 minimum pulse time, WaterMeasurementControl01 minimum pulse
        ' time. With no modules present, both threshold parts are "00000000".
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", _
                                          strChFSP101Contents(1) & strChFSP101Contents(0) & _
                                          WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us & _
                                          WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us)

        ' Each field is turned into a hex string by mod_Convert_LongToHexString and appended in
        ' this fixed order. It runs: CH2 and CH1 module values (second argument 2), the flow meter
        ' types of control 02 and then 01 (second argument 1), and then the constants 6, 100 and
        ' 101 (second argument 2). Swapping any two calls changes the layout of the bytes sent.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement", _
                                          mod_Convert_LongToHexString(lngChFSP055Contents(1), 2) & _
                                          mod_Convert_LongToHexString(lngChFSP055Contents(0), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType), 1) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType), 1) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(6), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(100), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(101), 2))

    End Sub

    ''' <summary>
    ''' Builds the list of logger signal names and hands the whole list to UserControl_DataLogger
    ''' through plstDataLoggerEntrys. "Disabled" is the first entry. The texts carry the substrings
    ''' that DataLogger_RecordData tests, such as "supply", "Comp. CH", "Temperature",
    ''' "ControllerN", "AdderN" and "Waterflow".
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim strlstDataLoggerEntrys As List(Of String) = New List(Of String)

        strlstDataLoggerEntrys.Clear()
        ' fill the data logger entry
        strlstDataLoggerEntrys.Add("Disabled")
        strlstDataLoggerEntrys.Add("Temperature environment")
        strlstDataLoggerEntrys.Add("Temperature regulator")
        strlstDataLoggerEntrys.Add("Temperature FPGA")
        ' The supply entries all contain "supply", so a logger channel with any of these names
        ' triggers a single FSP050_SupplyMonitoring read.
        strlstDataLoggerEntrys.Add("+1,2V supply")
        strlstDataLoggerEntrys.Add("+2,5V supply")
        strlstDataLoggerEntrys.Add("+3,3V supply")
        strlstDataLoggerEntrys.Add("+5,0V supply")
        strlstDataLoggerEntrys.Add("+12,0V supply")
        strlstDataLoggerEntrys.Add("-12,0V supply")
        strlstDataLoggerEntrys.Add("+2,75 supply (Vref)")
        ' The comparator entries all contain "Comp. CH", which leads to two reads:
        ' FSP051_PotiValues and FSP052_ComparatorValues.
        strlstDataLoggerEntrys.Add("Comp. CH1 raw value")
        strlstDataLoggerEntrys.Add("Comp. CH1 filtered value")
        strlstDataLoggerEntrys.Add("Comp. CH1 tresh. value pos.")
        strlstDataLoggerEntrys.Add("Comp. CH1 tresh. value neg.")
        strlstDataLoggerEntrys.Add("Comp. CH2 raw value")
        strlstDataLoggerEntrys.Add("Comp. CH2 filtered value")
        strlstDataLoggerEntrys.Add("Comp. CH2 tresh. value pos.")
        strlstDataLoggerEntrys.Add("Comp. CH2 tresh. value neg.")
        strlstDataLoggerEntrys.Add("Comp. CH3 raw value")
        strlstDataLoggerEntrys.Add("Comp. CH3 filtered value")
        strlstDataLoggerEntrys.Add("Comp. CH3 tresh. value pos.")
        strlstDataLoggerEntrys.Add("Comp. CH3 tresh. value neg.")
        strlstDataLoggerEntrys.Add("Comp. CH4 raw value")
        strlstDataLoggerEntrys.Add("Comp. CH4 filtered value")
        strlstDataLoggerEntrys.Add("Comp. CH4 tresh. value pos.")
        strlstDataLoggerEntrys.Add("Comp. CH4 tresh. value neg.")
        strlstDataLoggerEntrys.Add("Comp. CH5 raw value")
        strlstDataLoggerEntrys.Add("Comp. CH5 filtered value")
        strlstDataLoggerEntrys.Add("Comp. CH5 tresh. value pos.")

        ' Each controller has six entries. The adder entries that follow are read through the same
        ' register group as the controller with the same number: Adder1 with Controller1 and
        ' Adder2 with Controller2.
        strlstDataLoggerEntrys.Add("Controller1 SetValue")
        strlstDataLoggerEntrys.Add("Controller1 ActualValue")
        strlstDataLoggerEntrys.Add("Controller1 SetValueDeviation")
        strlstDataLoggerEntrys.Add("Controller1 P_Output")
        strlstDataLoggerEntrys.Add("Controller1 I_Output")
        strlstDataLoggerEntrys.Add("Controller1 PI_Output")
        strlstDataLoggerEntrys.Add("Controller2 SetValue")
        strlstDataLoggerEntrys.Add("Controller2 ActualValue")
        strlstDataLoggerEntrys.Add("Controller2 SetValueDeviation")
        strlstDataLoggerEntrys.Add("Controller2 P_Output")
        strlstDataLoggerEntrys.Add("Controller2 I_Output")
        strlstDataLoggerEntrys.Add("Controller2 PI_Output")
        strlstDataLoggerEntrys.Add("Controller3 SetValue")
        strlstDataLoggerEntrys.Add("Controller3 ActualValue")
        strlstDataLoggerEntrys.Add("Controller3 SetValueDeviation")
        strlstDataLoggerEntrys.Add("Controller3 P_Output")
        strlstDataLoggerEntrys.Add("Controller3 I_Output")
        strlstDataLoggerEntrys.Add("Controller3 PI_Output")
        strlstDataLoggerEntrys.Add("Adder1Summand1")
        strlstDataLoggerEntrys.Add("Adder1Summand2")
        strlstDataLoggerEntrys.Add("Adder1SumOut")
        strlstDataLoggerEntrys.Add("Adder2Summand1")
        strlstDataLoggerEntrys.Add("Adder2Summand2")
        strlstDataLoggerEntrys.Add("Adder2SumOut")
        ' Both waterflow entries map to the single FSP100_WaterFlowValues read.
        strlstDataLoggerEntrys.Add("Waterflow 1")
        strlstDataLoggerEntrys.Add("Waterflow 2")

        UserControl_DataLogger.plstDataLoggerEntrys = strlstDataLoggerEntrys
    End Sub

    ''' <summary>
    ''' Queues read requests only while the logger is capturing and the USB device is open. If
    ''' either flag is false, nothing is sent. The signature is that of a standard event handler.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            If ProjectWideVariables.bFT_DeviceOpen = True Then
                Dim iCH_Index As Integer
                ' Checks all 20 logger slots, 1 through 20. If several slots need the same
                ' register group, the same read is queued once per slot rather than once in total.
                For iCH_Index = 1 To 20 Step 1
                    ' A slot counts only if it is in use and this form's Name contains the slot's
                    ' owner string. Slots belonging to other forms are skipped.
                    If (FriendGlobal_strctDataLogger(iCH_Index).bDLChannelInUse = True) And (Me.Name.Contains(FriendGlobal_strctDataLogger(iCH_Index).sDLChannelInUseByThisForm)) Then
                        ' The ElseIf chain stops at the first matching substring, so each slot
                        ' queues at most one register group. For example, "Comp. CH2 filtered
                        ' value" matches "Comp. CH" and queues FSP051 and FSP052. "Adder1SumOut"
                        ' reaches the Controller1/Adder1 branch and queues FSP079. A name matching
                        ' no branch, such as "Disabled", queues nothing.
                        If (FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("supply")) Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf (FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Comp. CH")) Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf (FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Temperature")) Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf (FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Controller3")) Then
                            ' The Controller3 branch has no adder; only names containing
                            ' "Controller3" select FSP069.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_3_Values", "")
                        ElseIf (FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Controller1") Or FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Adder1")) Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        ElseIf (FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Controller2") Or FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Adder2")) Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        ElseIf (FriendGlobal_strctDataLogger(iCH_Index).sDLCurrentChannelName.Contains("Waterflow")) Then
                            ' The last branch, covering "Waterflow 1" and "Waterflow 2". This is
                            ' the same register group the write handler above configures through
                            ' FSP101 and FSP055.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next iCH_Index
            End If
        End If
    End Sub

End Class
End Namespace
