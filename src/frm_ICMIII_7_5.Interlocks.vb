' Defines the fixed set of interlock entries for this power-module form and writes their digital
' filter configuration to the module. InitInterlockListControl fills InterlocklistControl one
' entry at a time. It sets the control's properties as a staging record and then calls an Add
' method, so the order of the calls fixes each entry's place in the lists. The write button sends
' three configuration blocks in a fixed order. The last block is built by walking the entries by
' index and parsing the two delay text boxes. The Leave and SelectedIndexChanged handlers keep
' those text boxes in range and, for microseconds, at multiples of 10, because the write parses
' their text without further checks.
Imports ShowMessage
Imports ShowMessage.ShowMessage
Imports ACU_Controls
Imports System.Math
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    '*************************************************
    'Initializes the InterlockListControl at start of the programm.
    '*************************************************
    Private Sub InitInterlockListControl()
        ' Builds the module's interlock table inside InterlocklistControl. Each block below sets
        ' the complete group of staging properties again before its Add call instead of relying on
        ' values left from the previous entry. The loop counters continue from the number of
        ' entries already added (0-8, 9-16, then 17, 18, 19-22, 23-27, 28-29, 30, 31, 32-35,
        ' 36-39). Each counter therefore equals the entry's place in the order of adding, 40
        ' entries in all.
        Dim iCounter As Integer            'Counter for saving the interlocknames.

        'Properties which determine how the Interlocklistcontrol shall behave.
#Region "Init InterlocklistControl"
        ' Module-wide settings come first, before any entry is added. The module-controller-lock
        ' combo is hidden, while the PSS, external-controller-lock and main-contactor combos stay
        ' visible. Those three are the lists that receive the tripline and constant-bit entries at
        ' the end of this method.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' Four trip lines, matching the four connectable and connected flag pairs that every entry
        ' below sets.
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The new-interlock-model checkbox is hidden but forced to checked, so this form fixes the
        ' setting without letting the user change it.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
#End Region

        'This procedure generates all interlocks which the module has.
        'This procedure is based on the excel sheet "Interlock Table 2.xlsx".

        'Comparator checkboxes
