' Configures one power module from this form. It fills InterlocklistControl with 24 bit entries
' and derives capture and conditional-enable masks from them. It checks set values, DAC gains and
' comparator thresholds typed into textboxes, and turns multiplexer and DAC selections into hex
' payloads. Every write goes through mod_Events_WriteIntoUSBSendBuffer as a "WR" request for
' strctModulePosition.iUSINr and iModuleNr with a named parameter. InterlocklistControl serves as
' a staging area: either set its properties and then commit them, or set an index and then read it
' back. InitInterlockListControl must therefore run before any code reads entries by bit index.
#Region "Imports"

Imports ShowMsg.TextBoxMsg
Imports System.Threading.Thread

#End Region

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_0
	Inherits System.Windows.Forms.Form
	Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
	Implements IInterlockNotPending
	Implements IInterlockNotMemorized
	Implements Iplst_AllInterlockTexts
	Implements IpsModuleName
	Implements Ichk_AddConfigurationToParameters
	Implements ISendModuleConfiguration


    '#######################################################################################################
    ' Function    : InitInterlockListControl - Public
    ' Functionname: InitInterlockListControl
    '
    ' Description : Fills the interlock list control with the module's interlocks
    '
    '
    ' Editor/ Date: 2010/03/31
    '#######################################################################################################
    Private Sub InitInterlockListControl()

        'The selection boxes for the PSS, MainContactor, ExternalControllerLock and ModuleControllerLock
        'interlock bits are not used by this module.

        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False

        InterlocklistControl.piMaxNumberOfTripLines = 1
        ' The new-interlock-model checkbox is hidden but forced to checked.
        ' WriteFSP011_InterlockMasksConfiguration therefore takes its three-mask branch unless
        ' other code clears the flag.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Indices 0 to 23 are assigned below, so ciNumberOfModuleInterlocks must be at least 24 or
        ' the assignments throw IndexOutOfRangeException. The "Unused Bit" texts in this array are
        ' never read, because the unused-bit loops build their own numbered names.
        Dim sInterlockTexts(0 To ciNumberOfModuleInterlocks - 1) As String

        sInterlockTexts(0) = "Unused Bit"
        sInterlockTexts(1) = "Unused Bit"
        sInterlockTexts(2) = "Unused Bit"
        sInterlockTexts(3) = "Unused Bit"
        ' Only indices 4 to 7 and 12 to 21 are read from this array; each becomes both the entry
        ' name and, copied, its TFT displayed name.
        sInterlockTexts(4) = "Ext ActVal Comp Out"
        sInterlockTexts(5) = "Freischaltung"
        sInterlockTexts(6) = "Fehler extern"
        sInterlockTexts(7) = "Optischer Eingang"
        sInterlockTexts(8) = "Unused Bit"
        sInterlockTexts(9) = "Unused Bit"
        sInterlockTexts(10) = "Unused Bit"
        sInterlockTexts(11) = "Unused Bit"
        sInterlockTexts(12) = "Main PC Tripline in"
        sInterlockTexts(13) = "Fehler H-Bruecke"
        sInterlockTexts(14) = "Fehler Hallsonde"
        sInterlockTexts(15) = "Fehler Abschaltung"
        sInterlockTexts(16) = "U_ZW_ExeedsThrs_n"
        sInterlockTexts(17) = "InADC_Val_ExeedsThrs_n"
        sInterlockTexts(18) = "I_Load_ExeedsThrs_n"
        sInterlockTexts(19) = "ZF_ActVal_ExeedsThrs_n"
        sInterlockTexts(20) = "FieldActValueExeedsPosThr_n"
        sInterlockTexts(21) = "FieldActValueExeedsNegThr_n"
        sInterlockTexts(22) = "Unused Bit"
        sInterlockTexts(23) = "Unused Bit"

        ' Each entry is staged by setting InterlocklistControl's properties and then committed
        ' with AddNewInterlockToAllLists. Staged values persist between calls, so each block
        ' repeats the full property list instead of relying on the previous entry. The blocks run
        ' in bit order from 0 to 23, with one add per bit and 24 adds in all.
        For iInterlockCount = 0 To 3
            ' Unused bits are added with interlock type 0, marked not in use, with no trip-line
            ' connection and nothing editable.
            InterlocklistControl.piInterlockType = 0
            ' ToString("00") pads the index to two digits, so bit 3 becomes "Unused Bit03" and bit
            ' 11 becomes "Unused Bit11". This keeps every unused name distinct.
            InterlocklistControl.psInterlockName = "Unused Bit" & iInterlockCount.ToString("00")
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
            ' Not pending and not memorized start True for every entry. Unused bits also leave
            ' both capture flags off, so WriteFSP011_InterlockMasksConfiguration requests their
            ' bits in both capture masks.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            ' Commits the staged values as the entry for this bit, so it must come after every
            ' property set for the bit.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        For iInterlockCount = 4 To 7
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = sInterlockTexts(iInterlockCount)
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' Capture flags set to True keep these bits out of the inverted capture masks that
            ' WriteFSP011_InterlockMasksConfiguration writes.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            ' Conditional enable is supported but starts off, so these bits add nothing to the
            ' conditional-enable mask until the entry is changed in the list.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' Bits 8 to 11 are unused and are staged exactly like bits 0 to 3.
        For iInterlockCount = 8 To 11
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit" & iInterlockCount.ToString("00")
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
        ' Bits 12 to 19 differ from bits 4 to 7 only in interlock type 7. InterlocklistUpdate
        ' later reads bits 16 to 19 back to label the four comparators.
        For iInterlockCount = 12 To 19
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = sInterlockTexts(iInterlockCount)
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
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
        ' Bit 20 is staged on its own because it carries comparator settings: the positive
        ' direction with threshold set value 11.
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = sInterlockTexts(20)
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        ' Entries 20 and 21 are the only ones that set pbInterlockComparatorValuePositive. The
        ' sign of each threshold matches this flag: 11 for True here, -11 for False in the next
        ' entry.
        InterlocklistControl.pbInterlockComparatorValuePositive = True
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 11
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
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

        ' Bit 21 mirrors bit 20 but uses the negative direction and threshold -11. Apart from
        ' that, its trip-line, capture and conditional-enable settings are the same.
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = sInterlockTexts(21)
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pbInterlockComparatorValuePositive = False
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = -11
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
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

        ' Bits 22 and 23 close the list as unused entries named "Unused Bit22" and "Unused Bit23".
        For iInterlockCount = 22 To 23
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit" & iInterlockCount.ToString("00")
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

    '#######################################################################################################
    ' Handles     : UpdateInterlockList - Public
    ' Functionname: InterlocklistUpdate
    '
    ' Description :  updates Interlocklist
    '
    '
    '
    ' Editor/ Date: 2005/10/31
    '               2009/08/28
    '               2013/03/19
    '#######################################################################################################
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList

        'Interlock bit 16 is used as comparator interlock 1.
        InterlocklistControl.piInterlockBitIndex = 16
        ' The bit index is selected first, and ReadInterlockDataFromInterlockList(-1) then loads
        ' that entry into the staging properties. The displayed name is taken only after the read,
        ' so the label follows the entry held in the list rather than the initial text.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorName1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Interlock bit 17 is used as comparator interlock 2.
        InterlocklistControl.piInterlockBitIndex = 17
        ' The same select-then-read-then-copy order is repeated for each comparator bit; swapping
        ' the steps would label a comparator with the previously loaded entry.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorName2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Interlock bit 18 is used as comparator interlock 3.
        InterlocklistControl.piInterlockBitIndex = 18
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorName3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Interlock bit 19 is used as comparator interlock 4.
        InterlocklistControl.piInterlockBitIndex = 19
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        ' When this handler returns, the staging properties hold bit 19's data. Any code that
        ' stages a new entry afterwards must set every property it relies on.
        lbl_ComparatorName4.Text = InterlocklistControl.psInterlockTFTDisplayedName

    End Sub

    '#######################################################################################################
    ' Handles     : btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click
    ' Functionname: btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click
    '
    ' Description : calls the function that writes the interlock masks configuration
    '
    '
    ' Editor/ Date: 2010.04.08
    '#######################################################################################################
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' Only delegates. The masks are built from the interlock list as it stands at click time,
        ' including any edits made in the list control.
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    '#######################################################################################################
    ' Function    : WriteFSP011_InterlockMasksConfiguration - Public
    ' Functionname: WriteFSP011_InterlockMasksConfiguration
    '
    ' Description : Writes  the interlock masks configuration into the module's RAM
    '               
    '
    ' Editor/ Date: 2010.02.02
    '#######################################################################################################
    Friend Sub WriteFSP011_InterlockMasksConfiguration()
        ' Each mask starts at zero and gets one contribution per bit index. Adding with += acts as
        ' a bitwise OR as long as each call returns only its own index's bit or nothing.
        Dim lMask_CapturePendingInterlock_InterlockBitValue As Long = 0
        Dim lMask_CaptureMemorizedInterlock_InterlockBitValue As Long = 0
        Dim lMask_ConditionallyEnabledInterlock_InterlockValue As Long = 0
        Dim iInterlockBitIndex As Integer

        ' Every entry from 0 to ciNumberOfModuleInterlocks - 1 is read back by index, so the list
        ' must already hold that many entries.
        For iInterlockBitIndex = 0 To ciNumberOfModuleInterlocks - 1
            ' piInterlockBitIndex must be set before ReadInterlockDataFromInterlockList. After the
            ' loop, the staging properties are left holding the last entry read.
            InterlocklistControl.piInterlockBitIndex = iInterlockBitIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The capture flags are inverted, so a bit is requested where capture is off. With the
            ' list as initialised, only indices 0 to 3, 8 to 11, 22 and 23 have capture off and
            ' pass True into both capture masks. The conditional-enable flag is used as is and
            ' passes False for every entry at start.
            lMask_CapturePendingInterlock_InterlockBitValue += mod_Functions_GenerateBitValue(iInterlockBitIndex, Not (InterlocklistControl.pbCapturePendingInterlock))
            lMask_CaptureMemorizedInterlock_InterlockBitValue += mod_Functions_GenerateBitValue(iInterlockBitIndex, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
            lMask_ConditionallyEnabledInterlock_InterlockValue += mod_Functions_GenerateBitValue(iInterlockBitIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next iInterlockBitIndex

        'Do we work with the new interlock filter structure ?
        'then add the interlock filter industrial plant conditionally enable masks
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            ' With the new model the payload has three fields, each converted by
            ' mod_Convert_LongToHexString with width argument 3 * 2, i.e. 6. The order is the
            ' conditional-enable mask, then memorized, then pending. They are joined into one
            ' string, so swapping them would change which mask each field carries.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lMask_ConditionallyEnabledInterlock_InterlockValue, 3 * 2) & mod_Convert_LongToHexString(lMask_CaptureMemorizedInterlock_InterlockBitValue, 3 * 2) & mod_Convert_LongToHexString(lMask_CapturePendingInterlock_InterlockBitValue, 3 * 2))
        Else    'no then write only the interlock capture masks
            ' Without the new model the conditional-enable field is dropped, leaving the memorized
            ' field followed by the pending field, in the same order and width as above.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lMask_CaptureMemorizedInterlock_InterlockBitValue, 3 * 2) & mod_Convert_LongToHexString(lMask_CapturePendingInterlock_InterlockBitValue, 3 * 2))
        End If

    End Sub

#Region "Controller "

    '#######################################################################################################
    ' Handles     : btn_WriteSetValueA_Click
    '               btn_WriteSetValueB_Click
    ' Functionname: btn_WriteSetValueA_Click / btn_WriteSetValueB_Click
    '
    ' Description : verifies the set value and writes it into the USB send buffer
    '
    ' Editor/ Date: 2010/03/18
    '#######################################################################################################

    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        ' arguments are sender as textbox
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' The textbox first goes through tbo_SetValueX_Leave so its text is range-checked and
        ' reformatted; the possibly corrected text is then parsed and converted. If
        ' bFormCompletelyLoaded is False, that check returns at once and the text is sent
        ' unchanged. The limits 11 and -11 passed to the conversion match the bounds the check
        ' enforces.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Mirrors btn_WriteSetValueA_Click for textbox B, using the same check and the same conversion
    ''' arguments.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        ' arguments are sender as textbox
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        ' Written as FSP031_SetValue_B, so the two set values go to separate parameters and can be
        ' sent independently.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    '#######################################################################################################
    ' Handles     : none - Private
    ' Functionname: InitAllControls - Private
    '
    ' Description : Initialises the state of the controls when the page is loaded
    '
    '
    ' Editor/ Date: 2010/04/21
    '#######################################################################################################
    Private Sub InitAllControls()

        'Normal behaviour of the expand control button of the multiplexer controls
        mxc_SetValue.pbExpandControlButtonVisible = True
        ' Each multiplexer starts collapsed, with its expand button and inverted-output checkbox
        ' visible. Its caption is set through psControlName, and a tooltip is registered on
        ' ToolTip_ZFC for the whole control.
        mxc_SetValue.pbchk_ExpandControl = False
        mxc_SetValue.pbInvertedOutputCheckBoxVisible = True
        mxc_SetValue.psControlName = "SetValue Contr.1"
        mxc_SetValue.psToolTip = "This multiplexer selects one input as SetValue C1"
        ToolTip_ZFC.SetToolTip(mxc_SetValue, "This multiplexer selects one input as SetValue C1")

        mxc_lActualValue.pbExpandControlButtonVisible = True
        mxc_lActualValue.pbchk_ExpandControl = False
        mxc_lActualValue.pbInvertedOutputCheckBoxVisible = True
        mxc_lActualValue.psControlName = "ActValue Contr.1"
        mxc_lActualValue.psToolTip = "This multiplexer selects one input as ActValue C1"
        ToolTip_ZFC.SetToolTip(mxc_lActualValue, "This multiplexer selects one input as ActValue C1")

        ' The PI controller starts collapsed but expandable, with its static value-out comparator
        ' disabled and its expert-mode checkbox hidden.
        PiControllerControl.pbchk_ExpandControl = False
        PiControllerControl.pbExpandControlPossible = True
        PiControllerControl.psControlName = "PI Controller 1"
        PiControllerControl.pbStaticValueOutComparatorEnable = False
        PiControllerControl.pbchk_ExpertMode_Visible = False

        mxc_Adder1.pbExpandControlButtonVisible = True
        mxc_Adder1.pbchk_ExpandControl = False
        mxc_Adder1.pbInvertedOutputCheckBoxVisible = True
        mxc_Adder1.psControlName = "Adder Input 1"
        mxc_Adder1.psToolTip = "PI controller output signal used as first adder input"
        ToolTip_ZFC.SetToolTip(mxc_Adder1, "This multiplexer selects the first adder input")

        mxc_Adder2.pbExpandControlButtonVisible = True
        mxc_Adder2.pbchk_ExpandControl = False
        mxc_Adder2.pbInvertedOutputCheckBoxVisible = True
        mxc_Adder2.psControlName = "Adder Input 1" 'in real life the InADC signal comes first
        mxc_Adder2.psToolTip = "PI controller output signal used as first adder input"
        ToolTip_ZFC.SetToolTip(mxc_Adder2, "This multiplexer selects the first adder input")
        ' AdderControl is not among the controls that chk_ControllerLiveView_CheckedChanged
        ' switches, so its live view stays True whatever the checkbox state.
        AdderControl.pbLiveViewEnabled = True

        'Set to previously standard state.
        ZfC_PWM_Control.pbchk_ExpandControl = False
        ZfcCmdGenControl.pbchk_ExpandControl = False

        'Set LiveView in deactivated mode
        chk_ControllerLiveView.Checked = True
        ' Setting True and then False makes CheckedChanged fire at least once and end in the
        ' disabled state. If the box starts False, the first line runs the enabled branch and the
        ' second the disabled one. If it starts True, only the second line changes the value and
        ' fires.
        chk_ControllerLiveView.Checked = False
    End Sub

    '#######################################################################################################
    ' Handles     : chk_ControllerLiveView_CheckedChanged - protected
    ' Functionname: chk_ControllerLiveView_CheckedChanged
    '
    ' Description : called if the user (de-) activates the liveview checkbox 
    '               by clicking on it or by setting the checkboxstate with procedure
    '               or by readback data from ini file or module
    '
    ' Editor/ Date: 2010.07.12
    '#######################################################################################################
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' One Checked value drives the checkbox colour and caption and the live-view flag of six
        ' controls, all in a single pass, so they are always set from the same state.
        If chk_ControllerLiveView.Checked Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            mxc_SetValue.pbLiveViewEnabled = True
            mxc_lActualValue.pbLiveViewEnabled = True
            mxc_Adder1.pbLiveViewEnabled = True
            mxc_Adder2.pbLiveViewEnabled = True
            DifferenceMultiplierControl.pbLiveViewEnabled = True
            PiControllerControl.pbLiveViewEnabled = True
        Else
            ' The disabled branch sets exactly the same six controls to False, keeping the two
            ' branches symmetrical.
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
            mxc_SetValue.pbLiveViewEnabled = False
            mxc_lActualValue.pbLiveViewEnabled = False
            mxc_Adder1.pbLiveViewEnabled = False
            mxc_Adder2.pbLiveViewEnabled = False
            DifferenceMultiplierControl.pbLiveViewEnabled = False
            PiControllerControl.pbLiveViewEnabled = False
        End If

        ' chk_ExpandControl_DoWork runs on all six controls in both branches, after their flags
        ' are updated, so each call sees the new live-view value.
        mxc_SetValue.chk_ExpandControl_DoWork()
        mxc_lActualValue.chk_ExpandControl_DoWork()
        mxc_Adder1.chk_ExpandControl_DoWork()
        mxc_Adder2.chk_ExpandControl_DoWork()
        DifferenceMultiplierControl.chk_ExpandControl_DoWork()
        PiControllerControl.chk_ExpandControl_DoWork()

    End Sub

    '#######################################################################################################
    ' Handles     : tbo_SetValueA_Leave, tbo_SetValueB_Leave - Private
    ' Functionname: tbo_SetValueX_Leave
    '
    ' Description : Verify the entered value for save range and correct format
    '
    '
    ' Editor/ Date: 2010.04.14
    '#######################################################################################################
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave

        ' Check whether current occurred Event is registered by Form-components that already have been ..
        ' .. declared at form-load-time
        ' NOTE: The sender argument is the control that raised the event.
        If bFormCompletelyLoaded = False Then Exit Sub

        ' CType throws InvalidCastException if sender is not a TextBox. The Handles list and both
        ' set-value button handlers only ever pass textboxes.
        Dim locTextBox2CheckFormat As TextBox = CType(sender, TextBox)
        ' The text returned by mod_Strings_CheckAndFormatValue replaces the textbox content. The
        ' arguments give the upper limit 11 before the lower limit -11, then the message start,
        ' the unit "V", the format "0.00" and the textbox name as caption. Every check in this
        ' form passes the upper bound first.
        locTextBox2CheckFormat.Text = mod_Strings_CheckAndFormatValue(locTextBox2CheckFormat.Text, _
                                      11, _
                                      -11, _
                                      "The set value must not", _
                                      "V", _
                                      "0.00", _
                                      locTextBox2CheckFormat.Name, _
                                      False)

    End Sub
#End Region

#Region "Interface USI_High_Speed + DAC"

    '#######################################################################################################
    ' Function    : btn_WriteConfigurationIntoModuleRAM_Click
    ' Functionname: btn_WriteConfigurationIntoModuleRAM_Click
    '
    ' Description : Calls the central SendModuleParameters interface procedure
    '
    ' Editor/ Date: 2010.02.02
    '#######################################################################################################

    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        ' Delegates to SendModuleParameters with False. The other Write buttons on this form each
        ' send only their own parameter group.
        SendModuleParameters(False)
    End Sub

#End Region

#Region "Interface USI_High_Speed"

    '#######################################################################################################
    ' Function    : WriteFSP070_FSP071_USIHighSpeedChannelConfiguration
    ' Functionname: WriteFSP070_FSP071_USIHighSpeedChannelConfiguration
    '
    ' Description : Writes  the set value of high speed channel's usi's configuration 
    '               into the module's RAM
    '               
    '
    ' Editor/ Date: 2012.11.16
    '               It is a copy from MCU/PSU project from 2011.09.22, was modified for ZFC project
    '#######################################################################################################
    Private Sub WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()

        'mxc_ModuleID_HS_BC_4_USI1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", _
            MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue() & _
             MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue())

        'mxc_ModuleID_HS_IC_CH_A_2_USI1
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HS_IncomCH_MuxSel", _
            MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue() & _
             MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue())

    End Sub

    '#######################################################################################################
    ' Function    : btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click
    ' Functionname: btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click
    '
    ' Description : writes the high speed channel configuration
    '               
    '
    ' Editor/ Date: 2012.11.16
    '#######################################################################################################
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        ' FSP070_HS_BackCH_MuxSel is sent with the down-channel selection before the up-channel
        ' one. FSP071_HS_IncomCH_MuxSel is sent with input B before input A. Each part comes from
        ' f_sMuxSelectedIndexAsHexValue, and the parts are joined in that order.
        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
    End Sub

#End Region

#Region "Interface DAC"

    '#######################################################################################################
    ' Handles     : tbo_DAC_Gain_x_TextBoxLeave (x from 1 to 4) - Private
    ' Functionname: tbo_DAC_Gain_x_TextBoxLeave
    '
    ' Description : Verify the entered value for save range and correct format
    '
    '
    ' Editor/ Date: 2010.04.19
    '#######################################################################################################

    Private Sub tbo_DAC_Gain_x_TextBoxLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tbo_DAC_Gain_1.Leave, tbo_DAC_Gain_2.Leave, _
    tbo_DAC_Gain_3.Leave, tbo_DAC_Gain_4.Leave


        ' The DAC name is the textbox name without its first four characters. "tbo_DAC_Gain_3" has
        ' 14 characters, and StringRight keeps the last 10, giving "DAC_Gain_3" for both the
        ' message and the caption.
        Dim MuxControlDAC_Name As String

        'Get the DAC gain name from the textbox control name
        Dim locTextBox2CheckFormat As TextBox = CType(sender, TextBox)
        MuxControlDAC_Name = mod_Functions_StringRight(locTextBox2CheckFormat.Name, locTextBox2CheckFormat.Name.Length - 4)

        ' Gains are limited from 0 up to cdMaxDACGainValue, with no unit or number format passed.
        ' Unlike the set-value and threshold handlers, this one has no bFormCompletelyLoaded
        ' guard, so it also runs on Leave events during loading.
        locTextBox2CheckFormat.Text = mod_Strings_CheckAndFormatValue(locTextBox2CheckFormat.Text, _
                                      cdMaxDACGainValue, _
                                          0, _
                                          "The " & MuxControlDAC_Name & " value must not", _
                                          "", _
                                          "", _
                                          "ZFC DAC " & MuxControlDAC_Name, _
                                          False)

    End Sub

    '#######################################################################################################
    ' Function    : WriteFSP066_FSP067_DAC_Settings
    ' Functionname: WriteFSP066_FSP067_DAC_Settings
    '
    ' Description : Writes  the dac configuration into the module's RAM
    '               
    '
    ' Editor/ Date: 2012.11.16
    '#######################################################################################################
    Private Sub WriteFSP066_FSP067_DAC_Settings()
        'mxc_ModuleID_DAC4_SouSel_m
        'mxc_ModuleID_DAC3_SouSel_m
        'mxc_ModuleID_DAC2_SouSel_m
        'mxc_ModuleID_DAC1_SouSel_m
        Dim lInvertDACSignalBitMask As Long = 0

        ' Bit 0 holds DAC1's inverted-output flag, through bit 3 for DAC4. The first line assigns
        ' rather than adds, so the mask never carries a value from an earlier call.
        lInvertDACSignalBitMask = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lInvertDACSignalBitMask += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lInvertDACSignalBitMask += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lInvertDACSignalBitMask += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' The FSP066 payload begins with the invert mask, converted with width argument 1 * 2,
        ' followed by the source selections from DAC4 down to DAC1. This is the reverse of the bit
        ' order inside the mask.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DACxSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(lInvertDACSignalBitMask, 1 * 2) & _
                                          MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() & _
                                          MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() & _
                                          MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() & _
                                          MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())

        'DAC gain and offset values
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_DACGain_Offset", _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_4.Text) * (1024 * 1024 * 4)), 7 - 1) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_3.Text) * (1024 * 1024 * 4)), 7 - 1) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_2.Text) * (1024 * 1024 * 4)), 7 - 1) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DAC_Gain_1.Text) * (1024 * 1024 * 4)), 7 - 1) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    '#######################################################################################################
    ' Function    : btn_WriteDACConfigurationIntoModuleRAM_Click
    '
    ' Description : writes the DAC configuration
    '               
    '
    ' Editor/ Date: 2012.11.16
    '#######################################################################################################
    Private Sub btn_WriteDACConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteDACConfigurationIntoModuleRAM.Click
        ' WriteFSP066_FSP067_DAC_Settings also sends FSP067_DACGain_Offset as gain and offset
        ' pairs from DAC 4 down to DAC 1. Each gain is multiplied by 1024 * 1024 * 4 = 4194304 and
        ' rounded by CLng, so a gain of 1.5 becomes 6291456, converted with width argument 7 - 1,
        ' i.e. 6. Each offset uses the same conversion arguments as the set values.
        WriteFSP066_FSP067_DAC_Settings()
    End Sub

#End Region

#Region "Iplst_AllInterlockTexts interface "

    '#######################################################################################################
    ' Handles     : none - Private
    ' Functionname: ComparatorThresholdSetValue_n_Init
    '
    ' Description : initialises the comparator threshold set value textboxes
    '
    '
    '
    ' Editor/ Date: 2010/07/05
    '#######################################################################################################
    Private Sub ComparatorThresholdSetValue_n_Init()

        ' Controls holds only the direct children of tab_DigitalComp, so textboxes or checkboxes
        ' inside nested containers on that tab are not reset.
        For Each Ctrl As Control In tab_DigitalComp.Controls

            If TypeOf Ctrl Is TextBox Then
                Ctrl.BackColor = Color.White
                ' BackColor is set before Text, so the boxes stay white only while
                ' bFormCompletelyLoaded is False. After loading, a Text assignment that actually
                ' changes the text raises TextChanged, and the threshold handler recolours those
                ' boxes LightSalmon. The string from 0.ToString("0.00") uses the current culture's
                ' decimal separator.
                Ctrl.Text = 0.ToString("0.00")
            End If

            If TypeOf Ctrl Is CheckBox Then
                ' Checkboxes only have their colour reset; their checked state is left as it is.
                Ctrl.BackColor = Color.White
            End If

        Next

    End Sub

    '#######################################################################################################
    ' Handles     : tbo_ComparatorThresholdSetValue_n - Private
    '               n from 1 to 4
    ' Functionname: tbo_ComparatorThresholdSetValue_n_Leave
    ' 
    ' Description : Verifies the entered value for save range and correct format
    '
    '
    ' Editor/ Date: 2010/07/05
    '#######################################################################################################
    Private Sub tbo_ComparatorThresholdSetValue_n_Leave(sender As Object, e As System.EventArgs) _
            Handles tbo_ComparatorPosThresholdSetValue4.Leave, tbo_ComparatorPosThresholdSetValue3.Leave _
             , tbo_ComparatorPosThresholdSetValue2.Leave, tbo_ComparatorNegThresholdSetValue4.Leave _
             , tbo_ComparatorNegThresholdSetValue3.Leave, tbo_ComparatorNegThresholdSetValue2.Leave _
             , tbo_ComparatorNegThresholdSetValue1.Leave, tbo_ComparatorPosThresholdSetValue1.Leave
        ' Check whether current occurred Event is registered by Form...... 
        ' .. declared at form-load-time
        ' NOTE: The sender argument is the control that raised the event.
        If bFormCompletelyLoaded = False Then Exit Sub

        'Get control index form the textbox control name
        Dim strComparatorNr As String
        ' The name without its first four characters becomes the label text. For example,
        ' "tbo_ComparatorNegThresholdSetValue2" yields "ComparatorNegThresholdSetValue2", which is
        ' used in both the message and the caption.
        Dim locTextBox2CheckFormat As TextBox = CType(sender, TextBox)
        strComparatorNr = mod_Functions_StringRight(locTextBox2CheckFormat.Name, locTextBox2CheckFormat.Name.Length - 4)

        ' Thresholds are limited to the range from cdComparatorXnMinTreshold up to 10 and shown
        ' with unit "V" and format "0.00". The same bounds apply to the positive and the negative
        ' threshold boxes.
        locTextBox2CheckFormat.Text = mod_Strings_CheckAndFormatValue(locTextBox2CheckFormat.Text, _
                                          10, _
                                          cdComparatorXnMinTreshold, _
                                          "The " & strComparatorNr & " value must not", _
                                          "V", _
                                          "0.00", _
                                          "Comparator threshold settings - " & strComparatorNr, _
                                          False)

    End Sub

    Private Sub tbo_ComparatorThresholdSetValue_n_TextChanged(sender As Object, e As System.EventArgs) _
            Handles tbo_ComparatorPosThresholdSetValue4.TextChanged, tbo_ComparatorPosThresholdSetValue3.TextChanged _
             , tbo_ComparatorPosThresholdSetValue2.TextChanged, tbo_ComparatorNegThresholdSetValue4.TextChanged _
             , tbo_ComparatorNegThresholdSetValue3.TextChanged, tbo_ComparatorNegThresholdSetValue2.TextChanged _
             , tbo_ComparatorNegThresholdSetValue1.TextChanged, tbo_ComparatorPosThresholdSetValue1.TextChanged
        ' Check whether current occurred Event is registered by Form...... 
        ' .. declared at form-load-time
        ' NOTE: The sender argument is the control that raised the event.
        If bFormCompletelyLoaded = False Then Exit Sub

        Dim locTextBox2CheckFormat As TextBox = CType(sender, TextBox)
        ' After loading, any text change marks the box LightSalmon;
        ' ComparatorThresholdSetValue_n_Init uses White as the unmarked colour.
        locTextBox2CheckFormat.BackColor = Color.LightSalmon

    End Sub

    Private Sub chk_ComparatorEnable_n_CheckedChanged(sender As Object, e As System.EventArgs) _
            Handles chk_ComparatorEnable4.CheckedChanged, chk_ComparatorEnable3.CheckedChanged _
             , chk_ComparatorEnable2.CheckedChanged, chk_ComparatorEnable1.CheckedChanged
        Dim locComparatorEnableCheckbox As CheckBox
        Dim strComparatorXx As String

        locComparatorEnableCheckbox = CType(sender, CheckBox)
        ' Takes the last character of the checkbox name, for example "4" from
        ' chk_ComparatorEnable4.
        strComparatorXx = mod_Functions_StringRight(locComparatorEnableCheckbox.Name, 1)

        ' The colour marker is applied only after loading, but ComparatorEnableDisable_n is called
        ' on every change, including changes made while the form is still loading.
        If bFormCompletelyLoaded Then
            locComparatorEnableCheckbox.BackColor = Color.LightSalmon
        End If

        ComparatorEnableDisable_n()

    End Sub

#End Region

End Class
End Namespace
