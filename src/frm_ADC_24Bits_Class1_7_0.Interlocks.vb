' Sets up the five interlock entries for this ADC module's interlock list control and sends the
' module its interlock capture masks. InitInterlockListControl sizes the shared
' FriendClass_strctInterlockData array and sets options for the whole control. For each interlock
' it then fills the control's staging properties and calls AddNewInterlockToInterlockList. When
' the write button is clicked, WriteFSP011_InterlockMasksConfiguration reads bit indices 0 through
' 4 back from the control, builds a pending mask and a latched mask from the capture flags, and
' queues one "WR" command into the USB send buffer. The init routine must run first so that those
' five indices exist.
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting



Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class1_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    Private Sub InitInterlockListControl()

        ' ReDim with upper bound 5 gives elements 0 through 5, and without Preserve any earlier
        ' contents are discarded.
        ReDim FriendClass_strctInterlockData(5)

        'set object property values for all relevant interlock bit names                 
        With InterlocklistControl
            ' These combo boxes are hidden before the first entry is added, because this module
            ' uses none of the PSS, controller-lock or main-contactor bits.
            .pbcbo_PSSInterlockBit_Visible = False
            .pbcbo_ExternalControllerLockInterlockBit_Visible = False
            .pbcbo_ModuleControllerLockInterlockBit_Visible = False
            .pbcbo_MainContactorInterlockBit_Visible = False
            ' One trip line matches the entries below, each of which can connect only to tripline
            ' 1.
            .piMaxNumberOfTripLines = 1
            ' The new interlock model is forced on and its checkbox is hidden, so the user cannot
            ' switch it off.
            .pbchk_NewInterlockModel_Visible = False
            .pbchk_NewInterlockModel_Checked = True


            'Comp Neg 2 Average (Channel 4)
            .piInterlockType = 1
            ' Each block assigns the full set of staging properties before calling
            ' AddNewInterlockToInterlockList. The same properties are reused for every entry.
            .psInterlockName = "Comp Neg 2 Average (Channel 4)"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            ' A negative comparator pairs with a negative threshold (-10.2). The positive channels
            ' below use True with +10.2.
            .pbInterlockComparatorValuePositive = False
            .pdInterlockComparatorThresholdSetValue = -10.2
            .plInterlockComparatorFilterModuleID = 0
            ' With editing disabled, the tripline choice below is fixed: connectable to and
            ' connected to tripline 1 only.
            .pbInterlockToTriplineConnectionIsEditable = False
            .pbInterlockIsConnectableToTripline1 = True
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            ' These two capture flags drive the masks in WriteFSP011_InterlockMasksConfiguration.
            ' A True flag adds no bit for this entry, and a False flag sets this entry's bit.
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = False
            .pbInterlockConditionallyEnabled = False       'just in order to pass the value to the FriendClass_strctInterlockData array
            ' This commits the values staged above as one entry in the list.
            .AddNewInterlockToInterlockList()

            'Comp Neg 1 (Channel 3)
            .piInterlockType = 1
            ' Same settings as the Channel 4 entry, including the -10.2 negative threshold, only
            ' the name differs.
            .psInterlockName = "Comp Neg 1 (Channel 3)"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pbInterlockComparatorValuePositive = False
            .pdInterlockComparatorThresholdSetValue = -10.2
            .plInterlockComparatorFilterModuleID = 0
            .pbInterlockToTriplineConnectionIsEditable = False
            .pbInterlockIsConnectableToTripline1 = True
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = False
            .pbInterlockConditionallyEnabled = False       'just in order to pass the value to the FriendClass_strctInterlockData array
            .AddNewInterlockToInterlockList()

            'Comp Pos 2 Average (Channel 2)
            .piInterlockType = 1
            ' Positive-side counterpart of the Channel 4 entry: polarity True and threshold +10.2.
            .psInterlockName = "Comp Pos 2 Average (Channel 2)"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pbInterlockComparatorValuePositive = True
            .pdInterlockComparatorThresholdSetValue = 10.2
            .plInterlockComparatorFilterModuleID = 0
            .pbInterlockToTriplineConnectionIsEditable = False
            .pbInterlockIsConnectableToTripline1 = True
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = False
            .pbInterlockConditionallyEnabled = False       'just in order to pass the value to the FriendClass_strctInterlockData array
            .AddNewInterlockToInterlockList()

            'Comp Pos 1 (Channel 1)
            .piInterlockType = 1
            .psInterlockName = "Comp Pos 1 (Channel 1)"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pbInterlockComparatorValuePositive = True
            .pdInterlockComparatorThresholdSetValue = 10.2
            .plInterlockComparatorFilterModuleID = 0
            .pbInterlockToTriplineConnectionIsEditable = False
            .pbInterlockIsConnectableToTripline1 = True
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = False
            .pbInterlockConditionallyEnabled = False       'just in order to pass the value to the FriendClass_strctInterlockData array
            .AddNewInterlockToInterlockList()

            'DCCT error interlock
            .piInterlockType = 2
            ' Type 2 rather than 1, and unlike the comparator blocks it assigns neither
            ' pbHWDisableJumperAvailable nor pbInterlockComparatorValuePositive. Its threshold is
            ' 0.
            .psInterlockName = "DCCT Error"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            ' Only this entry is marked as armed by the hardware jumper, in both the set value and
            ' the actual value.
            .pbInterlockArmedByHWJumperSetValue = True
            .pbInterlockArmedByHWJumperActualValue = True
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pdInterlockComparatorThresholdSetValue = 0
            .plInterlockComparatorFilterModuleID = 0
            .pbInterlockToTriplineConnectionIsEditable = False
            .pbInterlockIsConnectableToTripline1 = True
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = False
            .pbInterlockConditionallyEnabled = False       'just in order to pass the value to the FriendClass_strctInterlockData array
            .AddNewInterlockToInterlockList()

        End With

    End Sub

   
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click

        ' The click handler only delegates, so the write can also be triggered from code without a
        ' button event.
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    ''' <summary>
    ''' Builds two bit masks over interlock bits 0 to 4 from the current list contents and queues
    ''' them as a single FSP011 write for this module's USI and module number.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()

        ' Long accumulators hold the masks, and each bit is added once per loop pass.
        Dim llInterlockMask_Pending As Long
        Dim llInterlockMask_Latched As Long
        Dim liLoopCtr As Integer

        llInterlockMask_Pending = 0
        llInterlockMask_Latched = 0
        liLoopCtr = 0
        ' The bounds are 0 to 4 inclusive, giving five passes, one for each interlock added in
        ' InitInterlockListControl.
        Do While liLoopCtr <= 4
            ' The order matters: the index is set, then the entry is read, then the capture flags
            ' are used. Reading before setting the index would take flags from whichever entry was
            ' loaded last.
            InterlocklistControl.piInterlockBitIndex = liLoopCtr
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' The flag is inverted with Not before it is passed as the bit value, so the mask
            ' records interlocks that are not to be captured. With the defaults above, every entry
            ' captures, so no entry contributes a set bit.
            llInterlockMask_Pending += mod_Functions_GenerateBitValue(liLoopCtr, (Not InterlocklistControl.pbCapturePendingInterlock))
            ' This mirrors the pending mask but uses the memorized capture flag and builds the
            ' latched mask.
            llInterlockMask_Latched += mod_Functions_GenerateBitValue(liLoopCtr, (Not InterlocklistControl.pbCaptureMemorizedInterlock))
            liLoopCtr += 1
        Loop
        ' The payload is the latched mask's hex text followed by the pending mask's hex text, each
        ' converted with width argument 2. Swapping the two would change which mask the module
        ' reads first.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(llInterlockMask_Latched, 2) & mod_Convert_LongToHexString(llInterlockMask_Pending, 2))


    End Sub


End Class
End Namespace