#Region "Comparator Interlocks"
        ' iCounter numbers the comparator pairs. It advances only after a negative entry, so a
        ' positive entry and the negative entry that follows it share a number.
        iCounter = 1
        ' Nine comparator entries: even counters give positive entries and odd counters give
        ' negative ones. Trace: 0 gives pos. 01, 1 gives neg. 01, 2 gives pos. 02, and so on up to
        ' 7 giving neg. 04 and 8 giving pos. 05. That is five positive and four negative entries.
        For iLoopcounter = 0 To 8
            'Property which determine which kind of Interlock will be generated.
            'Comparator Interlocks	                  piInterlockType = 1
            'Electrical Interlocks	                  piInterlockType = 2
            'Electrical Interlocks (not generated)    piInterlockType = 3
            'Water Flow Interlocks	                  piInterlockType = 4
            'Unused Bit Interlocks (not generated)    piInterlockType = 5

            InterlocklistControl.piInterlockType = 1

            If iLoopcounter Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.psInterlockName = "Comparator pos. " & _
                    iCounter.ToString("00")
                ' The default threshold is +10 for positive entries and -10 for negative ones,
                ' with the sign matching pbInterlockComparatorValuePositive.
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.psInterlockName = "Comparator neg. " & _
                    iCounter.ToString("00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                ' Incremented only after the negative name has been built, so the next positive
                ' entry gets the next number.
                iCounter = iCounter + 1
            End If

            ' For every entry in this method, the name shown on the TFT is the same as the list
            ' name.
            InterlocklistControl.psInterlockTFTDisplayedName = _
                InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            'Even if interlock is a comparator interlock, the "HW disable jumper" attribute of the interlock list
            'is used to indicate whether a digital filter is active. This is because comparator interlocks in CURRENT
            '(and PFN) are not connected to the FPGA and are not disabled by a HW jumper. Therefore the property
            '"pbHWDisableJumperAvailable" is used by the program to indicate whether a digital filter is active/inactive.
            InterlocklistControl.pbHWDisableJumperAvailable = False
            ' Comparator entries are not armed by a jumper. They get R = 10 and C = 1 as filter
            ' values, the only non-zero filter values set anywhere in this method.
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 10
            InterlocklistControl.pdInterlockFilterCValue = 1
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            ' Comparators are connectable and connected to all four trip lines by default, and the
            ' user may change this because the connection is editable.
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Every entry in this method starts with not-pending and not-memorized both set to
            ' True.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            ' Pending and memorized states are both captured for comparators.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            ' Conditional enable is supported but starts switched off. The digital filter is not
            ' supported for comparator entries.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            ' Must come after all the fields above are set, because the next loop pass overwrites
            ' them for the following entry.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Optical Interlock checkboxes
        For iLoopcounter = 9 To 16
            'Property which determine which kind of Interlock will be generated.
            'Comparator Interlocks	                  piInterlockType = 1
            'Electrical Interlocks	                  piInterlockType = 2
            'Optical Interlocks	                      piInterlockType = 3
            'Water Flow Interlocks	                  piInterlockType = 4
            'Unused Bit Interlocks                    piInterlockType = 5
            InterlocklistControl.piInterlockType = 3
            ' Counters 9-16 give Optical Interlock 01-08 (9 - 8 = 1, 16 - 8 = 8). These entries
            ' use type 3.
            InterlocklistControl.psInterlockName = "Optical Interlock " & _
                (iLoopcounter - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = _
                InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical entries have a hardware disable jumper, and both the set and actual
            ' armed-by-jumper values start True. The filter and comparator fields are zeroed.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Editable, and connectable and connected to all four trip lines, with pending and
            ' memorized capture on and no digital filter support.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next
        ' Quench Detection takes position 17 and is configured exactly like the optical entries,
        ' including type 3.
        InterlocklistControl.piInterlockType = 3
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = _
            InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()
#End Region

        'Electrical Interlock checkboxes
#Region "Electrical Interlocks"
        'Electrical Interlock 01. First Electrical interlock which will be connected to Tripline 1 and 2. 
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = "Electrical Interlock 01"
        InterlocklistControl.psInterlockTFTDisplayedName = _
            InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        ' Like the other electrical entries, it has a hardware disable jumper that starts armed,
        ' and it supports the digital filter.
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = True
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True

        ' Added before the loops, so it takes position 18 and the name number 01.
        InterlocklistControl.AddNewInterlockToAllLists()

        'Allocating electrical interlocks 2-4
        For iLoopcounter = 19 To 22
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & _
                (iLoopcounter - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = _
                InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Electrical Interlock checkboxes
        For iLoopcounter = 23 To 27
            ' Counters 23-27 keep the same offset of 17, giving Electrical Interlock 06-10. Unlike
            ' 02-05, they can reach, and start connected to, all four trip lines.
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " & _
                (iLoopcounter - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = _
                InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next
#End Region

        'WaterFlow Interlock checkboxes
#Region "WaterFlow Interlocks"
        ' Counters 28-29 give WaterFlow 01-02 (28 - 27 = 1). These two are type 4 and have no
        ' jumper. Their trip-line connection is neither editable nor connectable and there is no
        ' pending or memorized capture, but the digital filter is supported.
        For iLoopcounter = 28 To 29
            'Property which determine which kind of Interlock will be generated.
            'Comparator Interlocks	                  piInterlockType = 1
            'Electrical Interlocks	                  piInterlockType = 2
            'Electrical Interlocks (not generated)    piInterlockType = 3
            'Water Flow Interlocks	                  piInterlockType = 4
            'Unused Bit Interlocks (not generated)    piInterlockType = 5

            'Waterflowinterlock
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " & _
                (iLoopcounter - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = _
                InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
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
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next
#End Region

#Region "USI Highspeed Interlocks"
        ' USI_Highspeed at position 30 uses type 7. It has no jumper, no trip-line connection, no
        ' capture and no digital filter.
        InterlocklistControl.piInterlockType = 7
        InterlocklistControl.psInterlockName = "USI_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = _
            InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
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
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()
#End Region

        'Unused Bit Interlock checkboxes
#Region "Unused Interlocks"
        ' Position 31 is a placeholder entry of type 0 with pbInterlockBitIsInUse False. It is the
        ' only entry in this method that does not support conditional enable.
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = _
            InterlocklistControl.psInterlockName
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
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False

        InterlocklistControl.AddNewInterlockToAllLists()
#End Region

        'Extension module Optical interlockcheckboxes
#Region "Extension Module Optical Interlocks"
        'Allocating optical interlocks
        For iLoopcounter = 32 To 35
            ' Counters 32-35 give Extension Optical Interlock 01-04 (32 - 31 = 1). They are type
            ' 0, but otherwise set up like the on-board optical entries: jumper armed, all four
            ' trip lines connected, capture on.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & _
                (iLoopcounter - 31).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = _
                InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next
#End Region

        'Extension module WaterFlow interlockcheckboxes
#Region "Extension Module WaterFlow Interlocks"
        'Allocating WaterFlow interlocks
        For iLoopcounter = 36 To 39
            ' Counters 36-39 give WaterFlow 01-04 (36 - 35 = 1), so names 01 and 02 repeat those
            ' of positions 28-29. These entries are type 0 rather than 4, not in use and not
            ' connectable, but they keep digital filter support.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "WaterFlow " & _
                (iLoopcounter - 35).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = _
                InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False  'Note interlock is generated but NOT activated (due to performance problems.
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
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next
#End Region

        'Property which determine which kind of Interlock will be generated.
        'Comparator Interlocks	                  piInterlockType = 1
        'Electrical Interlocks	                  piInterlockType = 2
        'Electrical Interlocks (not generated)    piInterlockType = 3
        'Water Flow Interlocks	                  piInterlockType = 4
        'Unused Bit Interlocks (not generated)    piInterlockType = 5

        'Adding tripline 1-4 to the PSS list.
        For ilooppercounter = 1 To 4
            ' The trip lines go only into the PSS, main-contactor and external-controller-lock
            ' lists, not through AddNewInterlockToAllLists. Only psInterlockName is set before
            ' these three calls. The format "0" gives Tripline 1 to Tripline 4.
            InterlocklistControl.psInterlockName = "Tripline " & ilooppercounter.ToString("0")
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next

        'bit always set to "0" (All time enabled); "Bit always set to 1" (all time inhibited)
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        ' Two constant entries follow the trip lines in the same three lists: a bit that is always
        ' 0 (always enabled) and a bit that is always 1 (always disabled). The doubled quotes
        ' produce literal quotation marks, e.g. Bit set to "0" all time.
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Called directly with Nothing for both arguments once all entries exist, so the handler's
        ' effect for the checkbox's current state is applied at start-up. That handler therefore
        ' cannot rely on sender or e.
        Call chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes the interlock configuration into module RAM as three separate commands in a fixed
    ''' order: masks (FSP011), select multiplexer (FSP064), then digital filter settings (FSP094).
    ''' </summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        Call WriteFSP011_InterlockMasksConfiguration()
        Call WriteFSP064_InterlockSelectMUX()
        Call WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Shared Leave handler for both delay text boxes. It finds the matching unit combo by name
    ''' and, when that combo is at index 0 (microseconds, as the message below states), rounds the
    ''' typed value to a multiple of 10. Each of these text boxes also has its own Leave handler
    ''' further down.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(sender As Object, e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave, tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        Dim tboElectricalInterlockDigitalFilterDelayValue As TextBox = CType(sender, TextBox)
        ' Drops the first four characters of the sender's name to get the setting name. For
        ' example, tbo_WaterFlowInterlockDigitalFilterDelayValue gives
        ' WaterFlowInterlockDigitalFilterDelayValue. The combo name is built from this as
        ' cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit, the same combo that
        ' WriteFSP094_DigitalFilterSettings reads.
        Dim strDFSetting As String = mod_Functions_StringRight(tboElectricalInterlockDigitalFilterDelayValue.Name, tboElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)
        Dim cboElectricalInterlockDigitalFilterDelayValueTimeUnit As String
        Dim iTabIndex As Integer
        Dim dDFSettingValue As Double
        Dim dNewTextEntry As Double

        ' The tab page is found by the text box's parent name, so the text box must sit directly
        ' on a page of tabctl_FunctionalityCollection whose key is that name. The unit combo must
        ' be on the same page, because it is fetched from that page's Controls by name.
        iTabIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey((CType(sender, TextBox).Parent.Name))
        cboElectricalInterlockDigitalFilterDelayValueTimeUnit = "cbo_" & strDFSetting & "TimeUnit"
        'Convert string into a double
        If Not Double.TryParse(tboElectricalInterlockDigitalFilterDelayValue.Text, dDFSettingValue) Then
            ' Text that does not parse as a number is left untouched, and no message is shown.
            Exit Sub
        End If
        ' Only unit index 0 triggers rounding. The selected item's text is used as the unit in the
        ' message.
        If CType(tabctl_FunctionalityCollection.TabPages(iTabIndex).Controls(cboElectricalInterlockDigitalFilterDelayValueTimeUnit), ComboBox).SelectedIndex = 0 Then
            'Round string value to next multiplicity of 10 
            Dim strTimeUnit As String = CType(tabctl_FunctionalityCollection.TabPages(iTabIndex).Controls(cboElectricalInterlockDigitalFilterDelayValueTimeUnit), ComboBox).SelectedItem.ToString
            ' Math.Round rounds halves to even. Examples: 47 gives 4.7, then 5, then 50; 25 gives
            ' 2.5, then 2, then 20; 35 gives 3.5, then 4, then 40; 40.5 gives 4.05, then 4, then
            ' 40.
            dNewTextEntry = (Round(dDFSettingValue / 10) * 10)

            ' Any non-zero remainder, fractional ones included (40.5 Mod 10 = 0.5, and CBool gives
            ' True), shows the info message. Exact multiples such as 40 produce no message.
            If CBool(dDFSettingValue Mod 10) Then
                ShowMsg("Only multiples of 10us are allowed as a selection." & vbNewLine & _
                "Therefore the input value " & dDFSettingValue.ToString & strTimeUnit & " is rounded to " & _
                dNewTextEntry.ToString & strTimeUnit, ShowMsgImage.Info_OK, "Value is rounded ", "Microsoft Sans Serif", 8)

            End If


            ' The value is written back even when it was already a multiple of 10. For other unit
            ' indices, the text stays as typed.
            tboElectricalInterlockDigitalFilterDelayValue.Text = dNewTextEntry.ToString
        End If

    End Sub

    Private Sub WriteFSP094_DigitalFilterSettings()

        ' Separate bit positions for electrical and waterflow entries. Each advances only when an
        ' entry of its type is found, so the first electrical entry gets position 0 wherever it
        ' sits in the list.
        Dim iDigitalInputFilterCounter3Bit As Integer = 0
        Dim iElectricalInterlockConfigData7FRAMByte As Long = 0
        Dim iElectricalInterlockFilterSetting3FRAMByte As Long = 0
        Dim iInterlockCounter As Integer = 0
        Dim iWaterflowInterlockConfigData3FRAMByte As Long = 0
        Dim iWaterflowlInterlockFilterSetting3FRAMByte As Long = 0
        Dim dValue As Double
        Dim iLoopcounter As Integer

        ' Walks entries 0 to ciNumberOfModuleInterlocks - 1. The index must be set before
        ' ReadInterlockDataFromInterlockList is called, which refills the staging properties
        ' tested below, piInterlockType and pbInterlockDigitalFilterIsEnabled.
        For iLoopcounter = 0 To ciNumberOfModuleInterlocks - 1
            'Writing Digital Filters Delays values:

            InterlocklistControl.piInterlockBitIndex = iLoopcounter
            Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)


            If InterlocklistControl.piInterlockType = e_InterlockType.ElectricInterlock Then
                ' Uses the inverted flag, Not pbInterlockDigitalFilterIsEnabled, so this mask is
                ' built from the filter-disabled state, with each electrical entry passing the
                ' next position.
                iElectricalInterlockConfigData7FRAMByte = iElectricalInterlockConfigData7FRAMByte + mod_Functions_GenerateBitValue(iDigitalInputFilterCounter3Bit, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                iDigitalInputFilterCounter3Bit = iDigitalInputFilterCounter3Bit + 1
            End If

            If InterlocklistControl.piInterlockType = e_InterlockType.WaterFlow Then
                ' Same inverted-flag mask for waterflow entries, using its own position counter
                ' starting at 0.
                iWaterflowInterlockConfigData3FRAMByte = iWaterflowInterlockConfigData3FRAMByte + mod_Functions_GenerateBitValue(iInterlockCounter, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                iInterlockCounter = iInterlockCounter + 1
            End If
        Next
        ' Converts the electrical delay into 10 us cycles: index 0 (us) divides by 10 and index 1
        ' (ms) multiplies by 100. Examples: 250 us gives 25 cycles, 2.5 ms gives 250 cycles, and
        ' the 655350 us limit gives 65535 (FFFF).
        dValue = Convert.ToDouble(tbo_ElectricalInterlockDigitalFilterDelayValue.Text)
        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dValue = dValue / 10
        ElseIf cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dValue = dValue * 100                                      'convert ms into value representing number of 10us cycles.
        End If
        ' Convert.ToInt64 rounds to the nearest integer with halves to even, e.g. 25 us gives 2.5
        ' and then 2.
        iElectricalInterlockFilterSetting3FRAMByte = Convert.ToInt64(dValue)


        ' The waterflow delay has a third unit: index 2 (s) multiplies by 100000. Examples: 0.5 s
        ' gives 50000 cycles, and the 2621430 us limit gives 262143 (3FFFF).
        dValue = Convert.ToDouble(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text)
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dValue = dValue / 10
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dValue = dValue * 100                                      'convert ms into value representing number of 10us cycles.
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
            dValue = dValue * 100000                                   'convert s into value representing number of 10us cycles.
        End If
        ' The command payload below is four hex fields joined in a fixed order: waterflow mask (3
        ' digits), waterflow delay (5), electrical mask (4), electrical delay (4). It is addressed
        ' by the USI and module numbers in strctModulePosition.
        iWaterflowlInterlockFilterSetting3FRAMByte = Convert.ToInt64(dValue)

        'Apply the new values to Module RAM of Module.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", _
            strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_InputFilterDelay", _
            mod_Convert_LongToHexString(iWaterflowInterlockConfigData3FRAMByte, 3) & _
            mod_Convert_LongToHexString(iWaterflowlInterlockFilterSetting3FRAMByte, 5) & _
            mod_Convert_LongToHexString(iElectricalInterlockConfigData7FRAMByte, 4) & _
            mod_Convert_LongToHexString(iElectricalInterlockFilterSetting3FRAMByte, 4))
    End Sub

    ''' <summary>
    ''' Range check for the electrical delay that does nothing until bFormCompletelyLoaded is True.
    ''' The limits are 655350 us or 655.35 ms, both equal to 65535 cycles of 10 us, with the number
    ''' format following the unit.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(sender As Object, e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        If bFormCompletelyLoaded = True Then
            Dim dMaximumValue As Double = 655350
            Dim strUnit As String = "us"
            Dim strNumberFormat As String = "0"

            ' Any index other than 1 keeps the microsecond limit and the integer format.
            If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                dMaximumValue = 655.35
                strUnit = "ms"
                strNumberFormat = "0.00"
            End If

            ' Setting name without the tbo_ prefix, e.g.
            ' ElectricalInterlockDigitalFilterDelayValue, which is used in the message text passed
            ' on.
            Dim strInterlockFilterRName As String = mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)

            ' The result of mod_Strings_CheckAndFormatValue, checked against 0 as the lower bound
            ' and the limit above, replaces the text.
            tbo_ElectricalInterlockDigitalFilterDelayValue.Text = _
                mod_Strings_CheckAndFormatValue(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, _
                dMaximumValue, 0, "The """ & strInterlockFilterRName & """ must not", _
                strUnit, strNumberFormat, strInterlockFilterRName, False)
        End If
    End Sub

    ''' <summary>
    ''' Same check for the waterflow delay with a larger range: 2621430 us, 2621.43 ms or 2.62143 s,
    ''' each equal to 262143 cycles of 10 us. Index 2 adds seconds with five decimals.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(sender As Object, e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave
        If bFormCompletelyLoaded = True Then
            Dim dMaximumValue As Double = 2621430
            Dim strUnit As String = "us"
            Dim strNumberFormat As String = "0"

            If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                dMaximumValue = 2621.43
                strUnit = "ms"
                strNumberFormat = "0.00"
            ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
                dMaximumValue = 2.62143
                strUnit = "s"
                strNumberFormat = "0.00000"
            End If

            Dim strInterlockFilterRName As String = mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)

            tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = _
                mod_Strings_CheckAndFormatValue(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, _
                dMaximumValue, 0, "The """ & strInterlockFilterRName & """ must not", _
                strUnit, strNumberFormat, strInterlockFilterRName, False)
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the electrical range check when the unit changes, passing Me as sender. An existing
    ''' value is then compared with the new unit's limit, e.g. 700 entered as microseconds is
    ''' compared with 655.35 once ms is chosen. The rounding handler above is not called from here.
    ''' </summary>
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        Call tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, EventArgs.Empty)
    End Sub


End Class
End Namespace
