' Builds this card's interlock list and mirrors four comparator names into labels. Packs interlock
' masks, digital filter settings, set values, DAC settings and high-speed channel multiplexer
' selections into hex strings, and queues each as a "WR" command for the USI and module numbers
' held in strctModulePosition. InterlocklistControl is shared and works like a cursor: to add an
' entry, its properties are set and then AddNewInterlockToAllLists is called; to read an entry,
' piInterlockBitIndex is set and then ReadInterlockDataFromInterlockList is called. The mask
' writers read back what InitInterlockListControl added, so the list has to be built first.
Imports System.Math
Imports System.Windows.Forms
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Constants

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration


    'The interlock list of this card:
    ''' <summary>
    ''' Interlock types of the entries below, with the numbers the 7.1 and 7.4 forms give the same
    ''' blocks: unused bits 0, PIC selection bits 2, hard cold-switch bits 7.
    ''' </summary>
    Private Enum Interlock_Type
        Unused_Interlock_Type = 0
        Bit_PIC_Waehlstelle_Interlock_Type = 2
        Hard_Kaltschaltung_Interlock_Type = 7
    End Enum

    ''' <summary>
    ''' Adds one entry per bit, 0 to 23, in ascending order. Later reads by piInterlockBitIndex,
    ''' such as bits 16 to 19 in InterlocklistUpdate, expect the entry for bit n at index n, so
    ''' blocks must not be reordered.
    ''' </summary>
    Private Sub InitInterlockListControl()

        'This interlocklist contains all interlocks supported by Modul 070
        'Version 3 (22.10.2016):
        '------------------------------------------------------------------
        'BIT20: Extended actual value comparator fiels actval. Low active"
        'BIT 21: Extended actual value comparator fiels actval. Low active"

        'The TFT name is in most cases the same as the interlock name
        'See in the following lines if this is the case.
        Dim i As Integer

        ' Hides the four special interlock-bit selectors and allows a single trip line. It checks
        ' the new interlock model while hiding its checkbox, so
        ' WriteFSP011_InterlockMasksConfiguration takes its three-mask branch unless something
        ' else clears the flag.
        With InterlocklistControl
            .pbcbo_PSSInterlockBit_Visible = False
            .pbcbo_ExternalControllerLockInterlockBit_Visible = False
            .pbcbo_ModuleControllerLockInterlockBit_Visible = False
            .pbcbo_MainContactorInterlockBit_Visible = False
            .pbThisModuleHasDigitalFilters = True
            .piMaxNumberOfTripLines = 1
            .pbchk_NewInterlockModel_Visible = False
            .pbchk_NewInterlockModel_Checked = True
        End With

        ' Index 23 is written below, so ciNumberOfModuleInterlocks must be at least 24 or this
        ' array throws IndexOutOfRangeException.
        Dim asInterlockNames(ciNumberOfModuleInterlocks - 1) As String

        '***************************************************************************************************
        '*******************Bitweise Deklaration der einzelnen Verriegelungen*******************************
        '***************************************************************************************************

        '0-3=unused
        For i = 0 To 3
            asInterlockNames(i) = "Unused Bit"
        Next
        '4=Ext ActVal Comp Out (Warnung)
        asInterlockNames(4) = "Ext ActVal Comp Out"
        '5="Freischaltung (dig. Eingang)
        asInterlockNames(5) = "Freischaltung"
        '6 Fehler extern (dig. Eingang)
        asInterlockNames(6) = "Fehler extern"
        '7="Optischer Eingang (dig. Eingang)
        asInterlockNames(7) = "Optischer Eingang"
        '8-11=Unused
        For i = 8 To 11
            asInterlockNames(i) = "Unused Bit"
        Next
        '12=Freischaltung (dig. Tripline Hauptstromkreis)
        asInterlockNames(12) = "Main PC Tripline in"
        '13=Fehler H-Bruecke
        asInterlockNames(13) = "Fehler H-Bruecke"
        '14=Fehler Hallsonde (dig. Eingang)
        asInterlockNames(14) = "Fehler Hallsonde"
        '15=Fehler Abschaltung (dig. Eingang)
        asInterlockNames(15) = "Fehler Abschaltung"
        '16=VC 1: U_ZW >= Threshold (Bei Schutzpflichtigkeit abschalten)
        asInterlockNames(16) = "U_ZW_ExeedsThrs_n"
        '17=VC 2: InADC_Val >= Threshold (Bei Schutzpflichtigkeit abschalten)
        asInterlockNames(17) = "InADC_Val_ExeedsThrs_n"
        '18=VC 3: I_Load >= %ImaxTastverhaeltnis (Warnung)
        asInterlockNames(18) = "I_Load_ExeedsThrs_n"
        '19=VC 4: ActValue > ActValueThreshold / SetValueThreshold_neu (Warnung)
        asInterlockNames(19) = "ZF_ActVal_ExeedsThrs_n"
        '22.10.2016:
        '20=Digital input "Field actual value positive threshold exceeded, low active
        asInterlockNames(20) = "FieldActValueExeedsPosThr_n"
        '21=Digital input "Field actual value negative threshold exceeded, low active
        asInterlockNames(21) = "FieldActValueExeedsNegThr_n"
        '22-23=Unused
        '22 & 23 were "Extended actual value comparator fiels actval. Low active" in card version 2 (04.07.16)
        asInterlockNames(22) = "Unused Bit"
        asInterlockNames(23) = "Unused Bit"
        '***************************************************************************************************
        '*********************** KEIN Ende der Deklaration*************************************************************
        '***************************************************************************************************

        With InterlocklistControl

            '------------------------
            '-- Bit range 0 - 3 -- reserved
            '-------------------------
            For i = 0 To 3 'keine.Wenn etwas angeschlossen wird zu number of pending changes hinzufügen
                ' Unused bits capture neither pending nor memorized states. In WriteFSP011 both
                ' Not expressions are then True, so bits 0 to 3 go into both the hard and the soft
                ' mask. Unlike bits 8 to 11 and 22 to 23, they still report digital filter
                ' support.
                .piInterlockType = Interlock_Type.Unused_Interlock_Type
                ' i.ToString("00") pads to two digits, for example i = 3 gives "Unused Bit03". The
                ' names in asInterlockNames are not used for these unused blocks.
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = False 'FuseCheckModule interlock: Fix connection to tripline!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                ' Takes a snapshot of the current property values as the next entry. Every block
                ' therefore sets each property again, rather than relying on defaults.
                .AddNewInterlockToAllLists()
            Next i

            '------------------------
            '-- 09.12.2016  --
            '-- Warnung 1 - 4 - Bit4...7 --
            '-------------------------
            For i = 4 To 7 '
                .piInterlockType = Interlock_Type.Bit_PIC_Waehlstelle_Interlock_Type
                .psInterlockName = asInterlockNames(i)
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = True '09.12.2016 das connection soll angezigt werden!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                ' Capturing both pending and memorized states makes Not False, so these bits are
                ' left out of the hard and soft masks by default. Conditional enable is supported
                ' but starts off, which keeps them out of the conditional-enable mask until the
                ' user changes it.
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()
            Next i
            '------------------------
            '-- 09.12.2016 --
            '-- nicht vorhandene Bitspeicherstellen setzen, um Übersichtlichkeit zu wahren --
            '-------------------------
            For i = 8 To 11 'kein PIC_register
                ' Bits 8 to 11 look like bits 0 to 3, except that pbInterlockSupportsDigitalFilter
                ' is False.
                .piInterlockType = Interlock_Type.Unused_Interlock_Type
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = False 'Fix connection to tripline!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = False
                .AddNewInterlockToAllLists()
            Next
            '------------------------
            '-- Ab hier nur der PIC aber kein DSP Bit! --
            '-------------------------
            For i = 12 To 19
                ' Bits 12 to 19 use the hard type 7 and otherwise match the bit 4 to 7 block. Bits
                ' 16 to 19 are the four comparators whose displayed names InterlocklistUpdate
                ' copies into the comparator labels.
                .piInterlockType = Interlock_Type.Hard_Kaltschaltung_Interlock_Type
                .psInterlockName = asInterlockNames(i)
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = True '09.12.2016 das connection soll angezigt werden!
                .pbInterlockIsConnectableToTripline1 = False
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
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()
            Next i
            '------------------------
            '-- Bit 20 add comparator TFT Verriegelung--
            '-- Bit 21 add comparator TFT Verriegelung 2--
            '-------------------------
            .piInterlockType = Interlock_Type.Bit_PIC_Waehlstelle_Interlock_Type
            .psInterlockName = asInterlockNames(20)
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            ' Properties stay on the control between AddNewInterlockToAllLists calls.
            ' pbInterlockComparatorValuePositive is set only for bits 20 and 21, and no later
            ' block resets it, so bits 22 and 23 are added with bit 21's False.
            .pbInterlockComparatorValuePositive = True
            ' Bit 20 watches the positive threshold at 11. Bit 21 uses -11 with a negative
            ' comparison, so together they bound the same ±11 range that the set value text boxes
            ' enforce.
            .pdInterlockComparatorThresholdSetValue = 11 'BIT4 only
            .plInterlockComparatorFilterModuleID = 0 'BIT4 only
            .pbInterlockToTriplineConnectionIsEditable = True '09.12.2016 das connection soll angezigt werden!
            .pbInterlockIsConnectableToTripline1 = False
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
            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False
            .pbInterlockSupportsDigitalFilter = True
            .AddNewInterlockToAllLists()

            .piInterlockType = Interlock_Type.Bit_PIC_Waehlstelle_Interlock_Type
            .psInterlockName = asInterlockNames(21)
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pbInterlockComparatorValuePositive = False
            ' Mirrors bit 20. Only the sign of the threshold and the ComparatorValuePositive flag
            ' differ.
            .pdInterlockComparatorThresholdSetValue = -11 'Changed from 11 to -11 18.10.2016
            .plInterlockComparatorFilterModuleID = 0 'BIT4 only
            .pbInterlockToTriplineConnectionIsEditable = True
            .pbInterlockIsConnectableToTripline1 = False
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
            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False
            .pbInterlockSupportsDigitalFilter = True
            .AddNewInterlockToAllLists()

            '------------------------
            '-- 09.12.2016 --
            '-- nicht vorhandene Bit 22...23 rest Comparator setzen, um Übersichtlichkeit zu wahren --
            '-------------------------
            For i = 22 To 23
                ' Bits 22 and 23 reset the threshold to 0 and, like bits 8 to 11, do not support
                ' digital filtering.
                .piInterlockType = Interlock_Type.Unused_Interlock_Type
                .psInterlockName = "Unused Bit" & i.ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0 'BIT4 only
                .plInterlockComparatorFilterModuleID = 0 'BIT4 only
                .pbInterlockToTriplineConnectionIsEditable = False 'Fix connection to tripline!
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = False
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = False
                .AddNewInterlockToAllLists()
            Next i

        End With

    End Sub
    'This is a new function. The identical function is planed to be used in all modules:
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        'This function will be called as soon something is changed in the Interlocklist tab.
        'The purpose is that all other controls also updates if necessary.
        'As soon it is available on all modules it shall be called by the USB_ReceiveConrtol
        With InterlocklistControl
            ' Selects bit 16, and the Read call loads that entry's properties into the control.
            ' Comparators 1 to 4 on this form map to interlock bits 16 to 19 in order.
            .piInterlockBitIndex = 16
            ' Every read in this file passes -1. The properties read afterwards describe the entry
            ' chosen by piInterlockBitIndex.
            .ReadInterlockDataFromInterlockList(-1)
            lbl_ComparatorName1.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 17
            .ReadInterlockDataFromInterlockList(-1)
            lbl_ComparatorName2.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 18
            .ReadInterlockDataFromInterlockList(-1)
            lbl_ComparatorName3.Text = .psInterlockTFTDisplayedName

            .piInterlockBitIndex = 19
            .ReadInterlockDataFromInterlockList(-1)
            lbl_ComparatorName4.Text = .psInterlockTFTDisplayedName

        End With
    End Sub
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' Both writers only queue commands into the USB send buffer. The interlock masks are
        ' queued before the filter settings.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP094_DigitalFilterSettings()
    End Sub

    Private Sub WriteFSP094_DigitalFilterSettings()
        ' Collects one bit per interlock whose digital filter is off. The value GenerateBitValue
        ' returns for index i is added only when pbInterlockDigitalFilterIsEnabled is False.
        Dim lDigitalFilter_Disable_mask As Long = 0
        Dim lDigitalFilter_Delay_mask As Long = 0

        For i As Integer = 0 To ciNumberOfModuleInterlocks - 1
            With InterlocklistControl
                .piInterlockBitIndex = i
                .ReadInterlockDataFromInterlockList(-1)
                ' Each index is visited exactly once, so each bit's value is added at most once
                ' and the sums never carry into a neighbouring bit.
                lDigitalFilter_Disable_mask = lDigitalFilter_Disable_mask + mod_Functions_GenerateBitValue(i, Not .pbInterlockDigitalFilterIsEnabled)
            End With
        Next

        'Delay
        Select Case cbo_DigFilterDelay.SelectedIndex
            ' The delay value grows by a factor of ten per combo entry. Index 0 gives 0, index 1
            ' gives 10^0 = 1, index 2 gives 10, and index 3 gives 100.
            Case 0
                lDigitalFilter_Delay_mask = 0
            Case Else
                ' A SelectedIndex of -1, meaning nothing selected, falls into Case Else and gives
                ' 10^-2 = 0.01, which CLng rounds to 0.
                lDigitalFilter_Delay_mask = CLng(10 ^ (cbo_DigFilterDelay.SelectedIndex - 1))
        End Select
        ' Payload is the disable mask as 6 hex digits followed by the delay as 4 hex digits, 10
        ' characters in all.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_InputFilterDelay", mod_Convert_LongToHexString(lDigitalFilter_Disable_mask, 6) & mod_Convert_LongToHexString(lDigitalFilter_Delay_mask, 4))
    End Sub
    Friend Sub WriteFSP011_InterlockMasksConfiguration()
        'This function writes all necessary FSP011_InterlockMasks
        '(Hard switch off mask)
        '(Soft switch off mask)
        'to the module
        Dim lHardInterlockmask As Long = 0
        ' Three masks are built in the same pass. The hard mask takes bits that do not capture
        ' pending states, the soft mask takes bits that do not capture memorized states, and the
        ' conditional mask takes bits with conditional enable switched on.
        Dim lSoftInterlockmask As Long = 0
        Dim lConditionalEnablemask As Long = 0

        For i As Integer = 0 To ciNumberOfModuleInterlocks - 1
            With InterlocklistControl
                .piInterlockBitIndex = i
                .ReadInterlockDataFromInterlockList(-1)
                ' Example with the defaults from InitInterlockListControl: bit 2 has
                ' pbCapturePendingInterlock False, so it adds to the hard mask. Bit 14 has it
                ' True, so it adds nothing.
                lHardInterlockmask = lHardInterlockmask + mod_Functions_GenerateBitValue(i, Not .pbCapturePendingInterlock)
                lSoftInterlockmask = lSoftInterlockmask + mod_Functions_GenerateBitValue(i, Not .pbCaptureMemorizedInterlock)
                lConditionalEnablemask = lConditionalEnablemask + mod_Functions_GenerateBitValue(i, .pbInterlockConditionallyEnabled)
            End With
        Next

        ' The new model sends 18 hex digits in the order conditional, soft, hard. The old model
        ' omits the conditional mask and sends soft then hard, 12 digits.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lConditionalEnablemask, 6) & mod_Convert_LongToHexString(lSoftInterlockmask, 6) & mod_Convert_LongToHexString(lHardInterlockmask, 6))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(lSoftInterlockmask, 6) & mod_Convert_LongToHexString(lHardInterlockmask, 6))
        End If
    End Sub
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        ' Runs the Leave handler first so the text is range-checked and reformatted before
        ' conversion. That handler casts sender to TextBox and ignores e, so Nothing is accepted.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        ' Limits 11 and -11 are the same ones the Leave check applies. The value is sent as 6 hex
        ' digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    Private Sub InitAllControls()

        ' Every expandable sub-control starts collapsed. The set value and actual value
        ' multiplexers show an inverted-output checkbox.
        With mxc_SetValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "SetValue Contr.1"
            .psToolTip = "This multiplexer selects one input as SetValue C1"
            ToolTip_ZFC.SetToolTip(mxc_SetValue, "This multiplexer selects one input as SetValue C1")
        End With

        With mxc_lActualValue
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "ActValue Contr.1"
            .psToolTip = "This multiplexer selects one input as ActValue C1"
            ToolTip_ZFC.SetToolTip(mxc_lActualValue, "This multiplexer selects one input as ActValue C1")
        End With

        ' Comparator output of the PI controller's static value is disabled and its expert-mode
        ' checkbox is hidden.
        With PiControllerControl
            .pbchk_ExpandControl = False
            .pbExpandControlPossible = True
            .psControlName = "PI Controller 1"
            .pbStaticValueOutComparatorEnable = False
            .pbchk_ExpertMode_Visible = False
        End With

        With mxc_Adder1
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder Input 1"
            .psToolTip = "PI controller output signal used as first adder input"
            ToolTip_ZFC.SetToolTip(mxc_Adder1, "This multiplexer selects the first adder input")
        End With
        With mxc_Adder2
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = True
            .psControlName = "Adder Input 1"
            .psToolTip = "PI controller output signal used as first adder input"
            ToolTip_ZFC.SetToolTip(mxc_Adder2, "This multiplexer selects the first adder input")
        End With

        ' AdderControl's live view is set once here. The live-view checkbox handler does not
        ' change it.
        AdderControl.pbLiveViewEnabled = True
        ZfC_PWM_Control.pbchk_ExpandControl = False
        ZfcCmdGenControl.pbchk_ExpandControl = False
        ' CheckedChanged fires only when the value actually changes. Setting True and then False
        ' runs the handler through both branches, so the form always ends with live view disabled
        ' and each control's expand state refreshed.
        chk_ControllerLiveView.Checked = True
        chk_ControllerLiveView.Checked = False
        chk_MainPC_IPM.Checked = False
        ToolTip_ZFC.SetToolTip(chk_MainPC_IPM, "Click here is the main power converter is an IPM one")
    End Sub
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged

        'The following controls live views shall only be updated if live view is checked:
        'SetValue Mux
        'ActValue Mux
        'Comparative Mux
        'Control Mux
        'Compare paremeters
        'Adder Mux 1
        'Adder Mux 2
        'Adder
        '
        If chk_ControllerLiveView.Checked Then
            ' Colour and caption show the live-view state. Green means enabled and coral means
            ' disabled.
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            'Use parameters from software!
            mxc_SetValue.pbLiveViewEnabled = True
            mxc_lActualValue.pbLiveViewEnabled = True
            mxc_Adder1.pbLiveViewEnabled = True
            mxc_Adder2.pbLiveViewEnabled = True
            DifferenceMultiplierControl.pbLiveViewEnabled = True
            PiControllerControl.pbLiveViewEnabled = True
        Else
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ControllerLiveView.Text = "Live View Disabled"
            'Use parameters from software!
            mxc_SetValue.pbLiveViewEnabled = False
            mxc_lActualValue.pbLiveViewEnabled = False
            mxc_Adder1.pbLiveViewEnabled = False
            mxc_Adder2.pbLiveViewEnabled = False
            DifferenceMultiplierControl.pbLiveViewEnabled = False
            PiControllerControl.pbLiveViewEnabled = False
        End If
        ' After the live-view flags change, each control re-runs its expand logic so the new flag
        ' takes effect immediately.
        mxc_SetValue.chk_ExpandControl_DoWork()
        mxc_lActualValue.chk_ExpandControl_DoWork()
        mxc_Adder1.chk_ExpandControl_DoWork()
        mxc_Adder2.chk_ExpandControl_DoWork()
        DifferenceMultiplierControl.chk_ExpandControl_DoWork()
        PiControllerControl.chk_ExpandControl_DoWork()

    End Sub
    Private Sub tbo_SetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave

        ' Formatting is skipped while the form is loading. After loading, out-of-range or
        ' malformed text is replaced by the result of mod_Strings_CheckAndFormatValue using limits
        ' -11 to 11 and format "0.00".
        If (bFormCompletelyLoaded = True) Then
            Dim TextBoxItem As System.Windows.Forms.TextBox = sender
            TextBoxItem.Text = mod_Strings_CheckAndFormatValue(TextBoxItem.Text, 11, -11, "The set value must not", "V", "0.00", TextBoxItem.Name, False)
        End If

    End Sub
    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        ' Passes False. The Send Configuration button and this button share the same
        ' SendModuleParameters path.
        SendModuleParameters(False)
    End Sub
    Private Sub WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
        ' FSP070 payload is the Dw multiplexer's hex value followed by the Up value. FSP071 puts
        ' input B before input A.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_HS_BackCH_MuxSel", MuxControl_SendingHS_USI1_Dw.f_sMuxSelectedIndexAsHexValue & MuxControl_SendingHS_USI1_Up.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HS_IncomCH_MuxSel", MuxControl_HighspeedInput_B.f_sMuxSelectedIndexAsHexValue & MuxControl_HighspeedInput_A.f_sMuxSelectedIndexAsHexValue)
    End Sub

    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP070_FSP071_USIHighSpeedChannelConfiguration()
    End Sub

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        ' Passes this form's Name so the setup form can tell which module asked for the dummy USI
        ' connection.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Name)
    End Sub
    Private Sub tbo_DAC_Gain_x_TextBoxLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DAC_Gain_4.Leave, tbo_DAC_Gain_3.Leave, tbo_DAC_Gain_1.Leave, tbo_DAC_Gain_2.Leave

        ' One handler serves all four DAC gain boxes, so the box is identified through sender.
        Dim TextBoxItem As System.Windows.Forms.TextBox = sender
        Dim sDACname As String

        ' Drops the first four characters of the control name, for example "tbo_DAC_Gain_3" (14
        ' characters) keeps the rightmost 10, giving "DAC_Gain_3" for the message text.
        sDACname = mod_Functions_StringRight(TextBoxItem.Name, TextBoxItem.Name.Length - 4)
        ' Gain is bounded from 0 to cdMaxDACGainValue. Unlike the set value boxes, this check also
        ' runs before bFormCompletelyLoaded is True.
        TextBoxItem.Text = mod_Strings_CheckAndFormatValue(TextBoxItem.Text, cdMaxDACGainValue, 0, "The " & sDACname & " value must not", "", "", "ZFC DAC " & sDACname, False)

    End Sub
    Private Sub WriteFSP066_FSP067_DAC_Settings()
        Dim lMux_mask As Long = 0

        ' Bits 0 to 3 carry the inverted-output flags of DAC1 to DAC4. The sum is sent as 2 hex
        ' digits.
        lMux_mask = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lMux_mask = lMux_mask + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lMux_mask = lMux_mask + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lMux_mask = lMux_mask + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' After the inversion byte, the multiplexer selections are concatenated from DAC4 down to
        ' DAC1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lMux_mask, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        ' For DAC4 down to DAC1, each DAC sends its gain and then its offset. Gain is multiplied
        ' by &H400000 (2^22) and rounded by CType, so 1.0 becomes "400000" and 0.5 becomes
        ' "200000". Six hex digits reach &HFFFFFF, just under a gain of 4.0. Offsets use the same
        ' ±11 conversion as the set values.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_DACGain_Offset", mod_Convert_LongToHexString(CType(mod_Convert_StringToDouble(tbo_DAC_Gain_4.Text) * CDbl(&H400000), Long), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(CType(mod_Convert_StringToDouble(tbo_DAC_Gain_3.Text) * CDbl(&H400000), Long), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(CType(mod_Convert_StringToDouble(tbo_DAC_Gain_2.Text) * CDbl(&H400000), Long), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(CType(mod_Convert_StringToDouble(tbo_DAC_Gain_1.Text) * CDbl(&H400000), Long), 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DAC_Offset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteDACConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteDACConfigurationIntoModuleRAM.Click
        WriteFSP066_FSP067_DAC_Settings()
    End Sub

End Class
End Namespace
