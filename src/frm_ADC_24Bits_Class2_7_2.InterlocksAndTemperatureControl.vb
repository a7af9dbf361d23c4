' Configures a 24-bit ADC module form and queues its register traffic. It fills an interlock list
' with five fixed interlocks, then turns their capture flags into two masks written to FSP011. It
' sets up a two-channel serial control and the data-logger channel names, and sends or reads the
' PI temperature-controller settings. It also converts a °C set value into a hex word and plots
' logged controller values with ZedGraph. Every module exchange is a USICommunication ("WR" or
' "RD") passed to mod_Events_WriteIntoUSBSendBuffer and addressed by strctModulePosition's USI and
' module numbers. InterlocklistControlVII_7_1 is shared: its properties are filled before an add
' and refilled by a read.
#Region "   Imports "

Imports ZedGraph
Imports ACU_Controls

#End Region


Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "   ADC 24Bits Class 2.6 hack"

    ''' <summary>
    ''' Hides four interlock-bit combo boxes and allows a single trip line. It then appends five
    ''' interlocks, each by assigning the control's properties and calling
    ''' AddNewInterlockToInterlockList. WriteFSP011_InterlockMasksConfiguration loops over exactly
    ''' bit indices 0 to 4, so adding or removing an entry here means changing that loop bound as
    ''' well.
    ''' </summary>
    Private Sub InitInterlockListControl()

        InterlocklistControlVII_7_1.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControlVII_7_1.piMaxNumberOfTripLines = 1
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Visible = False
        ' The checkbox is hidden, so the new interlock model stays selected and the user cannot
        ' turn it off.
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Checked = True

        '   Interlock 1: Comp Neg 2 Average (Channel 4)
        InterlocklistControlVII_7_1.piInterlockType = 1
        ' Interlocks 1 to 4 are all type 1 and differ only in name, comparator polarity and
        ' threshold sign. Each block must finish its assignments before its
        ' AddNewInterlockToInterlockList call, because that call commits whatever the properties
        ' hold at that moment.
        InterlocklistControlVII_7_1.psInterlockName = "Comp Neg 2 Average (Channel 4)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        ' R, C and the filter module ID are all zero, and the digital filter is declared
        ' unsupported further down.
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
        ' The negative channels (4 and 3) pair a non-positive comparator with -10.2. The positive
        ' channels (2 and 1) use True with +10.2.
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = False
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = -10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
        InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockNotPending = True
        InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
        ' Both capture flags start True. WriteFSP011_InterlockMasksConfiguration reads them back
        ' and passes them negated to the bit-value function.
        InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True

        InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
        InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
        InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False

        ' Commits interlock 1, the first entry of the list.
        InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()


        '   Interlock 2: Comp Neg 1 (Channel 3)
        InterlocklistControlVII_7_1.piInterlockType = 1
        ' Same settings as interlock 1 apart from the name.
        InterlocklistControlVII_7_1.psInterlockName = "Comp Neg 1 (Channel 3)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = False
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = -10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
        InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockNotPending = True
        InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
        InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True

        InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
        InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
        InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False

        InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()


        '   Interlock 3: Comp Pos 2 Average (Channel 2)
        InterlocklistControlVII_7_1.piInterlockType = 1
        InterlocklistControlVII_7_1.psInterlockName = "Comp Pos 2 Average (Channel 2)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
        ' Positive comparator with a +10.2 threshold, mirroring the two negative channels.
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = True
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
        InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockNotPending = True
        InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
        InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True

        InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
        InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
        InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False

        InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()


        '   Interlock 4: Comp Pos 1 (Channel 1)
        InterlocklistControlVII_7_1.piInterlockType = 1
        InterlocklistControlVII_7_1.psInterlockName = "Comp Pos 1 (Channel 1)"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        InterlocklistControlVII_7_1.pbHWDisableJumperAvailable = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
        ' Same settings as interlock 3 apart from the name.
        InterlocklistControlVII_7_1.pbInterlockComparatorValuePositive = True
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 10.2
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
        InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockNotPending = True
        InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
        InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True

        InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
        InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
        InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False

        InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()

        '   Interlock 5: DCCT Error
        InterlocklistControlVII_7_1.piInterlockType = 2
        ' The DCCT entry is type 2. It assigns neither pbHWDisableJumperAvailable nor
        ' pbInterlockComparatorValuePositive, so whatever the control holds for those two at this
        ' point is what gets committed.
        InterlocklistControlVII_7_1.psInterlockName = "DCCT Error"
        InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
        InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True
        ' This is the only entry armed by the hardware jumper: set value and actual value are both
        ' True. Its comparator threshold is 0.0.
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0.0
        InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 0.0
        InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
        InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
        InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
        InterlocklistControlVII_7_1.pbInterlockNotPending = True
        InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
        InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
        InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True

        InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
        InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
        InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False

        ' Commits the fifth and last entry.
        InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()

    End Sub

    ''' <summary>
    ''' Writes the interlock capture masks built from the list's current contents.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoModuleRAM.Click

        WriteFSP011_InterlockMasksConfiguration()

    End Sub

    ''' <summary>
    ''' Builds two masks over interlock bits 0 to 4. For each bit it selects the entry, reloads its
    ''' data into the control's properties, and adds mod_Functions_GenerateBitValue(bit, Not flag)
    ''' to the matching mask. A True capture flag therefore contributes the value produced for
    ''' False. The payload is the memorized mask as two hex digits followed by the pending mask as
    ''' two hex digits, sent to FSP011_ModuleInterlocksMask_n.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()

        ' Both accumulators start at zero, so a bit whose generated value is zero leaves its mask
        ' unchanged.
        Dim lCapturePendingInterlockMask As Long = 0
        Dim lCaptureMemorizedInterlockMask As Long = 0

        ' The loop variable is inferred as Integer. The range 0 to 4 covers the five entries added
        ' in InitInterlockListControl.
        For iInterlockBit = 0 To 4

            ' The index must be set before ReadInterlockDataFromInterlockList, which fills the
            ' properties read on the next two lines.
            InterlocklistControlVII_7_1.piInterlockBitIndex = iInterlockBit

            '   Read interlock data from interlock list for the subject module into according interlock variables
            InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)

            ' The masks are built by addition, one term per bit index, and each term depends on
            ' the negated flag of the entry just read.
            lCapturePendingInterlockMask = lCapturePendingInterlockMask + mod_Functions_GenerateBitValue(iInterlockBit, Not InterlocklistControlVII_7_1.pbCapturePendingInterlock)
            lCaptureMemorizedInterlockMask = lCaptureMemorizedInterlockMask + mod_Functions_GenerateBitValue(iInterlockBit, Not InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock)

        Next

        '   Capture memorized and pending interlock masks
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lCaptureMemorizedInterlockMask, 2) & _
                                                                                                                                                                        mod_Convert_LongToHexString(lCapturePendingInterlockMask, 2)))

    End Sub

#End Region

#Region "   Serial, DataLogger"

    ''' <summary>
    ''' Points the serial-com control at this module and names its registers. FSP078 selects the
    ''' data to send; FSP079/FSP080 hold channel 1's error-generation config and status, and
    ''' FSP081/FSP082 hold channel 2's. It then fills each channel's send and receive multiplexer
    ''' lists.
    ''' </summary>
    Private Sub SerialCom_Init()

        UserControl_SerialCom_2x.piParentUSINr = strctModulePosition.iUSINr
        UserControl_SerialCom_2x.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_SerialCom_2x.pMco_SerialCom_1_SerialComRcvdVisible = True
        UserControl_SerialCom_2x.pMco_SerialCom_2_SerialComRcvdVisible = True
        UserControl_SerialCom_2x.psFSPXXX_SerialComDt2SendSel = "FSP078_SerialComDt2SendSel"

        ' Clearing first keeps a repeated init from appending duplicate items.
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("ADC_CorrectedValue[23..0]")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComSendMuxItems.Add("PayloadRx_1_data[23..0]")
        ' Selected indices refer to positions in the list just built, so index 0 is "Disabled".
        ' Inserting an item shifts every index after it.
        UserControl_SerialCom_2x.piMco_SerialCom_1_SerialComSendMuxSelectedIndex = 0

        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_1_SerialComRcvdMuxItems.Add("PayloadRx_1_data[23..0]")
        ' Channel 1's receive list holds only "Disabled" and its own PayloadRx_1 source.
        UserControl_SerialCom_2x.piMco_SerialCom_1_SerialComRcvdMuxSelectedIndex = 0

        UserControl_SerialCom_2x.psFSPXXX_SerialCom_1_ErrorGenCfg = "FSP079_SerialCom_1_ErrorGenCfg"
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_1_Status = "FSP080_SerialCom_1_Status"

        ' Channel 2 mirrors channel 1, with PayloadRx_2 in the last slot instead of PayloadRx_1.
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 2 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 1 MHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 500KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("Counter incremented at 250KHz")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("ADC_CorrectedValue[23..0]")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComSendMuxItems.Add("PayloadRx_2_data[23..0]")
        UserControl_SerialCom_2x.piMco_SerialCom_2_SerialComSendMuxSelectedIndex = 0

        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Clear()
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Add("Disabled")
        UserControl_SerialCom_2x.pcboMco_SerialCom_2_SerialComRcvdMuxItems.Add("PayloadRx_2_data[23..0]")
        UserControl_SerialCom_2x.piMco_SerialCom_2_SerialComRcvdMuxSelectedIndex = 0

        UserControl_SerialCom_2x.psFSPXXX_SerialCom_2_ErrorGenCfg = "FSP081_SerialCom_2_ErrorGenCfg"
        UserControl_SerialCom_2x.psFSPXXX_SerialCom_2_Status = "FSP082_SerialCom_2_Status"

    End Sub

#End Region

#Region "TemperatureControl"

    ''' <summary>
    ''' Runs the temperature-tab setup in this order: live view off, PI controller control
    ''' configured, graph built from the current log array.
    ''' </summary>
    Private Sub TemperatureControl_Init()

        '   Init temperature live view
        chk_TemperaturesLiveView.Checked = False
        ' The handler is called directly because WinForms raises CheckedChanged only when the
        ' value changes. If the box was already unchecked, setting False would not run the
        ' handler.
        chk_LiveView_CheckedChanged(chk_TemperaturesLiveView, Nothing)

        InitPIController()

        InitGraph()

    End Sub

    ''' <summary>
    ''' Configures the PI controller control without the P2 part, with expert mode hidden and the
    ''' static-value output comparator disabled. Invalidate repaints it after the border change.
    ''' </summary>
    Private Sub InitPIController()

        PiControllerControl.psControlName = "PI controller"
        PiControllerControl.pbP2PartSupported = False
        PiControllerControl.pbchk_ExpertMode_Visible = False
        PiControllerControl.pbStaticValueOutComparatorEnable = False
        '   Frame setting
        PiControllerControl.BorderStyle = BorderStyle.None
        PiControllerControl.Invalidate()

    End Sub

    ''' <summary>
    ''' Queues writes in this order: the set value (FSP030, via the send-button handler), the output
    ''' limits (FSP073), the PI settings (FSP074) and the I-part comparator limits (FSP075). The
    ''' last three payload strings come from the PI controller control's formatting functions.
    ''' </summary>
    Private Sub btn_SetTempContrPIConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetTempContrPIConfiguration.Click

        ' The handler ignores its sender and e arguments, so Nothing is passed for both. It reads
        ' tbo_SetValue_A.Text directly.
        btn_SendSetValueA_Click(Nothing, Nothing)

        'FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl.f_sPI_ControllerUoLimits))

        'FSP074_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", PiControllerControl.f_sPI_ControllerSettings))

        'FSP075_Controller1_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds))

    End Sub

    ''' <summary>
    ''' Queues reads of the same four registers, in the same order as the set button, each with an
    ''' empty payload. This method does not handle the replies.
    ''' </summary>
    Private Sub btn_ReadTempContrPIConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadTempContrPIConfiguration.Click

        'FSP030_SetValue_A
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", ""))

        'FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", ""))

        'FSP074_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", ""))

        'FSP075_Controller1_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", ""))

    End Sub

    ''' <summary>
    ''' Strips the first four characters from the textbox name: "tbo_SetValue_A" (14 characters)
    ''' becomes "SetValue_A", which is used in the validation message. Formatting runs only after
    ''' bFormCompletelyLoaded is set, so focus changes while the form is loading are not validated.
    ''' </summary>
    Private Sub tbo_SetValue_A_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValue_A.Leave

        Dim sTempString As String
        sTempString = mod_Functions_StringRight(tbo_SetValue_A.Name, tbo_SetValue_A.Name.Length - 4)

        If bFormCompletelyLoaded Then

            ' Passes 60.0 and 0.0 as the value limits, "C°" as the unit and "0.0" as the display
            ' format. The formatted result is written back into the textbox.
            tbo_SetValue_A.Text = mod_Strings_CheckAndFormatValue(tbo_SetValue_A.Text, 60.0, 0.0, "The " & sTempString & " must not", "C°", "0.0", sTempString, False)

        End If

    End Sub

    ''' <summary>
    ''' Maps °C onto a 16-bit scale as (T + 40) / 165 * 65536. For 25.0 that gives 25817.2, rounded
    ''' to 25817 = 0x64D9 and sent as "64D900". For 0.0 it gives 15887.5, rounded to 15888 = 0x3E10
    ''' and sent as "3E1000". For 60.0 it gives 39718.8, rounded to 39719 = 0x9B27 and sent as
    ''' "9B2700".
    ''' </summary>
    Private Sub btn_SendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendSetValueA.Click

        Dim dParamInMk2Unislips As Double
        '   f = (((x C°) + 40) / 165) * 65536
        dParamInMk2Unislips = (Convert.ToDouble(tbo_SetValue_A.Text) + 40.0) / 165.0 * 65536.0

        Dim iParamInMk2Unislips As Integer = Convert.ToInt32(dParamInMk2Unislips)
        Dim sToBeSentToModule As String
        sToBeSentToModule = iParamInMk2Unislips.ToString("X")
        ' PadRight appends zeros after the digits. A four-digit hex value therefore fills the
        ' upper four of six digits. Temperatures from -40 up to just below 125 stay within four
        ' hex digits.
        sToBeSentToModule = sToBeSentToModule.PadRight(6, "0"c)
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", sToBeSentToModule))

    End Sub

    '   Graph

    Private Sub InitGraph()

        ' No setup beyond the first build of the graph.
        GenerateGraph()

    End Sub
    ''' <summary>
    ''' Rebuilds the plot from scratch. It empties the four point lists and the pane's curve list,
    ''' refills the lists from the log array, then has DrawGraph add fresh curves. Without clearing
    ''' CurveList, each rebuild would stack another four curves on the pane.
    ''' </summary>
    Private Sub GenerateGraph()

        zgppl_Temperature.Clear()
        zgppl_ControllerP.Clear()
        zgppl_ControllerI.Clear()
        zgppl_ControllerPI.Clear()
        zgc.GraphPane.CurveList.Clear()

        ' Entries run from 1 to lTemperatureControllerValuesMax, so element 0 is never plotted.
        ' The X value is the entry index, not a time. Convert.ToInt32 throws if the Long bound
        ' exceeds Integer range.
        For iDataLogEntry = 1 To Convert.ToInt32(lTemperatureControllerValuesMax)

            If strctTemperatureControllerValues(iDataLogEntry).dTemperature <> 0.0 Then

                zgppl_Temperature.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dTemperature)
                zgppl_ControllerP.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dControllerP)
                zgppl_ControllerI.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dControllerI)
                zgppl_ControllerPI.Add(iDataLogEntry, strctTemperatureControllerValues(iDataLogEntry).dControllerPI)

            End If

        Next

        '   Draw Graph
        DrawGraph(zgc)
        ' Repaints the control after DrawGraph has recomputed the axes.
        zgc.Invalidate()

    End Sub
    ''' <summary>
    ''' Adds four curves that share the module's point lists. Temperature goes on the auto-scaled
    ''' left Y axis and the three controller outputs on the right Y2 axis. It enables scroll bars,
    ''' pan and zoom, then recalculates the axes.
    ''' </summary>
    Private Sub DrawGraph(ByVal zgc_Temp As ZedGraphControl)

        Dim myPane As GraphPane = zgc_Temp.GraphPane

        ' Set the Titles
        myPane.Title.Text = "Temperature values"
        myPane.XAxis.Title.Text = "Time"
        myPane.YAxis.Title.Text = "Temperature"
        myPane.Y2Axis.Title.Text = "Controller values"

        ' Generate the curves without symbols
        Dim Temperature As LineItem = myPane.AddCurve("Temperature Value",
                                                       zgppl_Temperature, Color.Blue, SymbolType.None)

        Dim ControllerP As LineItem = myPane.AddCurve("Controller P Out",
                                                       zgppl_ControllerP, Color.Purple, SymbolType.None)

        Dim ControllerI As LineItem = myPane.AddCurve("Controller I Out",
                                                       zgppl_ControllerI, Color.Red, SymbolType.None)

        Dim ControllerPI As LineItem = myPane.AddCurve("Controller PI Out",
                                                       zgppl_ControllerPI, Color.GreenYellow, SymbolType.None)

        ' Chart background is white. The X and Y major grid lines below are also set to white.
        myPane.Chart.Fill = New Fill(Color.White)

        '   Controller curves use the Y2 axis
        ControllerP.IsY2Axis = True
        ' This and the adjacent assignments put all three controller outputs on the Y2 axis, which
        ' is drawn in red.
        ControllerI.IsY2Axis = True
        ControllerPI.IsY2Axis = True

        '--   X axis
        myPane.XAxis.Scale.Min = 0
        myPane.XAxis.MajorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.Color = Color.White
        '   Y axis
        myPane.YAxis.MajorGrid.IsZeroLine = True
        myPane.YAxis.MajorGrid.IsVisible = True
        myPane.YAxis.MajorGrid.Color = Color.White
        myPane.YAxis.Scale.MinAuto = True
        myPane.YAxis.Scale.MaxAuto = True

        '--   Y2 Axis
        myPane.Y2Axis.IsVisible = True
        myPane.Y2Axis.Scale.FontSpec.FontColor = Color.Red
        myPane.Y2Axis.Title.FontSpec.FontColor = Color.Red
        ' Y2 tick marks are not mirrored onto the opposite side of the chart.
        myPane.Y2Axis.MajorTic.IsOpposite = False
        myPane.Y2Axis.MinorTic.IsOpposite = False
        myPane.Y2Axis.MajorGrid.IsVisible = True
        myPane.Y2Axis.Scale.Align = AlignP.Inside
        '   Set y2 axis range
        myPane.Y2Axis.Scale.Max = 12
        ' The Y2 range is fixed at -12 to 12. Controller values outside it leave the visible area
        ' until the user zooms or pans.
        myPane.Y2Axis.Scale.Min = -12

        zgc_Temp.IsShowHScrollBar = True
        zgc_Temp.IsShowVScrollBar = True
        zgc_Temp.IsAutoScrollRange = True
        zgc_Temp.IsEnableHPan = True
        zgc_Temp.IsEnableHZoom = True
        zgc_Temp.IsEnableVPan = True
        zgc_Temp.IsEnableVZoom = True
        ' AxisChange recalculates the auto-scaled ranges from the curve data. It has to come after
        ' the curves are added, or the scales would ignore them.
        zgc_Temp.AxisChange()

    End Sub

#End Region

#Region "Data logger"

    ''' <summary>
    ''' Supplies the channel names for the data-logger control. DataLogger_RecordData chooses which
    ''' register to read by substring matches on these names ("Interl.", "Temperature ADC", "Main
    ''' 24Bit ADC", "Environment temperature"), so renaming an entry changes or stops its dispatch.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstDataLoggerEntrys = New List(Of String)
        With lstDataLoggerEntrys
            .Clear()
            ' "Disabled" contains none of the matched substrings, so a channel set to it causes no
            ' read.
            .Add("Disabled")

            .Add("Temperature ADC frontend")
            .Add("Environment temperature")
            .Add("Main 24Bit ADC")
            .Add("Interl. direct value pos.")
            .Add("Interl. filtered value pos.")
            .Add("Interl. direct value neg.")
            .Add("Interl. filtered value neg.")
            .Add("Interl. direct value thresh. pos.")
            .Add("Interl. filtered value thresh. pos.")
            .Add("Interl. direct value thresh. neg.")
            .Add("Interl. filtered value thresh. neg.")
        End With

        ' Hands the list to the logger control.
        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys

    End Sub

    ''' <summary>
    ''' Queues reads only while capture is on and the device is open. It scans logger slots 1 to 20
    ''' and acts on each slot that is in use and whose stored form name is contained in this form's
    ''' name.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)

        If ProjectWideVariables.bDataLoggerCapturesData AndAlso ProjectWideVariables.bFT_DeviceOpen Then


            For iDataLogEntry = 1 To 20

                ' Several slots can match at once. Each match queues its own reads, so two slots
                ' on the same channel type request the same register twice.
                If FriendGlobal_strctDataLogger(iDataLogEntry).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(iDataLogEntry).sDLChannelInUseByThisForm) Then

                    With FriendGlobal_strctDataLogger(iDataLogEntry)

                        ' All eight "Interl." channels share one pair of reads: FSP051 for the
                        ' poti values and FSP052 for the comparator values.
                        If .sDLCurrentChannelName.Contains("Interl.") Then
                            'FSP051_PotiValues
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", ""))
                            'FSP052_ComparatorValues
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", ""))

                        ' The ADC-frontend temperature is read from FSP053_ModuleTemperatures.
                        ElseIf .sDLCurrentChannelName.Contains("Temperature ADC") Then
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", ""))

                        ' The main ADC value is read from FSP063_ADCFAVResult.
                        ElseIf .sDLCurrentChannelName.Contains("Main 24Bit ADC") Then

                            'FSP063_ADCFAVResult
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", ""))

                        ' The environment temperature is read from FSP068_INA237_Temp. No logger
                        ' name contains both "Temperature ADC" and this text, so the order of the
                        ' ElseIf branches does not change the outcome.
                        ElseIf .sDLCurrentChannelName.Contains("Environment temperature") Then

                            'FSP068_INA237_Temp
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP068_INA237_Temp", ""))

                        End If

                    End With

                End If

            Next

        End If

    End Sub

#End Region

End Class
End Namespace
