' Builds and sends module configuration from this form: the high speed return channel multiplexer,
' water flow thresholds and measurement settings, and data logger read requests, all queued
' through mod_Events_WriteIntoUSBSendBuffer with the USI and module numbers in
' strctModulePosition. The Init routines fill the mux controls, the water measurement controls and
' the data logger list. Later clicks and events turn the selections into "WR" payloads, and timed
' data logger calls turn active channels into "RD" requests. SPI hub tab pages host module user
' controls that are created and swapped when the channel combo boxes change. Their events feed
' back into the shared send buffer and into the water flow write.
Option Explicit On
Option Infer Off
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Fills both mux controls with the same fourteen sources, with "Disabled" first.
    ''' WriteFSP065_HS_ReturnChannelCfg later sends each control's f_sMuxSelectedIndexAsHexValue, so
    ''' the position of an entry in this list affects what is written to the module, and inserting
    ''' or reordering entries shifts every source after that point.
    ''' </summary>
    Private Sub USIHighSpeedReturnChannel_Init()

        With MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits
            ' Clearing first means a repeated init leaves exactly fourteen entries instead of
            ' appending a second copy.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Contr. 1 Set Value")
            .pcboMuxItems.Add("Contr. 1 Actual Value")
            .pcboMuxItems.Add("Contr. 2 Actual Value")
            .pcboMuxItems.Add("Contr. 3 Actual Value")
            .pcboMuxItems.Add("Control Value PI-Part Controller 1")
            .pcboMuxItems.Add("Control Value PI-Part Controller 2")
            .pcboMuxItems.Add("Control Value PI-Part Controller 3")
            .pcboMuxItems.Add("Contr. 1 Multiplied Deviation")
            .pcboMuxItems.Add("Contr. 2 Multiplied Deviation")
            .pcboMuxItems.Add("Contr. 3 Multiplied Deviation")
            .pcboMuxItems.Add("UdCorrCtrlValue_C1")
            .pcboMuxItems.Add("UdCorrCtrlValue_C2")
            .pcboMuxItems.Add("UdCorrCtrlValue_C3")
            ' The control starts collapsed, with its expand button shown and the inverted output
            ' check box hidden.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Sl1 Upper 14 Bits"
        End With

        ' Gets the identical list and settings as the upper control, so both halves offer the same
        ' sources and differ only in their displayed name.
        With MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("Contr. 1 Set Value")
            .pcboMuxItems.Add("Contr. 1 Actual Value")
            .pcboMuxItems.Add("Contr. 2 Actual Value")
            .pcboMuxItems.Add("Contr. 3 Actual Value")
            .pcboMuxItems.Add("Control Value PI-Part Controller 1")
            .pcboMuxItems.Add("Control Value PI-Part Controller 2")
            .pcboMuxItems.Add("Control Value PI-Part Controller 3")
            .pcboMuxItems.Add("Contr. 1 Multiplied Deviation")
            .pcboMuxItems.Add("Contr. 2 Multiplied Deviation")
            .pcboMuxItems.Add("Contr. 3 Multiplied Deviation")
            .pcboMuxItems.Add("UdCorrCtrlValue_C1")
            .pcboMuxItems.Add("UdCorrCtrlValue_C2")
            .pcboMuxItems.Add("UdCorrCtrlValue_C3")
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI Sl1 Lower 14 Bits"
        End With

    End Sub


    ''' <summary>
    ''' Only passes this form's Name on to the module routine. Whatever that routine does with it
    ''' depends on the name matching the form it must act on.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Each click builds the payload from the mux selections as they are at that moment.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP065_HS_ReturnChannelCfg()
    End Sub


    ''' <summary>
    ''' Sends one "WR" for FSP065 whose payload puts the lower 14 bits control's value first and the
    ''' upper control's value after it. Swapping the concatenation order would swap the two halves
    ''' the module receives.
    ''' </summary>
    Private Sub WriteFSP065_HS_ReturnChannelCfg()

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_USIHighSpeedReturnChannelSourceSelectionMultiplexer", MuxControlUSIHighSpeedReturnChannel_USI1_Lower14Bits.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             MuxControlUSIHighSpeedReturnChannel_USI1_Upper14Bits.f_sMuxSelectedIndexAsHexValue)

    End Sub

    ''' <summary>
    ''' Looks the two water measurement controls up by name, since iCounter.ToString("00") turns 1
    ''' into "WaterMeasurementControl01" and 2 into "WaterMeasurementControl02". Both must sit
    ''' directly on tabpg_WaterFlowConfiguration. Otherwise Controls.Item returns Nothing and
    ''' setting the property throws.
    ''' </summary>
    Private Sub WaterFlowConfiguration_Init()

        For iCounter As Integer = 1 To 2

            DirectCast(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & iCounter.ToString("00")), WaterMeasurementControl_7_0).pbLiveViewEnabled = True
            DirectCast(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & iCounter.ToString("00")), WaterMeasurementControl_7_0).pbExpandControlPossible = True
            DirectCast(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & iCounter.ToString("00")), WaterMeasurementControl_7_0).pbchk_ExpandControl = False

        Next iCounter

    End Sub

    ''' <summary>
    ''' Collects one FSP101 string and one FSP055 number per SPI hub channel, then sends two "WR"
    ''' requests. FSP101 gets channel 2's string, channel 1's string, then the minimum pulse time of
    ''' control 02 and then of control 01. FSP055 gets channel 2's and channel 1's values converted
    ''' with length argument 2, the meter types of 02 and 01 with argument 1, and then the constants
    ''' 6, 100 and 101. This is also the target of evt_uc_WriteWaterMeassurementSettings raised by
    ''' module controls.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click

        ' Defaults used for a hub channel whose tab holds no matching module control: "00000000"
        ' for FSP101 and 0 for FSP055.
        Dim psFSP101DataVariable() As String = {"00000000", "00000000"}
        Dim plFSP055DataVariable(1) As Long
        Dim piTabPageIndex As Integer

        ' Index iCounter - 1 puts hub channel 1 at array slot 0 and channel 2 at slot 1, and the
        ' writes below emit slot 1 first. Only tabs tabpg_SPIHubCH1 and tabpg_SPIHubCH2 are read.
        ' If either key is missing, IndexOfKey gives -1 and TabPages.Item throws.
        For iCounter As Integer = 1 To 2
            piTabPageIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & (iCounter).ToString)

            ' OfType keeps only uc_SPI_IO_Extension_Module_00_00 instances placed directly on the
            ' tab. Controls of other module types contribute nothing, and if several match, the
            ' last one enumerated wins.
            For Each oObj As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages.Item(piTabPageIndex).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)
                If TypeOf oObj Is uc_SPI_IO_Extension_Module_00_00 Then
                    psFSP101DataVariable(iCounter - 1) = oObj.fsGenerateFSP101Content
                    plFSP055DataVariable(iCounter - 1) = oObj.flGenerateFSP055Content
                End If
            Next
        Next iCounter

        'FSP101
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", psFSP101DataVariable(1) & psFSP101DataVariable(0) & _
                                                                                                                          WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us & _
                                                                                                                          WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us)
        'FSP055
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement", _
                                                                                                            mod_Convert_LongToHexString(plFSP055DataVariable(1), 2) & _
                                                                                                            mod_Convert_LongToHexString(plFSP055DataVariable(0), 2) & _
                                                                                                            mod_Convert_LongToHexString(WaterMeasurementControl02.piWaterFlowMeterType, 1) & _
                                                                                                            mod_Convert_LongToHexString(WaterMeasurementControl01.piWaterFlowMeterType, 1) & _
                                                                                                            mod_Convert_LongToHexString(6, 2) & _
                                                                                                            mod_Convert_LongToHexString(100, 2) & _
                                                                                                            mod_Convert_LongToHexString(101, 2))

    End Sub

    ''' <summary>
    ''' Builds the channel names offered by the data logger user control. Their wording is
    ''' load-bearing, because DataLogger_RecordData chooses which register to read by substring of
    ''' the channel name. For example "+2,75 supply (Vref)" contains "supply" and so triggers an
    ''' FSP050 read, and "Waterflow 2" triggers FSP100.
    ''' </summary>
    Private Sub DataLogger_Init()

        Dim plistDataLoggerEntrys As New List(Of String) 'are used to define and show the logging functions

        plistDataLoggerEntrys.Clear()
        plistDataLoggerEntrys.Add("Disabled")
        plistDataLoggerEntrys.Add("Temperature environment")
        plistDataLoggerEntrys.Add("Temperature regulator")
        plistDataLoggerEntrys.Add("Temperature FPGA")
        plistDataLoggerEntrys.Add("+1,2V supply")
        plistDataLoggerEntrys.Add("+2,5V supply")
        plistDataLoggerEntrys.Add("+3,3V supply")
        plistDataLoggerEntrys.Add("+5,0V supply")
        plistDataLoggerEntrys.Add("+12,0V supply")
        plistDataLoggerEntrys.Add("-12,0V supply")
        plistDataLoggerEntrys.Add("+2,75 supply (Vref)")
        plistDataLoggerEntrys.Add("Temperature ext. sensor 1")
        plistDataLoggerEntrys.Add("Temperature ext. sensor 2")
        plistDataLoggerEntrys.Add("Temperature ext. sensor 3")
        plistDataLoggerEntrys.Add("Temperature ext. sensor 4")

        ' Interlock entries all start with "Interl. CH", so any of them makes the recorder queue
        ' both FSP051 and FSP052.
        plistDataLoggerEntrys.Add("Interl. CH1 direct value")
        plistDataLoggerEntrys.Add("Interl. CH1 filter value")
        plistDataLoggerEntrys.Add("Interl. CH1 tresh. value pos.")
        plistDataLoggerEntrys.Add("Interl. CH1 tresh. value neg.")
        plistDataLoggerEntrys.Add("Interl. CH2 direct value")
        plistDataLoggerEntrys.Add("Interl. CH2 filter value")
        plistDataLoggerEntrys.Add("Interl. CH2 tresh. value pos.")
        plistDataLoggerEntrys.Add("Interl. CH2 tresh. value neg.")
        plistDataLoggerEntrys.Add("Interl. CH3 direct value")
        plistDataLoggerEntrys.Add("Interl. CH3 filter value")
        plistDataLoggerEntrys.Add("Interl. CH3 tresh. value pos.")
        plistDataLoggerEntrys.Add("Interl. CH3 tresh. value neg.")
        plistDataLoggerEntrys.Add("Interl. CH4 direct value")
        plistDataLoggerEntrys.Add("Interl. CH4 filter value")
        plistDataLoggerEntrys.Add("Interl. CH4 tresh. value pos.")
        plistDataLoggerEntrys.Add("Interl. CH4 tresh. value neg.")
        plistDataLoggerEntrys.Add("Interl. CH5 direct value")
        plistDataLoggerEntrys.Add("Interl. CH5 filter value")
        plistDataLoggerEntrys.Add("Interl. CH5 tresh. value pos.")

        ' "Controller1" and "Controller2" select different registers in the recorder, FSP079 and
        ' FSP089, so a third controller would need both a name here and a branch there.
        plistDataLoggerEntrys.Add("Controller1 SetValue")
        plistDataLoggerEntrys.Add("Controller1 ActualValue")
        plistDataLoggerEntrys.Add("Controller1 SetValueDeviation")
        plistDataLoggerEntrys.Add("Controller1 P_Output")
        plistDataLoggerEntrys.Add("Controller1 I_Output")
        plistDataLoggerEntrys.Add("Controller1 PI_Output")

        plistDataLoggerEntrys.Add("Controller2 SetValue")
        plistDataLoggerEntrys.Add("Controller2 ActualValue")
        plistDataLoggerEntrys.Add("Controller2 SetValueDeviation")
        plistDataLoggerEntrys.Add("Controller2 P_Output")
        plistDataLoggerEntrys.Add("Controller2 I_Output")
        plistDataLoggerEntrys.Add("Controller2 PI_Output")

        plistDataLoggerEntrys.Add("Waterflow 1")
        plistDataLoggerEntrys.Add("Waterflow 2")

        ' The finished list is handed over in one assignment rather than added item by item to the
        ' control.
        UserControl_DataLogger.plstDataLoggerEntrys = plistDataLoggerEntrys

    End Sub

    ''' <summary>
    ''' Runs only while the data logger is capturing and the USB device is open. For each of
    ''' channels 1 to 20 that is in use and whose owning form text appears in this form's Name, it
    ''' queues one read. The read is picked by the first matching substring of the channel name.
    ''' Several active channels of the same kind each queue their own read, so two supply channels
    ''' send FSP050 twice.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            If ProjectWideVariables.bFT_DeviceOpen = True Then
                ' FriendGlobal_strctDataLogger is indexed 1 to 20 here, so it needs an upper bound
                ' of at least 20.
                For DataloggerChannel As Integer = 1 To 20
                    If FriendGlobal_strctDataLogger(DataloggerChannel).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(DataloggerChannel).sDLChannelInUseByThisForm) Then
                        ' The order of these ElseIf tests matters. "Temperature ext. sensor" must
                        ' be tested before plain "Temperature", or the external sensors would fall
                        ' into the FSP053 branch.
                        If FriendGlobal_strctDataLogger(DataloggerChannel).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(DataloggerChannel).sDLCurrentChannelName.Contains("Temperature ext. sensor") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(DataloggerChannel).sDLCurrentChannelName.Contains("Temperature") Then
                            ' Reached only by the environment, regulator and FPGA temperatures,
                            ' for example "Temperature FPGA", since external sensor names were
                            ' already taken by the branch above.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(DataloggerChannel).sDLCurrentChannelName.Contains("Interl. CH") Then
                            ' "Interl. CH" channels queue two reads, FSP051 and then FSP052.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(DataloggerChannel).sDLCurrentChannelName.Contains("Controller1") Then
                            ' Covers all six Controller1 entries, from SetValue to PI_Output, with
                            ' one register read.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(DataloggerChannel).sDLCurrentChannelName.Contains("Controller2") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(DataloggerChannel).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' "Waterflow 1" and "Waterflow 2" share the same FSP100 read.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next DataloggerChannel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Notifies each control placed directly on the newly selected tab that implements
    ''' IMyTabPageWasSelected. The interface test is made through reflection, so the TryCast cannot
    ''' yield Nothing inside the If. Controls nested deeper inside containers are not notified.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged

        For Each oObjekt As Control In tabctl_FunctionalityCollection.SelectedTab.Controls
            If Enumerable.Contains(oObjekt.GetType().GetInterfaces(), GetType(IMyTabPageWasSelected)) Then
                TryCast(oObjekt, IMyTabPageWasSelected).MyTabPageWasSelected()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the module user control on an SPI hub tab whenever either the module combo or the
    ''' version combo of a channel changes. The hub channel comes from the last character of the
    ''' sender's name, so "cbo_ModuleVersion_SPI_CH3" gives 3. The tab page is the sender's Parent,
    ''' so both combos must sit directly on their tab page. Changes made while
    ''' bIgnoreComboBoxChanges is True leave the tab untouched.
    ''' </summary>
    Private Sub ChangeSPIUserControl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, _
                                                                                                        cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, _
                                                                                                        cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, _
                                                                                                        cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, _
                                                                                                        cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, _
                                                                                                        cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, _
                                                                                                        cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, _
                                                                                                        cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged

        Dim iCBOIndexAsTWINCAT_SPI_Channel As Integer
        Dim iTWINCAT_ID As Integer
        Dim sTabPageName As String
        Dim iTabPageIndex As Integer

        Dim iModuleVersion As Integer
        Dim bVersionCbo_Changed As Boolean

        If bIgnoreComboBoxChanges = False Then
            'Select combo box "Hub channel"
            iCBOIndexAsTWINCAT_SPI_Channel = Convert.ToInt32(mod_Functions_StringRight(DirectCast(sender, ComboBox).Name, 1))

            'Select combo box selected "Switch Module indexes"
            sTabPageName = DirectCast(sender, ComboBox).Parent.Name

            'Show valid Modules for selected SPI Hub "CHx"
            '------------------------------------------------------------------
            iTabPageIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey(sTabPageName)
            ' Both combos of the channel are read whatever combo fired. An empty selection gives
            ' -1, which matches no Case below, so no new control is added.
            iTWINCAT_ID = DirectCast(tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & (iCBOIndexAsTWINCAT_SPI_Channel).ToString("0")), ComboBox).SelectedIndex
            iModuleVersion = DirectCast(tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Item("cbo_ModuleVersion_SPI_CH" & (iCBOIndexAsTWINCAT_SPI_Channel).ToString("0")), ComboBox).SelectedIndex

            'If we just changed the Modul-Version then don't write NOP
            bVersionCbo_Changed = False
            ' Whether the version combo changed is decided by the sender's name alone.
            If DirectCast(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") Then
                bVersionCbo_Changed = True
            End If

            'Reset controls, indicating connected module
            If RemoveUserControlFromTabPage(iTabPageIndex, iCBOIndexAsTWINCAT_SPI_Channel, iTWINCAT_ID, iModuleVersion, bVersionCbo_Changed) Then
                ' The status label is reset to the coral "no connection" state only when
                ' RemoveUserControlFromTabPage returns True. A False result leaves the tab as it
                ' is and adds no new control.
                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Item("lbl_ConnectionStatus_SPI_CH" & (iCBOIndexAsTWINCAT_SPI_Channel).ToString("0")), Label).Text = "No connection status readable - Please select and/or " & _
                                                                                                                                                                                      "connect a module."
                DirectCast(tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Item("lbl_ConnectionStatus_SPI_CH" & (iCBOIndexAsTWINCAT_SPI_Channel).ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
            Else
                Exit Sub
            End If


            ' Module index 0 leaves the channel empty. Index 1 creates an IO extension control
            ' chosen by version, 3 a mains sync control and 4 an ADC control.
            Select Case iTWINCAT_ID
                Case 0 'Block not used
                    ' The removal is called a second time with the same arguments as above.
                    RemoveUserControlFromTabPage(iTabPageIndex, iCBOIndexAsTWINCAT_SPI_Channel, iTWINCAT_ID, iModuleVersion, bVersionCbo_Changed)
                Case 1 'Display 01_00 and 01_01
                    ' Only versions 0 and 1 create a control. Any other version index adds nothing
                    ' after the earlier removal.
                    Select Case iModuleVersion
                        Case 0
                            ' The name keeps its type-based text with "uc_" turned into
                            ' "UserControl_" and the tab page name appended. A control whose name
                            ' starts with "uc_X" on tabpg_SPIHubCH1 becomes
                            ' "UserControl_X_tabpg_SPIHubCH1".
                            Dim uc_SPI_IO_Extension As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Name, 10, 50, 3)
                            uc_SPI_IO_Extension.Name = uc_SPI_IO_Extension.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                            ' The control is registered both in the administration list and in the
                            ' tab's Controls. The water flow write finds it only through the tab's
                            ' Controls.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Extension)
                            tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Add(uc_SPI_IO_Extension)

                            AddHandler uc_SPI_IO_Extension.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler uc_SPI_IO_Extension.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            ' Lets the module control trigger the FSP101 and FSP055 water flow
                            ' write. That write collects values only from
                            ' uc_SPI_IO_Extension_Module_00_00 controls on hub channels 1 and 2.
                            AddHandler uc_SPI_IO_Extension.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            ' Only the version 0 control subscribes to interlock updates. The
                            ' version 1 branch below does not.
                            AddHandler uc_SPI_IO_Extension.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                            'Read FSP106 ask ID105 about Module Status
                            ReadFSP106_ExtSPI_Status()
                            SetFSP086_097()

                        ' Same construction, naming and registration as version 0, but using the
                        ' 00_01 type and omitting the interlock event.
                        Case 1
                            Dim uc_SPI_IO_Extension As New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Name, 10, 50, 3)
                            uc_SPI_IO_Extension.Name = uc_SPI_IO_Extension.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Extension)
                            tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Add(uc_SPI_IO_Extension)

                            AddHandler uc_SPI_IO_Extension.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler uc_SPI_IO_Extension.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler uc_SPI_IO_Extension.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                            'Read FSP106 ask ID105 about Module Status
                            ReadFSP106_ExtSPI_Status()
                            SetFSP086_097()

                    End Select

                Case 2


                Case 3
                    ' Unlike the IO extension controls, this constructor gets only the two
                    ' position values, the tab name and 10, 50.
                    Dim uc_SPI_Mainssync As New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Name, 10, 50)
                    uc_SPI_Mainssync.Name = uc_SPI_Mainssync.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_Mainssync)
                    tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Add(uc_SPI_Mainssync)

                    AddHandler uc_SPI_Mainssync.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler uc_SPI_Mainssync.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                    'Read FSP106 ask ID105 about Module Status
                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ' Module types 3 and 4 also queue a water flow threshold read. The IO
                    ' extension branches do not.
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()

                Case 4
                    Dim uc_SPI_ADC As New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Name, 10, 50)
                    uc_SPI_ADC.Name = uc_SPI_ADC.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_ADC)
                    tabctl_FunctionalityCollection.TabPages.Item(iTabPageIndex).Controls.Add(uc_SPI_ADC)

                    AddHandler uc_SPI_ADC.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler uc_SPI_ADC.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                    'Read FSP106 ask ID105 about Module Status
                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ' As for the mains sync module, the status read, SetFSP086_097 and the
                    ' threshold read run in that order right after the control is created and
                    ' wired.
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Queues only an "RD" request for FSP101. It is skipped while a file is loading and on forms
    ''' whose Name contains "PCA defined module not connected!".
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()

        If ProjectWideVariables.bCurrentlyLoadingFile = False And Me.Name.Contains("PCA defined module not connected!") = False Then
            'PCA loaded and module connected
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")

        End If

    End Sub

End Class
End Namespace
