' Fills InterlocklistControl with the interlock entries of this module and sends their
' digital-filter settings to the module. InitInterlockListControl adds forty entries to all lists
' in a fixed order, so each entry's zero-based position is fixed. It then adds trip-line and
' constant entries to three selection lists only. The write button calls three write routines in
' turn; the FSP094 routine reads the entries back by index and combines them with the two delay
' text boxes and their time-unit combo boxes into one hex string queued with
' mod_Events_WriteIntoUSBSendBuffer. The Leave and SelectedIndexChanged handlers keep those delay
' boxes in ranges whose scaled values fit that string's fields.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6

    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Builds the interlock list in strict call order: each entry sets its properties in three With
    ''' blocks and is then committed by AddNewInterlockToAllLists. The loop counters are chosen to
    ''' equal the entry's zero-based position (0-8 comparators, 9-16 optical, 17 quench, 18-27
    ''' electrical, 28-29 water flow, 30 USI, 31 unused, 32-35 extension optical, 36-39 unused water
    ''' flow), so reordering blocks changes every later index.
    ''' </summary>
    Private Sub InitInterlockListControl()

        ' Reused as the loop variable of every loop below; its value also feeds the numbering of
        ' the entry names.
        Dim iComparatorCounter As Integer
        ' Separate 1-based counter for comparator names, advanced only after a negative
        ' comparator, so one number covers a positive/negative pair.
        Dim iComparatorNumber As Integer = 1

        With InterlocklistControl
            ' Control-wide settings are set once, before any entry is added.
            .pbcbo_PSSInterlockBit_Visible = True
            .pbcbo_ExternalControllerLockInterlockBit_Visible = True
            .pbcbo_ModuleControllerLockInterlockBit_Visible = False
            ' The "pbcbo_ModuleControllerLockInterlockBit_Visible" is always false because ...
            '    ... the "IpsInterlockNotMasked" is written in the "main PLD" as a single line
            '        (and not lines individually).
            '    ... the PLD in ICM2 module is not able to read from any FSPxxx during runtime,
            '        otherwise the "Pending" bits won't be clearable until the "FSP_read" has
            '        been completed ---> this would lead to a fault in the feedback security and
            '        the module would not be able to be run again.
            .pbcbo_MainContactorInterlockBit_Visible = True
            ' Control-wide flag for the module; each entry also sets
            ' pbInterlockSupportsDigitalFilter, and only some entries set it to True.
            .pbThisModuleHasDigitalFilters = True
            ' Four trip lines, which is why every entry below sets exactly four connectable and
            ' four connected flags.
            .piMaxNumberOfTripLines = 4
            ' The new-interlock-model checkbox is hidden but forced checked, so the user cannot
            ' switch back to the other model.
            .pbchk_NewInterlockModel_Visible = False
            .pbchk_NewInterlockModel_Checked = True
        End With

        ' Nine comparator entries at positions 0 to 8.
        For iComparatorCounter = 0 To 8
            With InterlocklistControl

                ' Ch01
                .piInterlockType = 1
                ' Even counters give positive comparators, odd ones negative: counter 0 gives
                ' "Comparator pos. 01" at +10, counter 1 "Comparator neg. 01" at -10 and raises
                ' the number to 2, and counter 8 ends with "Comparator pos. 05", which has no
                ' negative partner.
                If iComparatorCounter Mod 2 = 0 Then
                    .pbInterlockComparatorValuePositive = True
                    .psInterlockName = "Comparator pos. " & iComparatorNumber.ToString("00")
                    .pdInterlockComparatorThresholdSetValue = 10
                Else
                    .pbInterlockComparatorValuePositive = False
                    .psInterlockName = "Comparator neg. " & iComparatorNumber.ToString("00")
                    .pdInterlockComparatorThresholdSetValue = -10
                    ' Incremented after the name is built, so the negative entry keeps the same
                    ' number as its positive partner.
                    iComparatorNumber += 1
                End If
                ' The TFT name always copies the list name, here and in every block below.
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                ' Only comparators get nonzero filter R and C values (10 and 1); every other entry
                ' sets both to 0.
                .pdInterlockFilterRValue = 10
                .pdInterlockFilterCValue = 1
                .plInterlockComparatorFilterModuleID = 0

            End With

            With InterlocklistControl
                ' Comparators may be connected to all four trip lines and start connected to all
                ' of them.
                .pbInterlockToTriplineConnectionIsEditable = True
                .pbInterlockIsConnectableToTripline1 = True
                .pbInterlockIsConnectableToTripline2 = True
                .pbInterlockIsConnectableToTripline3 = True
                .pbInterlockIsConnectableToTripline4 = True
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = True
                .pbInterlockConnectedToTripline3 = True
                .pbInterlockConnectedToTripline4 = True
            End With

            With InterlocklistControl
                ' Starts not pending and not memorized, with capture of both states on;
                ' conditional enable is supported but off, and the per-entry digital filter is not
                ' supported.
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = False
                ' Commits the values set above as one new entry at the next position.
                .AddNewInterlockToAllLists()

            End With

        Next

        ' Eight optical interlocks at positions 9 to 16; subtracting 8 numbers them 01 to 08
        ' (counter 9 gives "Optical Interlock 01").
        For iComparatorCounter = 9 To 16
            With InterlocklistControl
                ' Ch10
                .piInterlockType = 3
                .psInterlockName = "Optical Interlock " & (iComparatorCounter - 8).ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                ' Optical entries have a hardware disable jumper and start armed by it, both as
                ' set value and actual value.
                .pbHWDisableJumperAvailable = True
                .pbInterlockArmedByHWJumperSetValue = True
                .pbInterlockArmedByHWJumperActualValue = True
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

            End With

            With InterlocklistControl
                .pbInterlockToTriplineConnectionIsEditable = True
                .pbInterlockIsConnectableToTripline1 = True
                .pbInterlockIsConnectableToTripline2 = True
                .pbInterlockIsConnectableToTripline3 = True
                .pbInterlockIsConnectableToTripline4 = True
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = True
                .pbInterlockConnectedToTripline3 = True
                .pbInterlockConnectedToTripline4 = True
            End With

            With InterlocklistControl
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = False
                .AddNewInterlockToAllLists()

            End With

        Next

        ' Ch18
        With InterlocklistControl
            ' Quench detection uses the same type and settings as the optical entries, as a single
            ' entry at position 17.
            .piInterlockType = 3
            .psInterlockName = "Quench Detection"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = True
            .pbInterlockArmedByHWJumperSetValue = True
            .pbInterlockArmedByHWJumperActualValue = True
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pdInterlockComparatorThresholdSetValue = 0
            .plInterlockComparatorFilterModuleID = 0

        End With

        With InterlocklistControl
            .pbInterlockToTriplineConnectionIsEditable = True
            .pbInterlockIsConnectableToTripline1 = True
            .pbInterlockIsConnectableToTripline2 = True
            .pbInterlockIsConnectableToTripline3 = True
            .pbInterlockIsConnectableToTripline4 = True
            .pbInterlockConnectedToTripline1 = True
            .pbInterlockConnectedToTripline2 = True
            .pbInterlockConnectedToTripline3 = True
            .pbInterlockConnectedToTripline4 = True
        End With

        With InterlocklistControl
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False
            .pbInterlockSupportsDigitalFilter = False
            .AddNewInterlockToAllLists()

        End With

        With InterlocklistControl
            ' Ch19
            .piInterlockType = 2
            .psInterlockName = "Electrical Interlock 01"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = True
            .pbInterlockArmedByHWJumperSetValue = True
            .pbInterlockArmedByHWJumperActualValue = True
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pdInterlockComparatorThresholdSetValue = 0
            .plInterlockComparatorFilterModuleID = 0

        End With

        With InterlocklistControl
            .pbInterlockToTriplineConnectionIsEditable = True
            .pbInterlockIsConnectableToTripline1 = True
            .pbInterlockIsConnectableToTripline2 = True
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = False
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
        End With

        With InterlocklistControl
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = True
            .pbCaptureMemorizedInterlock = True
            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = True
            ' Electrical entries are the first type-2 entries, and they support the digital filter
            ' configured by WriteFSP094_DigitalFilterSettings.
            .pbInterlockSupportsDigitalFilter = True
            .AddNewInterlockToAllLists()

        End With

        ' Ch20-23
        For iComparatorCounter = 19 To 22
            ' Positions 19 to 22; subtracting 17 names them 02 to 05 (counter 19 gives "Electrical
            ' Interlock 02"), continuing after entry 01.
            With InterlocklistControl
                .piInterlockType = 2
                .psInterlockName = "Electrical Interlock " & (iComparatorCounter - 17).ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = True
                .pbInterlockArmedByHWJumperSetValue = True
                .pbInterlockArmedByHWJumperActualValue = True
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

            End With

            With InterlocklistControl
                .pbInterlockToTriplineConnectionIsEditable = True
                .pbInterlockIsConnectableToTripline1 = True
                .pbInterlockIsConnectableToTripline2 = True
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = True
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
            End With

            With InterlocklistControl
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()

            End With
        Next

        For iComparatorCounter = 23 To 27
            ' Positions 23 to 27, named 06 to 10 by the same subtraction; unlike 02 to 05 they may
            ' be connected to all four trip lines and start connected to all.
            With InterlocklistControl
                .piInterlockType = 2
                .psInterlockName = "Electrical Interlock " & (iComparatorCounter - 17).ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = True
                .pbInterlockArmedByHWJumperSetValue = True
                .pbInterlockArmedByHWJumperActualValue = True
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

            End With

            With InterlocklistControl
                .pbInterlockToTriplineConnectionIsEditable = True
                .pbInterlockIsConnectableToTripline1 = True
                .pbInterlockIsConnectableToTripline2 = True
                .pbInterlockIsConnectableToTripline3 = True
                .pbInterlockIsConnectableToTripline4 = True
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = True
                .pbInterlockConnectedToTripline3 = True
                .pbInterlockConnectedToTripline4 = True
            End With

            With InterlocklistControl
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()

            End With
        Next

        For iComparatorCounter = 28 To 29
            ' Two water-flow entries at positions 28 and 29, named 01 and 02; type 4 is the type
            ' WriteFSP094_DigitalFilterSettings counts as water flow.
            With InterlocklistControl
                ' Ch29&30
                .piInterlockType = 4
                .psInterlockName = "WaterFlow " & (iComparatorCounter - 27).ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

            End With

            With InterlocklistControl
                ' Water-flow entries have no editable trip-line connection and start connected to
                ' none.
                .pbInterlockToTriplineConnectionIsEditable = False
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
            End With

            With InterlocklistControl
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                ' Capture of pending and memorized states is off for water flow, while digital
                ' filtering is supported.
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()

            End With
        Next

        With InterlocklistControl
            ' Ch31
            .piInterlockType = 7
            .psInterlockName = "USI_Highspeed"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = True
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pdInterlockComparatorThresholdSetValue = 0
            .plInterlockComparatorFilterModuleID = 0

        End With

        With InterlocklistControl
            .pbInterlockToTriplineConnectionIsEditable = False
            .pbInterlockIsConnectableToTripline1 = False
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = False
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
        End With

        With InterlocklistControl
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = False
            .pbCaptureMemorizedInterlock = False
            .pbInterlockSupportsConditonalEnable = True
            .pbInterlockConditionallyEnabled = False
            .pbInterlockSupportsDigitalFilter = False
            .AddNewInterlockToAllLists()

        End With

        With InterlocklistControl
            ' Ch32
            .piInterlockType = 0
            ' Position 31 is marked not in use and has conditional enable support switched off,
            ' unlike every other entry.
            .psInterlockName = "Unused Bit31"
            .psInterlockTFTDisplayedName = .psInterlockName
            .pbInterlockBitIsInUse = False
            .pbHWDisableJumperAvailable = False
            .pbInterlockArmedByHWJumperSetValue = False
            .pbInterlockArmedByHWJumperActualValue = False
            .pdInterlockFilterRValue = 0
            .pdInterlockFilterCValue = 0
            .pdInterlockComparatorThresholdSetValue = 0
            .plInterlockComparatorFilterModuleID = 0

        End With

        With InterlocklistControl
            .pbInterlockToTriplineConnectionIsEditable = False
            .pbInterlockIsConnectableToTripline1 = False
            .pbInterlockIsConnectableToTripline2 = False
            .pbInterlockIsConnectableToTripline3 = False
            .pbInterlockIsConnectableToTripline4 = False
            .pbInterlockConnectedToTripline1 = False
            .pbInterlockConnectedToTripline2 = False
            .pbInterlockConnectedToTripline3 = False
            .pbInterlockConnectedToTripline4 = False
        End With

        With InterlocklistControl
            .pbInterlockNotPending = True
            .pbInterlockNotMemorized = True
            .pbCapturePendingInterlock = False
            .pbCaptureMemorizedInterlock = False
            .pbInterlockSupportsConditonalEnable = False
            .pbInterlockConditionallyEnabled = False
            .pbInterlockSupportsDigitalFilter = False
            .AddNewInterlockToAllLists()

        End With

        ' Four extension optical entries at positions 32 to 35, named 01 to 04 by subtracting 31;
        ' they use type 0 but are marked in use with jumper and trip-line settings like the
        ' optical entries.
        For iComparatorCounter = 32 To 35
            With InterlocklistControl
                ' Ch33-Ch36
                .piInterlockType = 0
                .psInterlockName = "Extension Optical Interlock " & (iComparatorCounter - 31).ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = True
                .pbHWDisableJumperAvailable = True
                .pbInterlockArmedByHWJumperSetValue = True
                .pbInterlockArmedByHWJumperActualValue = True
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

            End With

            With InterlocklistControl
                .pbInterlockToTriplineConnectionIsEditable = True
                .pbInterlockIsConnectableToTripline1 = True
                .pbInterlockIsConnectableToTripline2 = True
                .pbInterlockIsConnectableToTripline3 = True
                .pbInterlockIsConnectableToTripline4 = True
                .pbInterlockConnectedToTripline1 = True
                .pbInterlockConnectedToTripline2 = True
                .pbInterlockConnectedToTripline3 = True
                .pbInterlockConnectedToTripline4 = True
            End With

            With InterlocklistControl
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = True
                .pbCaptureMemorizedInterlock = True
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = False
                .AddNewInterlockToAllLists()

            End With
        Next


        ' Positions 36 to 39 take names "WaterFlow 01" to "04" by subtracting 35, but are type 0
        ' and not in use, so the type-4 count in WriteFSP094_DigitalFilterSettings skips them.
        For iComparatorCounter = 36 To 39
            With InterlocklistControl
                ' Ch37-Ch40
                .piInterlockType = 0
                .psInterlockName = "WaterFlow " & (iComparatorCounter - 35).ToString("00")
                .psInterlockTFTDisplayedName = .psInterlockName
                .pbInterlockBitIsInUse = False
                .pbHWDisableJumperAvailable = False
                .pbInterlockArmedByHWJumperSetValue = False
                .pbInterlockArmedByHWJumperActualValue = False
                .pdInterlockFilterRValue = 0
                .pdInterlockFilterCValue = 0
                .pdInterlockComparatorThresholdSetValue = 0
                .plInterlockComparatorFilterModuleID = 0

            End With

            With InterlocklistControl
                .pbInterlockToTriplineConnectionIsEditable = False
                .pbInterlockIsConnectableToTripline1 = False
                .pbInterlockIsConnectableToTripline2 = False
                .pbInterlockIsConnectableToTripline3 = False
                .pbInterlockIsConnectableToTripline4 = False
                .pbInterlockConnectedToTripline1 = False
                .pbInterlockConnectedToTripline2 = False
                .pbInterlockConnectedToTripline3 = False
                .pbInterlockConnectedToTripline4 = False
            End With

            With InterlocklistControl
                .pbInterlockNotPending = True
                .pbInterlockNotMemorized = True
                .pbCapturePendingInterlock = False
                .pbCaptureMemorizedInterlock = False
                .pbInterlockSupportsConditonalEnable = True
                .pbInterlockConditionallyEnabled = False
                .pbInterlockSupportsDigitalFilter = True
                .AddNewInterlockToAllLists()

            End With
        Next

        For iComparatorCounter = 1 To 4
            With InterlocklistControl
                ' Only the name is set before these adds; the remaining properties still hold
                ' whatever the last interlock entry left in them.
                .psInterlockName = "Tripline " & iComparatorCounter.ToString("0")
                .AddNewInterlockToPSSList()
                .AddNewInterlockToMainContactorInterlockList()
                .AddNewInterlockToExternalControllerLockList()
            End With
        Next

        With InterlocklistControl
            ' Doubled quotes put literal quote characters into the text; this entry and the next
            ' are the last two options in the three selection lists.
            .psInterlockName = "Bit set to ""0"" all time (always enabled)"
            .AddNewInterlockToPSSList()
            .AddNewInterlockToMainContactorInterlockList()
            .AddNewInterlockToExternalControllerLockList()

            .psInterlockName = "Bit set to ""1"" all time (always disabled)"
            .AddNewInterlockToPSSList()
            .AddNewInterlockToMainContactorInterlockList()
            .AddNewInterlockToExternalControllerLockList()
        End With

        ' Runs the extension-module checkbox handler once now that all entries exist, so the list
        ' matches the checkbox state; it receives Nothing for both arguments, so that handler must
        ' not rely on sender or e.
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Queues the three configuration writes to the module one after another; the digital-filter
    ''' write comes last and reads the delay text boxes as they are at click time.
    ''' </summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click

        WriteFSP011_InterlockMasksConfiguration()

        WriteFSP064_InterlockSelectMUX()

        WriteFSP094_DigitalFilterSettings()

    End Sub

    ''' <summary>
    ''' Shared Leave handler for both delay boxes: in the microsecond unit it rounds the value to a
    ''' multiple of 10 and tells the user when this changed the value.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        tbo_ElectricalInterlockDigitalFilterDelayValue.Leave, _
        tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave

        Dim ctrlTextBoxControl As Windows.Forms.TextBox
        Dim sModuleName As String
        Dim sCntrlComboBoxSelectedValueTimeUnit As String
        Dim iCurrentlySelectedTab As Integer
        Dim dTextBoxCntrlValue As Double

        ctrlTextBoxControl = DirectCast(sender, Windows.Forms.TextBox)
        ' Drops the first four characters, the "tbo_" prefix, so
        ' "tbo_ElectricalInterlockDigitalFilterDelayValue" becomes the stem used to find the
        ' matching "cbo_..." combo box.
        sModuleName = mod_Functions_StringRight(ctrlTextBoxControl.Name, ctrlTextBoxControl.Name.Length - 4)
        ' The tab index comes from the text box's parent name, so the text box must sit directly
        ' on a tab page whose key is that name, and the combo box must be on the same page.
        iCurrentlySelectedTab = tabctl_FunctionalityCollection.TabPages.IndexOfKey(DirectCast(sender, Windows.Forms.TextBox).Parent.Name)

        ' Builds the combo box name from the stem, e.g.
        ' "cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit", which must match an existing
        ' control for the lookup below to work.
        sCntrlComboBoxSelectedValueTimeUnit = "cbo_" & sModuleName & "TimeUnit"

        ' DO Rounding off the TimedValue if Selectedindex = 0 [us]

        If Not Double.TryParse(ctrlTextBoxControl.Text, dTextBoxCntrlValue) Then Exit Sub
        ' Rounding applies only to index 0, the microsecond unit; in other units the text is left
        ' as typed. Text that does not parse as a number leaves the box unchanged.
        If DirectCast(tabctl_FunctionalityCollection.TabPages(iCurrentlySelectedTab).Controls(sCntrlComboBoxSelectedValueTimeUnit), Windows.Forms.ComboBox).SelectedIndex = 0 Then
            Dim sCntrlComboBoxValueTimeUnit As String = DirectCast(tabctl_FunctionalityCollection.TabPages(iCurrentlySelectedTab).Controls(sCntrlComboBoxSelectedValueTimeUnit), Windows.Forms.ComboBox).SelectedItem.ToString
            Dim dTextBoxCntrlValueRounded As Double
            ' Rounds to the nearest multiple of 10: 123 gives 12.3, then 12, then 120. Math.Round
            ' rounds halves to even here, so 25 becomes 20 while 35 becomes 40.
            dTextBoxCntrlValueRounded = Math.Round((dTextBoxCntrlValue / 10), 0) * 10
            ' A nonzero remainder converts to True, so the message appears only when rounding
            ' changed the value; 120 passes silently, while 123 (remainder 3) shows it.
            If Convert.ToBoolean(dTextBoxCntrlValue Mod 10) Then
                ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection." & ControlChars.NewLine & "Therefore the input value " & dTextBoxCntrlValue.ToString & sCntrlComboBoxValueTimeUnit & " is rounded to " & dTextBoxCntrlValueRounded.ToString & sCntrlComboBoxValueTimeUnit, ShowMessage.ShowMsgImage.Info, "Value is rounded ", "Microsoft Sans Serif", 8)
            End If
            ' Always writes the rounded text back while the unit is index 0, even when no message
            ' was shown.
            ctrlTextBoxControl.Text = dTextBoxCntrlValueRounded.ToString
        End If

    End Sub

    Private Sub WriteFSP094_DigitalFilterSettings()

        Dim iLoopCounter As Integer
        Dim iElectricalInterlockCounter As Integer
        Dim lUnMaskedElectricalInterlocks As Long
        Dim iWaterFlowInterlockCounter As Integer
        Dim lUnMaskedWaterFlowInterlocks As Long
        Dim dElectricalInterlockDelayTime As Double
        Dim iElectricalInterlockDelayTime As Long
        Dim dWaterFlowInterlockDelayTime As Double
        Dim iWaterFlowInterlockDelayTime As Long

        iElectricalInterlockCounter = 0
        lUnMaskedElectricalInterlocks = 0
        iWaterFlowInterlockCounter = 0
        lUnMaskedWaterFlowInterlocks = 0

        ' 1) Analyse existence of masked Interlocks on the Interlocklist control.
        For iLoopCounter = 0 To ciNumberOfModuleInterlocks - 1
            ' Selects each entry by position, then reads its data with argument -1 before its type
            ' and filter flag are examined; the select must come first.
            InterlocklistControl.piInterlockBitIndex = iLoopCounter
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            If InterlocklistControl.piInterlockType = 2 Then
                ' Electrical (type 2) entries get consecutive bit positions from their own
                ' counter, not their list position: with the list built in
                ' InitInterlockListControl, positions 18 to 27 map to bits 0 to 9. The bit value
                ' is added when the entry's digital filter is not enabled.
                lUnMaskedElectricalInterlocks = lUnMaskedElectricalInterlocks + mod_Functions_GenerateBitValue(iElectricalInterlockCounter, (Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
                iElectricalInterlockCounter += 1
            End If
            If InterlocklistControl.piInterlockType = 4 Then
                ' Water-flow (type 4) entries are counted the same way, so positions 28 and 29 map
                ' to bits 0 and 1.
                lUnMaskedWaterFlowInterlocks = lUnMaskedWaterFlowInterlocks + mod_Functions_GenerateBitValue(iWaterFlowInterlockCounter, (Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
                iWaterFlowInterlockCounter += 1
            End If
        Next

        ' 2) Generate the Delay Time Values
        dElectricalInterlockDelayTime = Convert.ToDouble(tbo_ElectricalInterlockDigitalFilterDelayValue.Text)
        ' Converts to steps of 10 us: index 0 (us) divides by 10 and index 1 (ms) multiplies by
        ' 100, so 655350 us and 655.35 ms both give 65535. Any other index leaves the number as
        ' typed.
        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dElectricalInterlockDelayTime /= 10
        ElseIf cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dElectricalInterlockDelayTime *= 100
        End If
        ' Convert.ToInt64 rounds to the nearest whole number, halves to even, so a value ending in
        ' 5 us can round either way.
        iElectricalInterlockDelayTime = Convert.ToInt64(dElectricalInterlockDelayTime)

        dWaterFlowInterlockDelayTime = Convert.ToDouble(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text)
        ' Same 10 us steps, with index 2 (s) multiplying by 100000: 2621430 us, 2621.43 ms and
        ' 2.62143 s all give 262143.
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dWaterFlowInterlockDelayTime /= 10
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dWaterFlowInterlockDelayTime *= 100
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
            dWaterFlowInterlockDelayTime *= 100000
        End If
        iWaterFlowInterlockDelayTime = Convert.ToInt64(dWaterFlowInterlockDelayTime)

        ' Payload is four hex fields in fixed order and widths: water-flow mask (3 digits),
        ' water-flow delay (5), electrical mask (4), electrical delay (4). The limits in the Leave
        ' handlers keep each delay within its field: 65535 is FFFF and 262143 fits in 5 digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_InputFilterDelay", mod_Convert_LongToHexString(lUnMaskedWaterFlowInterlocks, 3) & mod_Convert_LongToHexString(iWaterFlowInterlockDelayTime, 5) & mod_Convert_LongToHexString(lUnMaskedElectricalInterlocks, 4) & mod_Convert_LongToHexString(iElectricalInterlockDelayTime, 4))

    End Sub

    ''' <summary>
    ''' Checks and reformats the electrical delay text against a unit-dependent maximum. The
    ''' microsecond limit of 655350 and the millisecond limit of 655.35 both scale to 65535, the
    ''' largest value of the 4-digit field.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave

        Dim dCntrlValueMaxVal As Double
        Dim sCntrlValueEntryUnit As String = "us"
        Dim sCntrlValueEntryFormatCode As String = "0"
        Dim sCntrlName As String

        ' Show the Electrical Digital Filter limits to the user
        If bFormCompletelyLoaded Then
            dCntrlValueMaxVal = 655350
            ' Index 1 switches to milliseconds with two decimals; every other index keeps the
            ' microsecond limit and whole-number format.
            If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                dCntrlValueMaxVal = 655.35
                sCntrlValueEntryUnit = "ms"
                sCntrlValueEntryFormatCode = "0.00"
            End If
            sCntrlName = mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)
            ' Passes the text, the maximum, 0, a message prefix built from the control name, the
            ' unit and the format code to mod_Strings_CheckAndFormatValue, and puts its return
            ' value back into the box.
            tbo_ElectricalInterlockDigitalFilterDelayValue.Text = _
            mod_Strings_CheckAndFormatValue(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, _
                                            dCntrlValueMaxVal, _
                                            0, _
                                            "The """ & sCntrlName & """ must not", _
                                            sCntrlValueEntryUnit, _
                                            sCntrlValueEntryFormatCode, _
                                            sCntrlName, _
                                            False)
        End If

    End Sub

    ''' <summary>
    ''' Water-flow version of the same check: each unit's limit (2621430 us, 2621.43 ms, 2.62143 s)
    ''' scales to 262143 in WriteFSP094_DigitalFilterSettings.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave

        Dim dCntrlValueMaxVal As Double
        Dim sCntrlValueEntryUnit As String = "us"
        Dim sCntrlValueEntryFormatCode As String = "0"
        Dim sCntrlName As String

        ' Show the WaterFlow Digital Filter limits to the user
        If bFormCompletelyLoaded Then
            dCntrlValueMaxVal = 2621430
            If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                dCntrlValueMaxVal = 2621.43
                sCntrlValueEntryUnit = "ms"
                sCntrlValueEntryFormatCode = "0.00"
            ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
                ' The seconds unit needs five decimals so that one 10 us step (0.00001 s) can
                ' still be shown.
                dCntrlValueMaxVal = 2.62143
                sCntrlValueEntryUnit = "s"
                sCntrlValueEntryFormatCode = "0.00000"
            End If
            sCntrlName = mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)
            tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = _
            mod_Strings_CheckAndFormatValue(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, _
                                            dCntrlValueMaxVal, _
                                            0, _
                                            "The """ & sCntrlName & """ must not", _
                                            sCntrlValueEntryUnit, _
                                            sCntrlValueEntryFormatCode, _
                                            sCntrlName, _
                                            False)
        End If

    End Sub

    ''' <summary>
    ''' Re-runs the electrical limit check when the unit changes, so a value valid in one unit is
    ''' rechecked against the other unit's maximum; the handler ignores its sender, so passing Me is
    ''' harmless.
    ''' </summary>
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged

        tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, System.EventArgs.Empty)

    End Sub


End Class
End Namespace
