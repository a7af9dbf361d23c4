' Builds the interlock side of a module test form. It fills the interlock list control with a
' fixed table of 40 interlock entries, plus tripline and constant-bit choices, lets the user write
' that configuration to the module, and checks the digital filter delay textboxes.
' InitInterlockListControl sets each entry's properties on InterlocklistControl and then commits
' them, so the order of the additions fixes each entry's position.
' WriteFSP094_DigitalFilterSettings later walks those positions to build enable masks for the type
' 2 and type 4 entries. Filter delays can be entered in us, ms or s. They are range-checked when
' the textbox loses focus and scaled to 10 us counts before the FSP094 message is queued in the
' USB send buffer.
Namespace Power_Config_Advanced
Partial Friend Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration                'Interlocks already pending

#Region "Variables for the State Machine"
#End Region


    ''' <summary>
    ''' Fills InterlocklistControl with the module's interlock table. Each block sets the control's
    ''' staging properties and then calls an Add method. The loop ranges carry on from each other:
    ''' 0-8, 9-16, 17, 18, 19-22, 23-27, 28-29, 30, 31, 32-35 and 36-39. So iIndex matches the
    ''' entry's position in the list, and the unused entry lands at 31, as its name says. Reordering
    ''' or resizing a block shifts every later position. WriteFSP094_DigitalFilterSettings reads
    ''' entries back by that position.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' Numbering for the comparator names. It only advances after a negative comparator, so
        ' each positive and negative pair shares one number.
        Dim iMultiPulseInterlockIndex As Integer = 1

        'Details for the Interlock list control
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        ' Only the module controller lock combobox is hidden. The tripline and constant-bit
        ' entries at the end are likewise added to the PSS, main contactor and external controller
        ' lock lists only.
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' The limit of four matches the four Tripline properties set for each entry and the
        ' "Tripline 1".."Tripline 4" entries added at the end.
        InterlocklistControl.piMaxNumberOfTripLines = 4

        ' The new interlock model checkbox is hidden but preset to checked, so the user can't
        ' change that choice on this form.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        '-----------------------------------------------------------------------------------------------------------------------------
        '                                    Start: Add all valid interlocks to the list 
        '-----------------------------------------------------------------------------------------------------------------------------

        'Add the comparator interlocks
        For iIndex As Integer = 0 To 8
            ' The type numbers set here (1, 2, 3, 4, 7 and 0) are the values
            ' WriteFSP094_DigitalFilterSettings tests when it reads entries back. Only types 2 and
            ' 4 get digital filter enable bits there.
            InterlocklistControl.piInterlockType = 1
            ' Even iIndex values give a positive comparator and odd ones a negative one. For
            ' iIndex 0 to 8 this yields "Comparator pos. 01", "neg. 01", ... "neg. 04", "pos. 05".
            ' The ninth entry is a positive comparator whose number has no negative partner.
            If (iIndex Mod 2) = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True                              'Attention this needs to be initializes before the name is assigned
                InterlocklistControl.psInterlockName = "Comparator pos. " + iMultiPulseInterlockIndex.ToString("00")           'Set the interlock name
                ' The threshold is set in both branches, so neither sign inherits the previous
                ' entry's value. Positive comparators get +10 and negative ones get -10.
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False                             'Attention this needs to be initializes before the name is assigned
                InterlocklistControl.psInterlockName = "Comparator neg. " + iMultiPulseInterlockIndex.ToString("00")           'Set the interlock name
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                iMultiPulseInterlockIndex = iMultiPulseInterlockIndex + 1
            End If
            ' The TFT name is copied after the name is assigned, so it always matches the name
            ' just set.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName         'Set the interlock TFT displayed name
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False                                         'Set the Interlock HW Jumper switch
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            ' Comparators are the only entries with non-zero filter R and C values (10 and 1).
            ' Every other block sets both to 0.
            InterlocklistControl.pdInterlockFilterRValue = 10
            InterlocklistControl.pdInterlockFilterCValue = 1
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True                  'Set the Tripline connections 
            ' Comparators can connect to all four triplines and start connected to all of them.
            ' The tripline assignment stays editable.
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True                                               'Set the interlock is already pending
            InterlocklistControl.pbInterlockNotMemorized = True
            ' Pending and memorized capture is on for the comparator, optical, quench, electrical
            ' and extension optical entries. It is off for the waterflow, USI, unused and direct
            ' waterflow entries.
            InterlocklistControl.pbCapturePendingInterlock = True                                           'Capture Pending Flag
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            ' Commits the staged values as one new entry. The staging properties keep their values
            ' between entries, so each block reassigns the full set before calling this. That
            ' stops settings from the previous entry carrying over.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Add the optical interlocks
        For iIndex As Integer = 9 To 16
            ' Positions 9-16 become "Optical Interlock 01".."08" (iIndex - 8). They are type 3,
            ' with a hardware disable jumper that is available and reported as armed, and no
            ' digital filter.
            InterlocklistControl.piInterlockType = 3
            InterlocklistControl.psInterlockName = "Optical Interlock " + (iIndex - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName                                            'Set the interlock TFT displayed name
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True                                                                      'Set the Interlock HW Jumper switch
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True                  'Set the Tripline connections 
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True                                               'Set the interlock is already pending
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True                                           'Capture Pending Flag
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Position 17 is a single type 3 entry with the same settings as the optical entries,
        ' differing only in its name.
        InterlocklistControl.piInterlockType = 3
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName                                            'Set the interlock TFT displayed name
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True                                                                      'Set the Interlock HW Jumper switch
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True                  'Set the Tripline connections 
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True
        InterlocklistControl.pbInterlockNotPending = True                                               'Set the interlock is already pending
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True                                           'Capture Pending Flag
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        InterlocklistControl.AddNewInterlockToAllLists()

        'Add the electrical interlocks
        InterlocklistControl.piInterlockType = 2
        ' Position 18, "Electrical Interlock 01", differs from the other electrical entries. It
        ' can connect only to triplines 1 and 2, starts connected to none, and is the only entry
        ' preset as conditionally enabled. In WriteFSP094 it becomes electrical filter enable bit
        ' 0, because it is the first type 2 entry.
        InterlocklistControl.psInterlockName = "Electrical Interlock 01"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName               'Set the interlock TFT displayed name
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True                                                 'Set the Interlock HW Jumper switch
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True   'Set the Tripline connections 
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        ' Triplines 3 and 4 are not connectable for this entry. The connected flags below are all
        ' False, so it starts with no tripline connection.
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True                      'Set the interlock is already pending
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True                  'Capture Pending Flag
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        ' This is the only entry in the table preset to conditionally enabled True. The others
        ' that support conditional enable start as False.
        InterlocklistControl.pbInterlockConditionallyEnabled = True
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        ' Positions 19-22 become "Electrical Interlock 02".."05" (iIndex - 17). They are limited
        ' to triplines 1 and 2 and start connected to both. They are electrical filter enable bits
        ' 1-4.
        For iIndex As Integer = 19 To 22
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " + (iIndex - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName            'Set the interlock TFT displayed name
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True                                              'Set the Interlock HW Jumper switch
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True                       'Set the Tripline connections 
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True               'Set the interlock is already pending
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True           'Capture Pending Flag
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Positions 23-27 continue as "Electrical Interlock 06".."10". Unlike 02-05 they can
        ' connect to all four triplines and start connected to all of them. They are electrical
        ' filter enable bits 5-9.
        For iIndex As Integer = 23 To 27
            InterlocklistControl.piInterlockType = 2
            InterlocklistControl.psInterlockName = "Electrical Interlock " + (iIndex - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName                        'Set the interlock TFT displayed name
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True                                                      'Set the Interlock HW Jumper switch
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True                                       'Set the Tripline connections 
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True                                                        'Set the interlock is already pending
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True                                                   'Capture Pending Flag
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Add the WaterFlow Interlocks to the Interlock List
        For iIndex As Integer = 28 To 29
            ' Positions 28 and 29 are the only type 4 entries, so they map to waterflow filter
            ' enable bits 0 and 1. Their tripline connection is not editable and not connectable,
            ' and pending and memorized capture is off.
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " + (iIndex - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName                                      'Set the interlock TFT displayed name
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False                                                                     'Set the Interlock HW Jumper switch
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False                                                          'Set the Tripline connections 
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True                                   'Set the interlock is already pending
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = False                              'Capture Pending Flag
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Digital filter support is on here. It pairs with the waterflow filter delay textbox
            ' and its time unit, which WriteFSP094 sends together with the waterflow enable mask.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Add USI high speed Interlock to List
        InterlocklistControl.piInterlockType = 7
        ' Position 30 is a type 7 entry. It has no jumper, no tripline connection, no capture and
        ' no digital filter.
        InterlocklistControl.psInterlockName = "USI_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName                                 'Set the interlock TFT displayed name
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False                                                                 'Set the Interlock HW Jumper switch
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False                  'Set the Tripline connections 
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True                                       'Set the interlock is already pending
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False                                  'Capture Pending Flag
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        InterlocklistControl.AddNewInterlockToAllLists()

        'Add an unused bit to the interlock list
        InterlocklistControl.piInterlockType = 0
        ' Position 31 is type 0 with its bit marked not in use. It is the only entry that also
        ' sets conditional enable support to False.
        InterlocklistControl.psInterlockName = "Unused Bit31"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName           'Set the interlock TFT displayed name
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False                                         'Set the Interlock HW Jumper switch
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False                  'Set the Tripline connections 
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True                   'Set the interlock is already pending
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = False              'Capture Pending Flag
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False
        InterlocklistControl.AddNewInterlockToAllLists()


        'Add extension optical interlocks
        For iIndex As Integer = 32 To 35 'ExternalOptoInter
            ' Positions 32-35 are "Extension Optical Interlock 01".."04". They are type 0, so
            ' WriteFSP094 assigns them no filter enable bit. Otherwise they are set up like the
            ' optical entries: bit in use, jumper armed, all four triplines connected.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " + (iIndex - 31).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName                                            'Set the interlock TFT displayed name
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True                                                                      'Set the Interlock HW Jumper switch
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True                  'Set the Tripline connections 
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True                                               'Set the interlock is already pending
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True                                           'Capture Pending Flag
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Add Direct Waterflow Interlocks
        For iIndex As Integer = 36 To 39
            InterlocklistControl.piInterlockType = 0
            ' Positions 36-39 reuse the names "WaterFlow 01".."04", so "WaterFlow 01" and "02"
            ' appear twice in the list. Only the position tells them apart. These entries are type
            ' 0 with the bit not in use, so they add no waterflow filter enable bits even though
            ' digital filter support is set.
            InterlocklistControl.psInterlockName = "WaterFlow " + (iIndex - 35).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName                                     'Set the interlock TFT displayed name
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False                                                                     'Set the Interlock HW Jumper switch
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False                          'Set the Tripline connections 
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True                                   'Set the interlock is already pending
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = False                              'Capture Pending Flag
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            InterlocklistControl.AddNewInterlockToAllLists()
        Next


        'Add the Tripline definitions to all Lists supporting and displaying Interlocked
        For iIndex As Integer = 1 To 4
            ' Only the name is set before these three Add calls. They append the choices "Tripline
            ' 1".."Tripline 4" (format "0" gives a single digit) to the PSS, main contactor and
            ' external controller lock lists, not to the full interlock table.
            InterlocklistControl.psInterlockName = "Tripline " + iIndex.ToString("0")        '"Tripline 1..4"
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next

        'Add a "Bit Set to "0" always) to Interlock Lists and FPGA readbacks
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        ' The doubled quotes produce literal quote characters, so the displayed text reads Bit set
        ' to "0" all time (always enabled). It is appended after the four tripline choices in the
        ' same three lists.
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        'Add a "Bit Set to "1" always) to Interlock Lists and FPGA readbacks
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        ' The constant "1" choice is appended last, after the constant "0" choice, in the same
        ' three lists.
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        '-----------------------------------------------------------------------------------------------------------------------------
        '                                         End: Add all valid interlocks to the list 
        '-----------------------------------------------------------------------------------------------------------------------------
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Queues the module's interlock configuration for writing in three steps: masks (FSP011),
    ''' tripline select multiplexer (FSP064) and digital filters (FSP094). Each step reads the
    ''' current state of the list control and the form's controls when the button is clicked.
    ''' </summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()                 'Send the device interlock to the FPGA
        WriteFSP064_InterlockSelectMUX()                          'Send connections between device and tripline to the FPGA
        WriteFSP094_DigitalFilterSettings()                       'Send Digital Filter settings to the FPGA
    End Sub

    ''' <summary>
    ''' Shared Leave handler for both filter delay textboxes. It finds the matching unit combobox by
    ''' name and, when the unit is us, rounds the entry to a multiple of 10. For example,
    ''' tbo_ElectricalInterlockDigitalFilterDelayValue becomes
    ''' ElectricalInterlockDigitalFilterDelayValue and then
    ''' cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit. The combobox must therefore sit
    ''' directly on the same tab page as the textbox, under exactly that name. These textboxes also
    ''' have their own Leave handlers, which range-check and reformat the text.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave, tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave

        Dim tboCallingTextbox As TextBox
        Dim sCallingTextboxName As String
        Dim sTargetComboxName As String
        Dim dValue_Text As Double
        Dim sValue_Unit As String
        Dim iTabPageNr As Integer

        ' The DirectCast relies on both handled events coming from TextBox controls.
        tboCallingTextbox = DirectCast(sender, TextBox)
        'get the name of the calling textbox without "tbo_" in front
        sCallingTextboxName = mod_Functions.mod_Functions_StringRight(tboCallingTextbox.Name, tboCallingTextbox.Name.Length - 4)
        'find the tabpage page of the calling textbox
        iTabPageNr = tabctl_FunctionalityCollection.TabPages.IndexOfKey(DirectCast(sender, TextBox).Parent.Name)

        'Build the name of the wished corresponding combobox
        sTargetComboxName = "cbo_" + sCallingTextboxName + "TimeUnit"
        'Convert value of calling textbox into double format
        If Not Double.TryParse(tboCallingTextbox.Text, dValue_Text) Then
            ' Text that doesn't parse is left unchanged here. Rounding is skipped, and only the
            ' textbox's own Leave handler deals with it.
            Exit Sub
        End If

        'Check if target is in "us" (first entry of combobox)
        If CType(tabctl_FunctionalityCollection.TabPages(iTabPageNr).Controls.Item(sTargetComboxName), ComboBox).SelectedIndex = 0 Then
            'find selected unit ( "us", "ms.. ")
            sValue_Unit = CType(tabctl_FunctionalityCollection.TabPages(iTabPageNr).Controls.Item(sTargetComboxName), ComboBox).SelectedItem.ToString
            'round value to next 10us step
            Dim dValue_rounded As Double = (Math.Round((dValue_Text / 10), 0)) * 10
            'check if rounding was necessary
            If dValue_Text Mod 10 Then
                'if yes, tell the user
                ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection." + vbNewLine + "Therefore the input value " + dValue_Text.ToString + sValue_Unit + " is rounded to " + dValue_rounded.ToString + sValue_Unit, CType(0, ShowMessage.ShowMsgImage), "Value is rounded ", "Microsoft Sans Serif", 8)
            End If
            ' The text is rewritten even when no rounding was needed. Math.Round uses
            ' round-half-to-even by default, so 123 becomes 120, 125 becomes 120 (12.5 rounds to
            ' 12), 135 becomes 140, and 12.5 becomes 10. The message is shown only when the value
            ' modulo 10 is non-zero, which the If treats as True.
            tboCallingTextbox.Text = dValue_rounded.ToString
        End If
    End Sub


