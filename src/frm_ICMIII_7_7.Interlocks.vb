Option Explicit On
Option Strict On

Imports System
Imports System.Windows.Forms

Imports ACU_Controls

Imports ShowMessage
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Structs

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks              ' All lists of currently pending and memorized interlocks
    Implements Iplst_AllInterlockTexts                                     ' All lists with all interlock names
    Implements IpsModuleName                                               ' Interface for a module name
    Implements ISendModuleConfiguration                                    ' Interface for the sending of the module configuration
    Implements Ichk_AddConfigurationToParameters                           ' Interface request from the parameters
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized

    ''' <summary>
    ''' Fills the interlock control with one entry per bit, from bit 0 to bit 39, and then builds
    ''' the select lists for PSS, main contactor and external controller locks. Every
    ''' AddNewInterlockToAllLists call appends the next bit, so the order of the blocks below fixes
    ''' the bit index of each entry.
    ''' </summary>
    Private Sub InitInterlockListControl()
        Dim iElectricalInterlockNr As Integer
        Dim iComparatorNr As Integer = 1

        ' Initialisation of the interlocklist control
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True                               ' combobox column for "PSS select" is visible
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True            ' combobox column for "External controller lock select" is visible
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False             ' combobox column for "Module controller lock select" is not visible
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True                     ' combobox column for "Main contactor control select" is visible
        InterlocklistControl.pbThisModuleHasDigitalFilters = True                               ' this module has digital filters
        ' Matches the four trip line flags set on every entry and the four "Tripline" entries
        ' added at the end.
        InterlocklistControl.piMaxNumberOfTripLines = 4                                         ' 4 trip line available
        ' The new interlock model is active, and its check box is hidden, so it cannot be switched
        ' off on this form.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False                            ' New interlock model not visible
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True                             ' New interlock model is active


        ' Bit00 ... Bit08: "comparator interlocks", Comparator with adjustable threshold
        For iElectricalInterlockNr = 0 To 8                                                     ' 9 interlocks
            InterlocklistControl.piInterlockType = 1

            ' Even bits are positive comparators and odd bits are negative. Bits 0 and 1 are both
            ' named 01, bits 2 and 3 are named 02, and so on. Bit 8 is left as "Comparator pos.
            ' 05" with no negative partner.
            If (iElectricalInterlockNr Mod 2) = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.psInterlockName = "Comparator pos. " & iComparatorNr.ToString("00")
                ' The default thresholds are +10.0 and -10.0, matching the sign set in
                ' pbInterlockComparatorValuePositive.
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.0
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.psInterlockName = "Comparator neg. " & iComparatorNr.ToString("00")
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10.0
                ' The number only goes up after the negative half of a pair, so both halves share
                ' it.
                iComparatorNr = iComparatorNr + 1
            End If

            ' Copies the name, so it must come after psInterlockName has been set for this entry.
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

            InterlocklistControl.pbInterlockBitIsInUse = True                                    ' Bit is in use
            InterlocklistControl.pbHWDisableJumperAvailable = False                             ' Hardware disable can not be enabled
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False                     ' No hardware disable jumper 
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False                  ' No hardware disable jumper inserted
            ' Only the comparator bits get a non-zero input filter, with R = 10.0 and C = 1. Every
            ' other bit below uses 0 and 0.
            InterlocklistControl.pdInterlockFilterRValue = 10.0                                 ' Comparator input filter for interlocks
            InterlocklistControl.pdInterlockFilterCValue = 1
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True               ' Interlocks trip line assignment is editable
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True                     ' Connection to trip line 1 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True                     ' Connection to trip line 2 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True                     ' Connection to trip line 3 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True                     ' Connection to trip line 4 is possible
            InterlocklistControl.pbInterlockConnectedToTripline1 = True                         ' The interlock is also connected to trip line 1
            InterlocklistControl.pbInterlockConnectedToTripline2 = True                         ' The interlock is also connected to trip line 2
            InterlocklistControl.pbInterlockConnectedToTripline3 = True                         ' The interlock is also connected to trip line 3
            InterlocklistControl.pbInterlockConnectedToTripline4 = True                         ' The interlock is also connected to trip line 4
            InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
            InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
            InterlocklistControl.pbCapturePendingInterlock = True                               ' Pending flag is visible an changeable
            InterlocklistControl.pbCaptureMemorizedInterlock = True                             ' Memorized flag is visible an captures/resets the pending flag
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
            InterlocklistControl.pbInterlockConditionallyEnabled = False                        ' Interlock IS NOT conditionally enabled (most command are locked)
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False                       ' Interlock does not have a digital filter

            ' This call appends the entry at the next bit index, so the order of these blocks must
            ' stay as it is. Each block sets every property again before its call, so no entry
            ' depends on values left on the control by the entry before it.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bit09 ... Bit16: "optical interlocks"
        For iElectricalInterlockNr = 9 To 16                                                     ' 8 interlocks
            InterlocklistControl.piInterlockType = 3
            ' Bit 9 is named "Optical Interlock 01" and bit 16 is named "Optical Interlock 08".
            InterlocklistControl.psInterlockName = "Optical Interlock " & (iElectricalInterlockNr - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                                    ' Bit is in use
            InterlocklistControl.pbHWDisableJumperAvailable = True                              ' Hardware disable jumper is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True                      ' A set jumper arms the interlock
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True                   ' The jumper is inserted
            InterlocklistControl.pdInterlockFilterRValue = 0                                    ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                     ' Comparator interlock threshold for this interlock
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True               ' Interlocks trip line assignment is editable
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True                     ' Connection to trip line 1 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True                     ' Connection to trip line 2 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True                     ' Connection to trip line 3 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True                     ' Connection to trip line 4 is possible
            InterlocklistControl.pbInterlockConnectedToTripline1 = True                         ' The interlock is also connected to trip line 1
            InterlocklistControl.pbInterlockConnectedToTripline2 = True                         ' The interlock is also connected to trip line 2
            InterlocklistControl.pbInterlockConnectedToTripline3 = True                         ' The interlock is also connected to trip line 3
            InterlocklistControl.pbInterlockConnectedToTripline4 = True                         ' The interlock is also connected to trip line 4
            InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
            InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
            InterlocklistControl.pbCapturePendingInterlock = True                               ' Pending flag is visible an changeable
            InterlocklistControl.pbCaptureMemorizedInterlock = True                             ' Memorized flag is visible an captures/resets the pending flag
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
            InterlocklistControl.pbInterlockConditionallyEnabled = False                        ' Interlock IS NOT conditionally enabled (most command are locked)
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False                       ' Interlock does not have a digital filter
            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        ' Bit17: "quench detection" is an "optical" interlock (HW-wise)
        InterlocklistControl.piInterlockType = 3
        ' Uses optical type 3 and the same jumper and trip line settings as bits 9 to 16, but has
        ' its own name.
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                                    ' Bit is in use
        InterlocklistControl.pbHWDisableJumperAvailable = True                              ' Hardware disable jumper is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True                      ' A set jumper arms the interlock
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True                   ' The jumper is inserted
        InterlocklistControl.pdInterlockFilterRValue = 0                                    ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                     ' Comparator interlock threshold for this interlock
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True               ' Interlocks trip line assignment is editable
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True                     ' Connection to trip line 1 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True                     ' Connection to trip line 2 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True                     ' Connection to trip line 3 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True                     ' Connection to trip line 4 is possible
        InterlocklistControl.pbInterlockConnectedToTripline1 = True                         ' The interlock is also connected to trip line 1
        InterlocklistControl.pbInterlockConnectedToTripline2 = True                         ' The interlock is also connected to trip line 2
        InterlocklistControl.pbInterlockConnectedToTripline3 = True                         ' The interlock is also connected to trip line 3
        InterlocklistControl.pbInterlockConnectedToTripline4 = True                         ' The interlock is also connected to trip line 4
        InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
        InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
        InterlocklistControl.pbCapturePendingInterlock = True                               ' Pending flag is visible an changeable
        InterlocklistControl.pbCaptureMemorizedInterlock = True                             ' Memorized flag is visible an captures/resets the pending flag
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
        InterlocklistControl.pbInterlockConditionallyEnabled = False                        ' Interlock IS NOT conditionally enabled (most command are locked)
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False                       ' Interlock does not have a digital filter
        InterlocklistControl.AddNewInterlockToAllLists()

        ' Bit18: "electrical" interlock
        InterlocklistControl.piInterlockType = 2                                            ' Interlock type
        InterlocklistControl.psInterlockName = "Electrical Interlock 01"                      ' Interlock name
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True                              ' Hardware disable jumper is available
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True                      ' A set jumper arms the interlock
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True                   ' The jumper is inserted
        InterlocklistControl.pdInterlockFilterRValue = 0.0                                  ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
        InterlocklistControl.pdInterlockFilterCValue = 0.0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                     ' Comparator interlock threshold for this interlock
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True               ' Interlocks trip line assignment is editable
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True                     ' Connection to trip line 1 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True                     ' Connection to trip line 2 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False                     ' No connection to trip line 3 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False                     ' No connection to trip line 4 is possible
        InterlocklistControl.pbInterlockConnectedToTripline1 = False                        ' The interlock is also not connected to trip line 1
        InterlocklistControl.pbInterlockConnectedToTripline2 = False                        ' The interlock is also not connected to trip line 2
        InterlocklistControl.pbInterlockConnectedToTripline3 = False                         ' The interlock is also not connected to trip line 3
        InterlocklistControl.pbInterlockConnectedToTripline4 = False                         ' The interlock is also not connected to trip line 4
        InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
        InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
        InterlocklistControl.pbCapturePendingInterlock = True                               ' Pending flag is visible an changeable
        InterlocklistControl.pbCaptureMemorizedInterlock = True                             ' Memorized flag is visible an captures/resets the pending flag
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
        InterlocklistControl.pbInterlockConditionallyEnabled = True                         ' Interlock is conditionally enabled
        ' Bit 18 is the first type 2 entry, so its filter state goes to position 0 of the
        ' electrical filter mask in FSP094.
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True                        ' Interlock has a digital filter       
        InterlocklistControl.AddNewInterlockToAllLists()

        ' Bit19 ... 22: electrical interlocks
        For iElectricalInterlockNr = 19 To 22
            InterlocklistControl.piInterlockType = 2                                            ' Interlock type
            ' Bits 19 to 22 are named "Electrical Interlock 02" to "05", continuing from bit 18,
            ' which is 01.
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iElectricalInterlockNr - 17).ToString("00")          ' Interlock name
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                                    ' Bit is in use
            InterlocklistControl.pbHWDisableJumperAvailable = True                              ' Hardware disable jumper is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True                      ' A set jumper arms the interlock
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True                   ' The jumper is inserted
            InterlocklistControl.pdInterlockFilterRValue = 0.0                                  ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
            InterlocklistControl.pdInterlockFilterCValue = 0.0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                     ' Comparator interlock threshold for this interlock
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True               ' Interlocks trip line assignment is editable
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True                     ' Connection to trip line 1 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True                     ' Connection to trip line 2 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False                     ' No connection to trip line 3 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False                     ' No connection to trip line 4 is possible
            InterlocklistControl.pbInterlockConnectedToTripline1 = True                         ' The interlock is also connected to trip line 1
            InterlocklistControl.pbInterlockConnectedToTripline2 = True                         ' The interlock is also connected to trip line 2
            InterlocklistControl.pbInterlockConnectedToTripline3 = False                         ' The interlock is also not connected to trip line 3
            InterlocklistControl.pbInterlockConnectedToTripline4 = False                         ' The interlock is also not connected to trip line 4
            InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
            InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
            InterlocklistControl.pbCapturePendingInterlock = True                               ' Pending flag is visible an changeable
            InterlocklistControl.pbCaptureMemorizedInterlock = True                             ' Memorized flag is visible an captures/resets the pending flag
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
            InterlocklistControl.pbInterlockConditionallyEnabled = False                        ' Interlock IS NOT conditionally enabled (most command are locked)
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True                        ' Interlock has a digital filter       
            InterlocklistControl.AddNewInterlockToAllLists()
        Next


        ' Bit23 ... 27: electrical interlocks
        For iElectricalInterlockNr = 23 To 27
            InterlocklistControl.piInterlockType = 2                                            ' Interlock type
            ' Bits 23 to 27 are named "Electrical Interlock 06" to "10". Unlike bits 18 to 22,
            ' they can use all four trip lines.
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (iElectricalInterlockNr - 17).ToString("00")          ' Interlock name
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                                    ' Bit is in use
            InterlocklistControl.pbHWDisableJumperAvailable = True                              ' Hardware disable jumper is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True                      ' A set jumper arms the interlock
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True                   ' The jumper is inserted
            InterlocklistControl.pdInterlockFilterRValue = 0.0                                  ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
            InterlocklistControl.pdInterlockFilterCValue = 0.0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                     ' Comparator interlock threshold for this interlock
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True               ' Interlocks trip line assignment is editable
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True                     ' Connection to trip line 1 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True                     ' Connection to trip line 2 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True                     ' Connection to trip line 3 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True                     ' Connection to trip line 4 is possible
            InterlocklistControl.pbInterlockConnectedToTripline1 = True                         ' The interlock is also connected to trip line 1
            InterlocklistControl.pbInterlockConnectedToTripline2 = True                         ' The interlock is also connected to trip line 2
            InterlocklistControl.pbInterlockConnectedToTripline3 = True                         ' The interlock is also connected to trip line 3
            InterlocklistControl.pbInterlockConnectedToTripline4 = True                         ' The interlock is also connected to trip line 4
            InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
            InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
            InterlocklistControl.pbCapturePendingInterlock = True                               ' Pending flag is visible an changeable
            InterlocklistControl.pbCaptureMemorizedInterlock = True                             ' Memorized flag is visible an captures/resets the pending flag
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
            InterlocklistControl.pbInterlockConditionallyEnabled = False                        ' Interlock IS NOT conditionally enabled (most command are locked)
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True                        ' Interlock has a digital filter       
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bit28, Bit29: "water flow interlocks", these interlocks cannot be flagged as "pending"
        For iElectricalInterlockNr = 28 To 29
            ' Type 4 is what WriteFSP094_DigitalFilterSettings uses to pick the water flow filter
            ' bits. Bits 28 and 29 get positions 0 and 1 in that mask.
            InterlocklistControl.piInterlockType = 4
            InterlocklistControl.psInterlockName = "WaterFlow " & (iElectricalInterlockNr - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                                   ' Bit is in use
            InterlocklistControl.pbHWDisableJumperAvailable = False                             ' Hardware disable can not be enabled
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False                     ' No hardware disable jumper 
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False                  ' No hardware disable jumper inserted
            InterlocklistControl.pdInterlockFilterRValue = 0                                    ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                     ' Comparator interlock threshold for this interlock
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False              ' Interlocks trip line assignment is not editable
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False                    ' No connection to trip line 1 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False                    ' No connection to trip line 2 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False                    ' No connection to trip line 3 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False                    ' No connection to trip line 4 is possible
            InterlocklistControl.pbInterlockConnectedToTripline1 = False                        ' The interlock is also not connected to trip line 1
            InterlocklistControl.pbInterlockConnectedToTripline2 = False                        ' The interlock is also not connected to trip line 2
            InterlocklistControl.pbInterlockConnectedToTripline3 = False                        ' The interlock is also not connected to trip line 3
            InterlocklistControl.pbInterlockConnectedToTripline4 = False                        ' The interlock is also not connected to trip line 4
            InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
            InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
            ' Pending and memorized capture are both off for the water flow bits. They also have
            ' no trip line and no jumper.
            InterlocklistControl.pbCapturePendingInterlock = False                              ' Pending flag is not visible an changeable
            InterlocklistControl.pbCaptureMemorizedInterlock = False                            ' Memorized flag is not visible an captures/resets the pending flag
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
            InterlocklistControl.pbInterlockConditionallyEnabled = False                        ' Interlock IS NOT conditionally enabled (most command are locked)
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True                        ' Interlock has a digital filter
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bit30: Highspeed
        InterlocklistControl.piInterlockType = 7
        ' Bit 30 is the only entry with type 7. It has no trip line, no capture and no digital
        ' filter.
        InterlocklistControl.psInterlockName = "USI_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True                                       ' Bit is in use
        InterlocklistControl.pbHWDisableJumperAvailable = False                                 ' Hardware disable can not be enabled
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False                         ' No hardware disable jumper 
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False                      ' No hardware disable jumper inserted
        InterlocklistControl.pdInterlockFilterRValue = 0                                        ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                         ' Comparator interlock threshold for this interlock
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False                  ' Interlocks trip line assignment is not editable
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False                         ' No connection to trip line 1 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False                         ' No connection to trip line 2 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False                         ' No connection to trip line 3 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False                         ' No connection to trip line 4 is possible
        InterlocklistControl.pbInterlockConnectedToTripline1 = False                            ' The interlock is also not connected to trip line 1
        InterlocklistControl.pbInterlockConnectedToTripline2 = False                            ' The interlock is also not connected to trip line 2
        InterlocklistControl.pbInterlockConnectedToTripline3 = False                            ' The interlock is also not connected to trip line 3
        InterlocklistControl.pbInterlockConnectedToTripline4 = False                            ' The interlock is also not connected to trip line 4
        InterlocklistControl.pbInterlockNotPending = True                                       ' Pending flag interlock is not pending    
        InterlocklistControl.pbInterlockNotMemorized = True                                     ' Memorized flag interlock is not memorized
        InterlocklistControl.pbCapturePendingInterlock = False                                  ' Pending flag is not visible an changeable
        InterlocklistControl.pbCaptureMemorizedInterlock = False                                ' Memorized flag is not visible an captures/resets the pending flag
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True                         ' Conditional enable is available
        InterlocklistControl.pbInterlockConditionallyEnabled = False                            ' Interlock IS NOT conditionally enabled (most command are locked)
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False                    ' Interlock does not have a digital filter
        InterlocklistControl.AddNewInterlockToAllLists()

        ' All "unused" interlocks must be registered in the list of all interlocks too, because this function has no evaluation about the bit "keeps always 0" or 1
        InterlocklistControl.piInterlockType = 0                                                ' Interlock type
        ' Bit 31 gets an entry even though it is unused, so that the next entry lands on bit 32.
        ' Without it, the extension optical interlocks and the later bits would each move down by
        ' one, and the 0 To 39 loop in WriteFSP094_DigitalFilterSettings would read the wrong
        ' entries.
        InterlocklistControl.psInterlockName = "Unused Bit31"                                  ' Interlock name
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False                                      ' Bit is NOT in use, flag will not be taken into account
        InterlocklistControl.pbHWDisableJumperAvailable = False                                 ' Hardware disable can not be enabled
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False                         ' No hardware disable jumper 
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False                      ' No hardware disable jumper inserted
        InterlocklistControl.pdInterlockFilterRValue = 0                  ' Comparator input filter for interlocks is for all interlock bits missing fr the MKIII type of power supply
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                         ' Comparator interlock threshold for this interlock
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False                  ' Interlocks trip line assignment is not editable
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False                        ' No connection to trip line 1 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False                        ' No connection to trip line 2 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False                        ' No connection to trip line 3 is possible
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False                        ' No connection to trip line 4 is possible
        InterlocklistControl.pbInterlockConnectedToTripline1 = False                            ' The interlock is also not connected to trip line 1
        InterlocklistControl.pbInterlockConnectedToTripline2 = False                            ' The interlock is also not connected to trip line 2
        InterlocklistControl.pbInterlockConnectedToTripline3 = False                            ' The interlock is also not connected to trip line 3
        InterlocklistControl.pbInterlockConnectedToTripline4 = False                            ' The interlock is also not connected to trip line 4
        InterlocklistControl.pbInterlockNotPending = True                                       ' Pending flag interlock is not pending    
        InterlocklistControl.pbInterlockNotMemorized = True                                     ' Memorized flag interlock is not memorized
        InterlocklistControl.pbCapturePendingInterlock = False                                  ' Pending flag is not visible an changeable
        InterlocklistControl.pbCaptureMemorizedInterlock = False                                ' Memorized flag is not visible an captures/resets the pending flag
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False                        ' Conditional enable is not available
        InterlocklistControl.pbInterlockConditionallyEnabled = False                            ' Interlock IS NOT conditionally enabled (most command are locked)
        InterlocklistControl.pbInterlockSupportsDigitalFilter = False                       ' Interlock does not have a digital filter
        InterlocklistControl.AddNewInterlockToAllLists()

        For iElectricalInterlockNr = 32 To 35
            ' Type 0 keeps these bits out of both FSP094 filter masks, even though the bit is
            ' marked in use and can use all four trip lines.
            InterlocklistControl.piInterlockType = 0                                            ' Interlock type
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (iElectricalInterlockNr - 31).ToString("00")                                   ' Interlock name
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True                                   ' Bit is not always 0 but the function is not active
            InterlocklistControl.pbHWDisableJumperAvailable = True                             ' Hardware disable jumper is available
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True                     ' A set jumper arms the interlock
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True                  ' The jumper is inserted
            InterlocklistControl.pdInterlockFilterRValue = 0            ' Comparator input filter for interlocks is for all interlock bits missing fr the MKIII type of power supply
            InterlocklistControl.pdInterlockFilterCValue = 0            ' Comparator input filter for interlocks is for all interlock bits missing fr the MKIII type of power supply
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                    ' Comparator interlock threshold for this interlock
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True               ' Interlocks trip line assignment is editable
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True                     ' Connection to trip line 1 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True                     ' Connection to trip line 2 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True                     ' Connection to trip line 3 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True                     ' Connection to trip line 4 is possible
            InterlocklistControl.pbInterlockConnectedToTripline1 = True                         ' The interlock is also connected to trip line 1
            InterlocklistControl.pbInterlockConnectedToTripline2 = True                         ' The interlock is also connected to trip line 2
            InterlocklistControl.pbInterlockConnectedToTripline3 = True                         ' The interlock is also connected to trip line 3
            InterlocklistControl.pbInterlockConnectedToTripline4 = True                         ' The interlock is also connected to trip line 4
            InterlocklistControl.pbInterlockNotPending = True                                   ' Pending flag interlock is not pending    
            InterlocklistControl.pbInterlockNotMemorized = True                                 ' Memorized flag interlock is not memorized
            InterlocklistControl.pbCapturePendingInterlock = True                               ' Pending flag is visible an changeable
            InterlocklistControl.pbCaptureMemorizedInterlock = True                             ' Memorized flag is visible an captures/resets the pending flag
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True                     ' Conditional enable is available
            InterlocklistControl.pbInterlockConditionallyEnabled = False                        ' Interlock IS NOT conditionally enabled (most command are locked)
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False                       ' Interlock does not have a digital filter
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bit36 ... Bit39: unused water flow interlocks
        For iElectricalInterlockNr = 36 To 39
            ' Type 0 keeps these bits out of the water flow filter mask, so setting
            ' pbInterlockSupportsDigitalFilter below has no effect on FSP094. "WaterFlow 01" to
            ' "04" here repeats the names "WaterFlow 01" and "02" used for bits 28 and 29.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "WaterFlow " & (iElectricalInterlockNr - 35).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False                                      ' Bit is not in use
            InterlocklistControl.pbHWDisableJumperAvailable = False                                 ' Hardware disable can not be enabled
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False                         ' No hardware disable jumper 
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False                      ' No hardware disable jumper inserted
            InterlocklistControl.pdInterlockFilterRValue = 0                                        ' Comparator input filter for interlocks is for all interlock bits 0Ohm*0nF
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0                         ' Comparator interlock threshold for this interlock
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0                                        ' Interlocks Comparator filter module is the MCU
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False                  ' Interlocks trip line assignment is not editable
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False                         ' No connection to trip line 1 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False                         ' No connection to trip line 2 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False                         ' No connection to trip line 3 is possible
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False                         ' No connection to trip line 4 is possible
            InterlocklistControl.pbInterlockConnectedToTripline1 = False                            ' The interlock is also not connected to trip line 1
            InterlocklistControl.pbInterlockConnectedToTripline2 = False                            ' The interlock is also not connected to trip line 2
            InterlocklistControl.pbInterlockConnectedToTripline3 = False                            ' The interlock is also not connected to trip line 3
            InterlocklistControl.pbInterlockConnectedToTripline4 = False                            ' The interlock is also not connected to trip line 4
            InterlocklistControl.pbInterlockNotPending = True                                      ' Pending flag interlock is not pending    
            InterlocklistControl.pbInterlockNotMemorized = True                                    ' Memorized flag interlock is not memorized
            InterlocklistControl.pbCapturePendingInterlock = False                                 ' Pending flag is not visible an changeable
            InterlocklistControl.pbCaptureMemorizedInterlock = False                               ' Memorized flag is not visible an captures/resets the pending flag
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True                        ' this interlock can be conditionally enabled
            InterlocklistControl.pbInterlockConditionallyEnabled = False                           ' Interlock IS NOT conditionally enabled (most command are locked)
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True                       ' Interlock has a digital filter
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Now add the trip lines to the interlock lists
        For iElectricalInterlockNr = 1 To 4
            ' Adds only to the three select lists and not to the interlock list. The trip lines
            ' are added first, so in each select list they come before the two constant entries.
            InterlocklistControl.psInterlockName = "Tripline " & iElectricalInterlockNr.ToString("0")
            ' The next three lists are used for the PSS, the main contactor und the external controller locks. Perhaps this will change in the future
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next

        ' Add alway 0 and alway 1 to the select lists for PSS, main contactor and external controller locks
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"            ' Interlock name
        ' The always-0 and always-1 entries are added after the four trip lines. Changing this
        ' order changes where they sit in all three select lists.
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"           ' Interlock name
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Finally display the electrical interlock for the optical extension module
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes the interlock masks, the select MUX and the digital filter settings, in that order.
    ''' The filter write reads the delay text boxes again, so they must hold numbers when the button
    ''' is clicked.
    ''' </summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()

        WriteFSP064_InterlockSelectMUX()

        WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Handles Leave for both delay text boxes. When the unit is us, the value is rounded to a
    ''' multiple of 10 us, because the counter in FSP094 counts in 10 us steps. The range checks are
    ''' in separate handlers for the same events.
    ''' </summary>
    Private Sub tbo_xxxDigitalFilterDelayValue_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave, tbo_ElectricalInterlockDigitalFilterDelayValue.Leave
        ' Handles only the two text boxes listed above, so sender is always a TextBox.
        Dim tboCalledTBO As TextBox = DirectCast(sender, TextBox)
        Dim sCalledTBOPrefix As String
        Dim iSelectedIndex As Integer
        Dim sComboBoxName As String
        Dim dValue As Double
        Dim dRoundedValue As Double
        Dim sTimeUnit As String

        ' Extract the control pre- and suffix
        sCalledTBOPrefix = mod_Functions_StringRight(tboCalledTBO.Name, tboCalledTBO.Name.Length - 4)
        ' The text box must sit directly on a page of tabctl_FunctionalityCollection whose key
        ' equals the parent's Name, with its time unit combo box on the same page.
        iSelectedIndex = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey(DirectCast(sender, TextBox).Parent.Name)
        ' Dropping the four-character "tbo_" prefix gives, for example,
        ' "WaterFlowInterlockDigitalFilterDelayValue". That in turn gives the name
        ' "cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit", so the text box and combo box
        ' names must stay in step.
        sComboBoxName = "cbo_" & sCalledTBOPrefix & "TimeUnit"
        ' Empty or non-numeric text is left to the range check handler for the same event.
        If Not Double.TryParse(tboCalledTBO.Text, dValue) Then
            Exit Sub
        End If

        ' Unit index 0 is us in both combo boxes. In ms or s no rounding is applied here, and the
        ' conversion in FSP094 rounds the value instead.
        If DirectCast(Me.tabctl_FunctionalityCollection.TabPages.Item(iSelectedIndex).Controls.Item(sComboBoxName), ComboBox).SelectedIndex = 0 Then
            ' The selected unit text is only used in the message. Math.Round rounds to the nearest
            ' even value, so 34 gives 30, 36 gives 40, 15 gives 20 and 25 gives 20. The text is
            ' overwritten even when no message was shown.
            sTimeUnit = DirectCast(Me.tabctl_FunctionalityCollection.TabPages.Item(iSelectedIndex).Controls.Item(sComboBoxName), ComboBox).SelectedItem.ToString
            ' Only values that are multiples of 10 are allowed.
            dRoundedValue = Math.Round(dValue / 10.0#, 0) * 10.0#

            ' Was the inital number no multiple of 10, then display a warning and automatically round it
            If Convert.ToBoolean(dValue Mod 10.0#) Then
                ' Prompt an info if the value must be overwritten due to just allowed multiples of 10
                ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection." & vbCrLf & "Therefore the input value " & dValue.ToString & sTimeUnit & " is rounded to " & dRoundedValue.ToString & sTimeUnit, ShowMessage.ShowMsgImage.zErrorExclamation, "Value is rounded ", "Microsoft Sans Serif", 8)
            End If

            ' Overwrite the value
            tboCalledTBO.Text = dRoundedValue.ToString

        End If

    End Sub

    ''' <summary>
    ''' Builds and sends FSP094. The fields are, in this order: the water flow filter mask (3 hex
    ''' digits), the water flow delay (5), the electrical filter mask (4) and the electrical delay
    ''' (4), which gives 16 hex digits. The largest values are 3, 3FFFF, 3FF and FFFF hex, so every
    ''' field fits its width.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        Dim iElectricalInterlockIteration As Integer
        Dim lCounterBitActivationMask As Long
        Dim lCounterDelayMask As Long
        Dim iDigitalFilterIteration As Integer
        Dim lWaterFlowBitActivationMask As Long
        Dim lWaterFlowCounterDelayMask As Long
        Dim iWaterflowBitIteration As Integer
        Dim dValueInMicroseconds As Double

        ' The masks and position counters start at 0 on every call. The result therefore depends
        ' only on the list contents at the time of the write and not on earlier writes.
        lCounterBitActivationMask = 0
        lCounterDelayMask = 0
        iDigitalFilterIteration = 0

        lWaterFlowBitActivationMask = 0
        lWaterFlowCounterDelayMask = 0
        iWaterflowBitIteration = 0

        ' Reads back the 40 entries added in InitInterlockListControl (9 + 8 + 1 + 1 + 4 + 5 + 2 +
        ' 1 + 1 + 4 + 4 = 40). If bits are added or removed there, this upper bound must change
        ' with them.
        For iElectricalInterlockIteration = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = iElectricalInterlockIteration
            ' piInterlockBitIndex has to be set before this read. The read then fills the control
            ' properties for that bit, and the type and filter checks below use those properties.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            If InterlocklistControl.piInterlockType = 2 Then
                ' Create the value string with the configuration
                lCounterBitActivationMask = lCounterBitActivationMask + mod_Functions_GenerateBitValue(iDigitalFilterIteration, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                ' The mask position is a running count of type 2 entries, not the bit index. Only
                ' bits 18 to 27 have type 2, so bit 18 goes to position 0 and bit 27 to position
                ' 9, which gives a 10-bit mask.
                iDigitalFilterIteration = iDigitalFilterIteration + 1
            End If

            If InterlocklistControl.piInterlockType = 4 Then
                ' Create the value string with the configuration
                lWaterFlowBitActivationMask = lWaterFlowBitActivationMask + mod_Functions_GenerateBitValue(iWaterflowBitIteration, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
                ' Only bits 28 and 29 have type 4, so they go to positions 0 and 1. Bits 36 to 39
                ' have type 0 and never enter this mask, even though their digital filter flag is
                ' set.
                iWaterflowBitIteration = iWaterflowBitIteration + 1
            End If
        Next

        ' Read the value for the global counter
        dValueInMicroseconds = Convert.ToDouble(tbo_ElectricalInterlockDigitalFilterDelayValue.Text)
        If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            ' Converts microseconds into the 10 us steps of the counter. For example, 250 us gives
            ' 25, and the maximum of 655350 us gives 65535 (FFFF hex), which fits the 4 hex digits
            ' used below.
            dValueInMicroseconds = dValueInMicroseconds / 10.0#
        ElseIf cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            ' Milliseconds are converted to 10 us steps by multiplying by 100. For example, 1.5 ms
            ' gives 150, and the maximum of 655.35 ms gives 65535.
            dValueInMicroseconds = dValueInMicroseconds * 100.0#
        End If
        ' Convert.ToInt64 rounds to the nearest whole number and does not truncate. A product such
        ' as 655.35 * 100 that ends up just below 65535 in floating point still gives 65535.
        lCounterDelayMask = Convert.ToInt64(dValueInMicroseconds)

        ' Read the value for the global counter
        dValueInMicroseconds = Convert.ToDouble(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text)
        If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0 Then
            dValueInMicroseconds = dValueInMicroseconds / 10.0#
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
            dValueInMicroseconds = dValueInMicroseconds * 100.0#
        ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
            ' Seconds are converted to 10 us steps by multiplying by 100000. For example, the
            ' maximum of 2.62143 s gives 262143 (3FFFF hex), which fits the 5 hex digits used
            ' below. Unit index 0 (us) divides by 10 and index 1 (ms) multiplies by 100, the same
            ' as for the electrical counter.
            dValueInMicroseconds = dValueInMicroseconds * 100000.0#
        End If
        ' The two unit conversions above must match the limits used in the Leave handlers.
        ' Otherwise a value that passed the range check could produce a counter too large for its
        ' hex field.
        lWaterFlowCounterDelayMask = Convert.ToInt64(dValueInMicroseconds)

        ' Write string into the module RAM
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                    strctModulePosition.iUSINr, _
                                    strctModulePosition.iModuleNr, _
                                    "FSP094_InputFilterDelay", _
                                                                   mod_Convert_LongToHexString(lWaterFlowBitActivationMask, 3) & _
                                                                   mod_Convert_LongToHexString(lWaterFlowCounterDelayMask, 5) & _
                                                                   mod_Convert_LongToHexString(lCounterBitActivationMask, 4) & _
                                                                   mod_Convert_LongToHexString(lCounterDelayMask, 4))


    End Sub

    ''' <summary>
    ''' Checks the electrical delay against 0 up to 655350 us, or 655.35 ms. Both limits equal 65535
    ''' steps of 10 us, the largest value of the 4-digit hex field in FSP094.
    ''' </summary>
    Private Sub tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ElectricalInterlockDigitalFilterDelayValue.Leave

        ' This event will also be called before PowerOn and then we can assume that 0 is the best start data
        ' But do not record any content for later usage.
        ' Only if the form has been completely loaded and active the value may be recorded
        If bFormCompletelyLoaded = True Then
            ' Reading time values are not the value itself but the "time rounded to the next lower multiple of 10*US"
            Dim dMax As Double = 655350.0
            Dim sUnit As String = "us"
            Dim sFormat As String = "0"
            Dim sName As String

            ' Check which of the two values is selected
            If cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                ' 655.35 ms is 655350 us, which is the same limit as for us, shown with two
                ' decimals so it keeps 10 us resolution.
                dMax = 655.35
                sUnit = "ms"
                sFormat = "0.00"
            End If

            ' Get the name of the textfield
            sName = mod_Functions_StringRight(tbo_ElectricalInterlockDigitalFilterDelayValue.Name, tbo_ElectricalInterlockDigitalFilterDelayValue.Name.Length - 4)

            ' Check and format the values. If the given value is not allowed, then the value is overwritten with the previous correct value
            tbo_ElectricalInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_ElectricalInterlockDigitalFilterDelayValue.Text, _
                                                                                    dMax, _
                                                                                    0, _
                                                                                    "The """ & sName & """ must not", _
                                                                                    sUnit, _
                                                                                    sFormat, _
                                                                                    sName, _
                                                                                    False)

        End If
    End Sub

    ''' <summary>
    ''' Checks the water flow delay against 0 up to 2621430 us, 2621.43 ms or 2.62143 s. Each of
    ''' these equals 262143 steps of 10 us, which fits the 5-digit hex field in FSP094.
    ''' </summary>
    Private Sub tbo_WaterFlowInterlockDigitalFilterDelayValue_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_WaterFlowInterlockDigitalFilterDelayValue.Leave

        ' This event will also be called before PowerOn and then we can assume that 0 is the best start data
        ' But do not record any content for later usage.
        ' Only if the form has been completely loaded and active the value may be recorded
        If bFormCompletelyLoaded = True Then
            ' Reading time values are not the value itself but the "time rounded to the next lower multiple of 10*US"
            Dim dMax As Double = 2621430.0
            Dim sUnit As String = "us"
            Dim sFormat As String = "0"
            Dim sName As String

            ' Check which of the three values is selected
            If cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 1 Then
                dMax = 2621.43
                sUnit = "ms"
                sFormat = "0.00"
            ElseIf cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 2 Then
                ' Five decimals in seconds keep 10 us resolution, for example 2.62143 s.
                dMax = 2.62143
                sUnit = "s"
                sFormat = "0.00000"
            End If

            ' Get the name of the textfield
            sName = mod_Functions_StringRight(tbo_WaterFlowInterlockDigitalFilterDelayValue.Name, tbo_WaterFlowInterlockDigitalFilterDelayValue.Name.Length - 4)

            ' Check and format the values. If the given value is not allowed, then the value is overwritten with the previous correct value
            tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = mod_Strings_CheckAndFormatValue(tbo_WaterFlowInterlockDigitalFilterDelayValue.Text, _
                                                                                    dMax, _
                                                                                    0, _
                                                                                    "The """ & sName & """ must not", _
                                                                                    sUnit, _
                                                                                    sFormat, _
                                                                                    sName, _
                                                                                    False)

        End If
    End Sub

    ''' <summary>
    ''' When the unit changes, the current text is checked again against the new unit's maximum. For
    ''' example, 1000 is accepted in us but is over the 655.35 ms limit once ms is selected. Only
    ''' the range check runs here, and the rounding to 10 us does not.
    ''' </summary>
    Private Sub cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndexChanged
        ' If the value is odd and US has been selected then the value must be overwritten here (it might not be odd, but always even)
        ' therefore call the event before power-on to overwrite this value too.
        Call tbo_ElectricalInterlockDigitalFilterDelayValue_Leave(Me, System.EventArgs.Empty)
    End Sub

End Class
End Namespace
