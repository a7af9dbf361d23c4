Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Definitions"

#End Region

#Region "Initialisation"

    ''' <summary>
    ''' Builds the 40 interlock entries for bit indexes 0 to 39, then the tripline and fixed entries
    ''' of the special function lists. Entries are added one after another, and the loop counters
    ''' and names track that position: 9 comparators (0-8), 8 optical (9-16), Quench Detection (17),
    ''' Electrical Interlock 01 (18), electrical 02-10 (19-27), two waterflows (28-29),
    ''' USI_Highspeed (30), an unused bit (31), four extension optical (32-35) and four unused
    ''' (36-39). The write routines read back exactly indexes 0 to 39, so inserting or removing an
    ''' entry moves every later one.
    ''' </summary>
    Private Sub InitInterlockListControl()

        '***************Initialize sub components *************************
        'I.  Initialize the list with the Interlocks (incl. Comment)
        'Definition of the Interlock list and available field features
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        ' The module controller lock selection is hidden. FSP064 sends selections only for main
        ' contactor, PSS and external controller lock.
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        'Are digital filters available for this module/interlocklist?
        '(This does not mean, that individual Interlocks can have filters. Values for digital filters are defined below in interlockdefinition.)
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        'Number of tripline connectors
        InterlocklistControl.piMaxNumberOfTripLines = 4

        'Indicates if the generation (old/new interlock model) can be changed with this interlocklist
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        ' The checkbox is hidden and preset to checked. Unless the control changes it, WriteFSP011
        ' sends the three-mask form.
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        'Comparators
        Dim i As Integer
        For i = 0 To 8
            'Type of definition
            ' 1 = Comparator Interlock
            ' 2 = Electrical Interlock
            ' 3 = Optical Interlock
            ' 4 = Waterflow Interlock
            InterlocklistControl.piInterlockType = 1
            'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
            InterlocklistControl.psInterlockName = "Comparator " & (i + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            'Is the bit used/needed?
            '(additional info, as this can also be controlled with actual Value (-1))
            InterlocklistControl.pbInterlockBitIsInUse = True
            'Is a hw disabled bitlink available?
            InterlocklistControl.pbHWDisableJumperAvailable = False
            'Is the Interlock armed via hardware
            '(meaning: is the resource connected to a power supply)
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False 'Default is false
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False  'Most places will not use this property
            '(Only special places will rely on this boolean)
            'Define access properties for Interlocks
            'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
            'Filter R
            InterlocklistControl.pdInterlockFilterRValue = 10
            'Filter C
            InterlocklistControl.pdInterlockFilterCValue = 1
            'Threshhold
            ' Positive value
            If (i Mod 2 = 0) Then
                ' Polarity alternates with i: even i (Comparator 01, 03, ...) is positive and odd
                ' i is negative.
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
            End If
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
            ' Comparators capture both pending and memorized states, so WriteFSP011 passes False
            ' for their PSS and main contactor bits.
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' The module has digital filters, but comparators do not support one. Only type-2
            ' entries do, which matches the type test in WriteFSP094.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Optical Interlock / To be disabled via FPSJ3x
        For i = 9 To 16
            'Type of definition
            ' 1 = Comparator Interlock
            ' 2 = Electrical Interlock
            ' 3 = Optical Interlock
            ' 4 = Waterflow Interlock
            InterlocklistControl.piInterlockType = 3
            'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
            InterlocklistControl.psInterlockName = "Optical Interlock " & (i - 8).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            'Is the bit used/needed?
            '(additional info, as this can also be controlled with actual Value (-1))
            InterlocklistControl.pbInterlockBitIsInUse = True
            'Is a hw disabled bitlink available?
            InterlocklistControl.pbHWDisableJumperAvailable = True
            'Is the Interlock armed via hardware
            '(meaning: is the resource connected to a power supply)
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Default is false
            ' Optical inputs have a hardware disable jumper and start armed by it.
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True  'Most places will not use this property
            '(Only special places will rely on this boolean)
            'Define access properties for Interlocks
            'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
            'Filter R
            InterlocklistControl.pdInterlockFilterRValue = 0
            'Filter C
            InterlocklistControl.pdInterlockFilterCValue = 0
            'Threshhold
            ' Positive value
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

        'Quench Detections
        'Type of definition
        ' 1 = Comparator Interlock
        ' 2 = Electrical Interlock
        ' 3 = Optical Interlock
        ' 4 = Waterflow Interlock
        InterlocklistControl.piInterlockType = 3
        'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
        InterlocklistControl.psInterlockName = "Quench Detection"
        ' Quench Detection is a single type-3 entry at bit 17. It uses the same settings as the
        ' optical inputs but is added outside their loop.
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        'Is the bit used/needed?
        '(additional info, as this can also be controlled with actual Value (-1))
        InterlocklistControl.pbInterlockBitIsInUse = True
        'Is a hw disabled bitlink available?
        InterlocklistControl.pbHWDisableJumperAvailable = True
        'Is the Interlock armed via hardware
        '(meaning: is the resource connected to a power supply)
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Default is false
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True  'Most places will not use this property
        '(Only special places will rely on this boolean)
        'Define access properties for Interlocks
        'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
        'Filter R
        InterlocklistControl.pdInterlockFilterRValue = 0
        'Filter C
        InterlocklistControl.pdInterlockFilterCValue = 0
        'Threshhold
        ' Positive value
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

        'Electrical Interlocks
        'Type of definition
        ' 1 = Comparator Interlock
        ' 2 = Electrical Interlock
        ' 3 = Optical Interlock
        ' 4 = Waterflow Interlock
        InterlocklistControl.piInterlockType = 2
        'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
        InterlocklistControl.psInterlockName = "Electrical Interlock 01"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        'Is the bit used/needed?
        '(additional info, as this can also be controlled with actual Value (-1))
        InterlocklistControl.pbInterlockBitIsInUse = True
        'Is a hw disabled bitlink available?
        InterlocklistControl.pbHWDisableJumperAvailable = True
        'Is the Interlock armed via hardware
        '(meaning: is the resource connected to a power supply)
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Default is false
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True  'Most places will not use this property
        '(Only special places will rely on this boolean)
        'Define access properties for Interlocks
        'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
        'Filter R
        InterlocklistControl.pdInterlockFilterRValue = 0
        'Filter C
        InterlocklistControl.pdInterlockFilterCValue = 0
        'Threshhold
        ' Positive value
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        ' Electrical Interlock 01 can go to triplines 1 and 2 only, and starts connected to
        ' neither of them.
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
        ' Electrical Interlock 01 is the only entry conditionally enabled by default. It is
        ' therefore the only default bit passed True for the external controller lock mask in
        ' WriteFSP011.
        InterlocklistControl.pbInterlockConditionallyEnabled = True
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        InterlocklistControl.AddNewInterlockToAllLists()

        ' i - 17 continues the numbering after Electrical Interlock 01: i = 19 gives Electrical
        ' Interlock 02 and i = 22 gives 05. These four can reach triplines 1 and 2 only, and they
        ' start connected to both.
        For i = 19 To 22
            'Type of definition
            ' 1 = Comparator Interlock
            ' 2 = Electrical Interlock
            ' 3 = Optical Interlock
            ' 4 = Waterflow Interlock
            InterlocklistControl.piInterlockType = 2
            'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (i - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            'Is the bit used/needed?
            '(additional info, as this can also be controlled with actual Value (-1))
            InterlocklistControl.pbInterlockBitIsInUse = True
            'Is a hw disabled bitlink available?
            InterlocklistControl.pbHWDisableJumperAvailable = True
            'Is the Interlock armed via hardware
            '(meaning: is the resource connected to a power supply)
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Default is false
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True  'Most places will not use this property
            '(Only special places will rely on this boolean)
            'Define access properties for Interlocks
            'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
            'Filter R
            InterlocklistControl.pdInterlockFilterRValue = 0
            'Filter C
            InterlocklistControl.pdInterlockFilterCValue = 0
            'Threshhold
            ' Positive value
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


        ' Same numbering: i = 23 gives Electrical Interlock 06 and i = 27 gives 10. Unlike 02 to
        ' 05, these can reach all four triplines and start connected to all of them.
        For i = 23 To 27
            'Type of definition
            ' 1 = Comparator Interlock
            ' 2 = Electrical Interlock
            ' 3 = Optical Interlock
            ' 4 = Waterflow Interlock
            InterlocklistControl.piInterlockType = 2
            'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
            InterlocklistControl.psInterlockName = "Electrical Interlock " & (i - 17).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            'Is the bit used/needed?
            '(additional info, as this can also be controlled with actual Value (-1))
            InterlocklistControl.pbInterlockBitIsInUse = True
            'Is a hw disabled bitlink available?
            InterlocklistControl.pbHWDisableJumperAvailable = True
            'Is the Interlock armed via hardware
            '(meaning: is the resource connected to a power supply)
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Default is false
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True  'Most places will not use this property
            '(Only special places will rely on this boolean)
            'Define access properties for Interlocks
            'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
            'Filter R
            InterlocklistControl.pdInterlockFilterRValue = 0
            'Filter C
            InterlocklistControl.pdInterlockFilterCValue = 0
            'Threshhold
            ' Positive value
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


        'Waterflows
        For i = 28 To 29
            'Type of definition
            ' 1 = Comparator Interlock
            ' 2 = Electrical Interlock
            ' 3 = Optical Interlock
            ' 4 = Waterflow Interlock
            InterlocklistControl.piInterlockType = 4
            'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
            InterlocklistControl.psInterlockName = "WaterFlow " & (i - 27).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            'Is the bit used/needed?
            '(additional info, as this can also be controlled with actual Value (-1))
            InterlocklistControl.pbInterlockBitIsInUse = True
            'Is a hw disabled bitlink available?
            InterlocklistControl.pbHWDisableJumperAvailable = False
            'Is the Interlock armed via hardware
            '(meaning: is the resource connected to a power supply)
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False 'Default is false
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False  'Most places will not use this property
            '(Only special places will rely on this boolean)
            'Define access properties for Interlocks
            'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
            'Filter R
            InterlocklistControl.pdInterlockFilterRValue = 0
            'Filter C
            InterlocklistControl.pdInterlockFilterCValue = 0
            'Threshhold
            ' Positive value
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            ' Waterflows have no tripline connection, and the connection is marked not editable.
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
            ' Both capture flags are False, so WriteFSP011 passes True for these bits in the PSS
            ' and main contactor masks.
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'USI_Highspeed
        InterlocklistControl.piInterlockType = 7
        'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
        InterlocklistControl.psInterlockName = "USI_Highspeed"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        'Is the bit used/needed?
        '(additional info, as this can also be controlled with actual Value (-1))
        InterlocklistControl.pbInterlockBitIsInUse = True
        'Is a hw disabled bitlink available?
        InterlocklistControl.pbHWDisableJumperAvailable = False
        'Is the Interlock armed via hardware
        '(meaning: is the resource connected to a power supply)
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False 'Default is false
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False  'Most places will not use this property
        '(Only special places will rely on this boolean)
        'Define access properties for Interlocks
        'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
        'Filter R
        InterlocklistControl.pdInterlockFilterRValue = 0
        'Filter C
        InterlocklistControl.pdInterlockFilterCValue = 0
        'Threshhold
        ' Positive value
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

        'Unused bit
        'Type of definition
        ' 1 = Comparator Interlock
        ' 2 = Electrical Interlock
        ' 3 = Optical Interlock
        ' 4 = Waterflow Interlock
        InterlocklistControl.piInterlockType = 0
        'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
        InterlocklistControl.psInterlockName = "Unused Bit31"
        ' The name carries the bit number 31 of this single entry. Like the other unused bits, it
        ' is passed True in the PSS and main contactor masks and False in the external controller
        ' lock mask.
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        'Is the bit used/needed?
        '(additional info, as this can also be controlled with actual Value (-1))
        InterlocklistControl.pbInterlockBitIsInUse = False
        'Is a hw disabled bitlink available?
        InterlocklistControl.pbHWDisableJumperAvailable = False
        'Is the Interlock armed via hardware
        '(meaning: is the resource connected to a power supply)
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False 'Default is false
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False  'Most places will not use this property
        '(Only special places will rely on this boolean)
        'Define access properties for Interlocks
        'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
        'Filter R
        InterlocklistControl.pdInterlockFilterRValue = 0
        'Filter C
        InterlocklistControl.pdInterlockFilterCValue = 0
        'Threshhold
        ' Positive value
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

        ' i - 31 numbers these 01 to 04 for bits 32 to 35. They are set in use here, but the
        ' CheckedChanged call at the end of this routine makes their in-use flag follow the
        ' checkbox.
        For i = 32 To 35
            'Type of definition
            ' 1 = Comparator Interlock
            ' 2 = Electrical Interlock
            ' 3 = Optical Interlock
            ' 4 = Waterflow Interlock
            InterlocklistControl.piInterlockType = 3
            'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
            InterlocklistControl.psInterlockName = "Extension Optical Interlock " & (i - 31).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            'Is the bit used/needed?
            '(additional info, as this can also be controlled with actual Value (-1))
            InterlocklistControl.pbInterlockBitIsInUse = True
            'Is a hw disabled bitlink available?
            InterlocklistControl.pbHWDisableJumperAvailable = True
            'Is the Interlock armed via hardware
            '(meaning: is the resource connected to a power supply)
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True 'Default is false
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True  'Most places will not use this property
            '(Only special places will rely on this boolean)
            'Define access properties for Interlocks
            'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
            'Filter R
            InterlocklistControl.pdInterlockFilterRValue = 0
            'Filter C
            InterlocklistControl.pdInterlockFilterCValue = 0
            'Threshhold
            ' Positive value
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

        'Reserved/unused
        For i = 36 To 39
            'Type of definition
            ' 1 = Comparator Interlock
            ' 2 = Electrical Interlock
            ' 3 = Optical Interlock
            ' 4 = Waterflow Interlock
            InterlocklistControl.piInterlockType = 0
            'Unique Interlock ID (for MainContactor, External contactor lock, PSS control...)
            InterlocklistControl.psInterlockName = "Unused Bit " & i.ToString("00")
            ' The name uses i itself, so it matches the bit index, for example "Unused Bit 36".
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            'Is the bit used/needed?
            '(additional info, as this can also be controlled with actual Value (-1))
            InterlocklistControl.pbInterlockBitIsInUse = False
            'Is a hw disabled bitlink available?
            InterlocklistControl.pbHWDisableJumperAvailable = False
            'Is the Interlock armed via hardware
            '(meaning: is the resource connected to a power supply)
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False 'Default is false
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False  'Most places will not use this property
            '(Only special places will rely on this boolean)
            'Define access properties for Interlocks
            'As long the bits are not used, also the fields must be settable, to save time when lists are tried to fill for the first time
            'Filter R
            InterlocklistControl.pdInterlockFilterRValue = 0
            'Filter C
            InterlocklistControl.pdInterlockFilterCValue = 0
            'Threshhold
            ' Positive value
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
        Next

        ' The triplines and the two fixed entries below are added only to the PSS, main contactor
        ' and external controller lock lists. They are not added through
        ' AddNewInterlockToAllLists, and they come after all 40 interlock entries.
        For i = 1 To 4
            'Name for trips
            InterlocklistControl.psInterlockName = "Tripline " & i.ToString("0")
            'Now ADD triplines to special function interlocks
            InterlocklistControl.AddNewInterlockToPSSList()
            InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
            InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        Next i
        'Add always enabled/disabled to lists
        InterlocklistControl.psInterlockName = "Bit set to ""0"" all time (always enabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.psInterlockName = "Bit set to ""1"" all time (always disabled)"
        InterlocklistControl.AddNewInterlockToPSSList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' This must run after every entry has been added, because the handler reads bit indexes 32
        ' to 39. It makes the in-use flag of those bits follow the checkbox rather than the values
        ' set above. The handler uses neither sender nor e, so Nothing is passed for both.
        chk_OptoExtensionModuleConnected_CheckedChanged(Nothing, Nothing)


    End Sub

#End Region

#Region "Write buttons"

    ''' <summary>
    ''' The three registers are queued into the USB send buffer in the order FSP011, FSP064, FSP094.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoRAM.Click
        'Method 1
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP064_InterlockSelectMUX()
        WriteFSP094_DigitalFilterSettings()
    End Sub

    ''' <summary>
    ''' Sends the digital filter enables of the electrical inputs and the shared input filter delay
    ''' as FSP094.
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        ' Counts type-2 entries only, separately from the bit index i.
        Dim iBitValue As Integer = 0
        Dim lValueForInterlockSetting_FSP094 As Long = 0
        Dim lValueForFilterDelay As Long = 0

        'Loop through the Interlocks
        Dim i As Integer
        For i = 0 To 39
            InterlocklistControl.piInterlockBitIndex = i
            ' piInterlockBitIndex is set first. The read that follows loads the entry whose type
            ' and filter flag are tested below.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' Only type-2 entries get a filter bit, and iBitValue numbers them one after another
            ' instead of by bit index. With the list built in InitInterlockListControl, Electrical
            ' Interlock 01 at bit index 18 becomes filter bit 0, and Electrical Interlock 10 at
            ' index 27 becomes filter bit 9. Adding or retyping a type-2 entry shifts every filter
            ' bit after it.
            If InterlocklistControl.piInterlockType = 2 Then
                ' The bit is passed Not pbInterlockDigitalFilterIsEnabled, so the sent mask
                ' carries the inverse of the enabled flags.
                lValueForInterlockSetting_FSP094 += mod_Functions_GenerateBitValue(iBitValue, Not (InterlocklistControl.pbInterlockDigitalFilterIsEnabled))
                iBitValue += 1
            End If
        Next

        ' SelectedIndex 0 sends a delay of 0. Any other index n sends 10^(n-1), so index 1 gives
        ' 1, index 2 gives 10 and index 3 gives 100. With nothing selected (-1), the Else branch
        ' computes 10^-2 = 0.01, which CLng rounds to 0, the same as index 0. Four hex digits hold
        ' at most 65535, so index 5 (10000) is the largest delay that fits the field.
        Select Case cbo_ElectricalInterlockDigitalFilterDelayValue.SelectedIndex
            Case 0
                lValueForFilterDelay = 0
            Case Else
                'Use formular: Filter_Delay = 10^i, where i is the contend of the combobox -1 !!!
                lValueForFilterDelay = CLng(10 ^ (cbo_ElectricalInterlockDigitalFilterDelayValue.SelectedIndex - 1))
        End Select

        ' The payload is the electrical filter mask in four hex digits followed by the delay in
        ' four hex digits. The ten type-2 entries fit in the 16 bits of the first field.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_InputFilterDelay", mod_Convert_LongToHexString((lValueForInterlockSetting_FSP094), 4) & mod_Convert_LongToHexString((lValueForFilterDelay), 4))
    End Sub

    ''' <summary>
    ''' Sends the PSS, main contactor and external controller lock masks for bits 0 to 39 as FSP011.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' Declared Long because mask bits reach position 39, beyond the 32 bits of an Integer.
        Dim iBitValuePSS As Long = 0
        Dim iBitValueMainContactor As Long = 0
        Dim iBitValueExternalLockController As Long = 0
        Dim i As Integer
        For i = 0 To 39
            InterlocklistControl.piInterlockBitIndex = i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Without the extension module, bits 32 to 39 are passed True in all three masks,
            ' whatever the list holds. They are read from the list only when the box is checked.
            ' This is the same range the CheckedChanged handler switches in and out of use.
            If Not chk_OptoExtensionModuleConnected.Checked And i > 31 Then
                iBitValuePSS += mod_Functions_GenerateBitValue(i, True)
                iBitValueMainContactor += mod_Functions_GenerateBitValue(i, True)
                iBitValueExternalLockController += mod_Functions_GenerateBitValue(i, True)
            Else
                ' The PSS and main contactor masks are built from the inverse of the capture
                ' flags. The external controller lock mask takes pbInterlockConditionallyEnabled
                ' as it stands. With the defaults, Comparator 01 is passed False for PSS and main
                ' contactor, while WaterFlow 01, USI_Highspeed and the unused bits are passed
                ' True.
                iBitValuePSS += mod_Functions_GenerateBitValue(i, Not InterlocklistControl.pbCapturePendingInterlock)
                iBitValueMainContactor += mod_Functions_GenerateBitValue(i, Not InterlocklistControl.pbCaptureMemorizedInterlock)
                iBitValueExternalLockController += mod_Functions_GenerateBitValue(i, InterlocklistControl.pbInterlockConditionallyEnabled)
            End If
        Next
        ' The new model sends three masks in the order external controller lock, main contactor,
        ' PSS, 30 hex digits in all. The old model leaves out the external controller lock mask
        ' and sends 20 digits. This field order differs from the one FSP064 uses.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            ' Ten hex digits per mask hold exactly 40 bits, one for each bit index 0 to 39.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(iBitValueExternalLockController, 10) & mod_Convert_LongToHexString(iBitValueMainContactor, 10) & mod_Convert_LongToHexString(iBitValuePSS, 10))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(iBitValueMainContactor, 10) & mod_Convert_LongToHexString(iBitValuePSS, 10))
        End If
    End Sub

    ''' <summary>
    ''' Sends, as FSP064, which list entries drive the main contactor, PSS and external controller
    ''' lock functions.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()
        ' Three two-hex-digit fields in the order main contactor, PSS, external controller lock.
        ' FSP011 puts the external controller lock mask first instead. Each selection goes through
        ' mod_Functions_CheckSmallerZero before it is converted.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub


    ''' <summary>
    ''' Switches bits 32 to 39 in or out of use with the extension checkbox. This is the same range
    ''' WriteFSP011 forces when the box is unchecked.
    ''' </summary>
    Private Sub chk_OptoExtensionModuleConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_OptoExtensionModuleConnected.CheckedChanged


        If chk_OptoExtensionModuleConnected.Checked Then
            Dim i As Integer
            For i = 32 To 39
                InterlocklistControl.piInterlockBitIndex = i
                ' The stored entry is loaded first, so the values copied back by
                ' CopyInterlockIntoInterlockList are its own, with pbInterlockBitIsInUse as the
                ' only change.
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                InterlocklistControl.pbInterlockBitIsInUse = True
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                InterlocklistControl.CopyInterlockIntoInterlockList()
            Next i
        Else
            Dim i As Integer
            For i = 32 To 39
                InterlocklistControl.piInterlockBitIndex = i
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                InterlocklistControl.pbInterlockBitIsInUse = False
                InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
                InterlocklistControl.CopyInterlockIntoInterlockList()
            Next i
        End If
        'Update view of control
        InterlocklistControl.DrawInterlockListNew()

    End Sub


#End Region

End Class
End Namespace