#Region "FSP094: Interlock Mask Register Configuration"
    ''' <summary>
    ''' Builds the FSP094 message from two sources: the filter enable flags of the list entries and
    ''' the two filter delay textboxes. Electrical (type 2) and waterflow (type 4) entries each get
    ''' their own bit counter. A bit position counts only entries of that type in list order, not
    ''' the entry's overall position. With the table from InitInterlockListControl, positions 18-27
    ''' give electrical bits 0-9 and positions 28-29 give waterflow bits 0-1.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        Dim iElectricalBitIndex As Integer = 0
        Dim lDigitalEnable_OptoElectricalInterlocks As Long = 0
        Dim lSetValues_FilterTime_Electrical As Long = 0

        Dim iWaterflowBitIndex As Integer = 0
        Dim lDigitalEnable_WaterflowInterlocks As Long = 0
        Dim lSetValues_FilterTime_Waterflow As Long = 0

        Dim dFilterTimeSetValue As Double


        'Step 1: Read out the settings required for the digital enable mask
        For iIndex As Integer = 0 To ciNumberOfModuleInterlocks - 1
            'Load information from the interlock Lists
            InterlocklistControl.piInterlockBitIndex = iIndex
            ' Setting piInterlockBitIndex first selects which entry the read loads into the
            ' staging properties. The type and filter flag tested below come from that entry.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            If InterlocklistControl.piInterlockType = 2 Then                                        'Electrical Interlock
                ' The bit value is built from the inverse of the entry's filter enabled flag and
                ' added into the mask. The counter advances for every type 2 entry, whether or not
                ' its filter is enabled, so bit positions stay fixed.
                lDigitalEnable_OptoElectricalInterlocks = lDigitalEnable_OptoElectricalInterlocks + mod_Functions_GenerateBitValue(iElectricalBitIndex, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                iElectricalBitIndex = iElectricalBitIndex + 1
            End If

            If InterlocklistControl.piInterlockType = 4 Then                                        'Waterflow Interlock to FPGA equivalent Interlock
                lDigitalEnable_WaterflowInterlocks = lDigitalEnable_WaterflowInterlocks + mod_Functions_GenerateBitValue(iWaterflowBitIndex, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                iWaterflowBitIndex = iWaterflowBitIndex + 1
            End If
        Next

        'Step 2: Send a message to the FPGA
        'Attention FSP change for electrical interlocks:
        '   Electrical filter time is now entered in "10us" steps. To avoid working over the complete range change value in the FPGA to 655350us.
        dFilterTimeSetValue = Convert.ToDouble(tbo_ElectricalInterlockDigitalFilterDelayValue.Text)
        ' Converts the entry to 10 us counts. In us it is divided by 10, so 120 us gives 12. In ms
        ' it is multiplied by 100, so 2.5 ms gives 250. Any other index leaves the number as
        ' typed. The electrical limits of 655350 us and 655.35 ms both come out as 65535.
        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dFilterTimeSetValue = dFilterTimeSetValue / 10          'FPGA is working in 10us per Bit
        ElseIf cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dFilterTimeSetValue = dFilterTimeSetValue * 100
        End If
        ' Convert.ToInt64 rounds to the nearest whole count, with halves going to the even
        ' neighbour. For example, 0.005 ms becomes 0.5 and is sent as 0.
        lSetValues_FilterTime_Electrical = Convert.ToInt64(dFilterTimeSetValue)

        dFilterTimeSetValue = Convert.ToDouble(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text)
        ' The waterflow unit adds seconds, which are multiplied by 100000 to get 10 us counts. The
        ' limits 2621430 us, 2621.43 ms and 2.62143 s each scale to 262143.
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dFilterTimeSetValue = dFilterTimeSetValue / 10          'FPGA is working in 10us per Bit
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dFilterTimeSetValue = dFilterTimeSetValue * 100
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
            dFilterTimeSetValue = dFilterTimeSetValue * 100000
        End If
        lSetValues_FilterTime_Waterflow = Convert.ToInt64(dFilterTimeSetValue)

        ' The payload is four hex strings concatenated in a fixed order: waterflow enable mask,
        ' waterflow filter time, electrical enable mask and electrical filter time. The second
        ' argument of each conversion is 3, 5, 4 and 4. The message is addressed with the USI and
        ' module numbers in strctModulePosition and only placed in the USB send buffer here.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_InputFilterDelay", mod_Convert_LongToHexString(lDigitalEnable_WaterflowInterlocks, 3) + mod_Convert_LongToHexString(lSetValues_FilterTime_Waterflow, 5) + _
                                          mod_Convert_LongToHexString(lDigitalEnable_OptoElectricalInterlocks, 4) + mod_Convert_LongToHexString(lSetValues_FilterTime_Electrical, 4))
    End Sub
#End Region


    ''' <summary>
    ''' Range-checks and reformats the electrical filter delay for the unit currently selected. The
    ''' returned text replaces the textbox content. The bounds are 0 up to 655350 us with no
    ''' decimals, or 655.35 ms with two decimals. Both limits equal 65535 counts once WriteFSP094
    ''' scales them.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        Dim dUpperLimit As Double = 655350
        Dim sUnit As String = "us"
        Dim sFormat As String = "0"
        Dim sTextboxName As String

        ' The check is skipped until the form has finished loading. This covers calls made while
        ' controls are still being set up, such as the unit combobox handler firing when its index
        ' is first set.
        If Not bFormCompletelyLoaded Then
            Exit Sub
        End If

        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then           'ms setting selected
            dUpperLimit = 655.35
            sUnit = "ms"
            sFormat = "0.00"
        End If

        ' The "tbo_" prefix (four characters) is removed, so the name in the message and the last
        ' argument reads ElectricalInterlockDigitalFilterDelayValue.
        sTextboxName = mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)
        tbo_ElectricalInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, dUpperLimit, 0, "The """ & sTextboxName & """ must not", sUnit, sFormat, sTextboxName, False)
    End Sub

    ''' <summary>
    ''' Same check for the waterflow filter delay, with three units. The limits are 2621430 us
    ''' (format "0"), 2621.43 ms (format "0.00") and 2.62143 s (format "0.00000"), all equal to
    ''' 262143 counts of 10 us after scaling in WriteFSP094.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave
        Dim dUpperLimit As Double = 2621430
        Dim sUnit As String = "us"
        Dim sFormat As String = "0"
        Dim sTextboxName As String

        If Not bFormCompletelyLoaded Then
            Exit Sub
        End If
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then         'ms setting selected
            dUpperLimit = 2621.43
            sUnit = "ms"
            sFormat = "0.00"
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then     's setting selected
            dUpperLimit = 2.62143
            sUnit = "s"
            sFormat = "0.00000"
        End If

        sTextboxName = mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)
        tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, dUpperLimit, 0, "The """ & sTextboxName & """ must not", sUnit, sFormat, sTextboxName, False)
    End Sub

    ''' <summary>
    ''' When the electrical time unit changes, the current number is checked again against the new
    ''' unit's limit, without being converted. For example, 1000 entered as us becomes 1000 ms,
    ''' which is above the 655.35 ms limit.
    ''' </summary>
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, System.EventArgs.Empty)
    End Sub

End Class
End Namespace
