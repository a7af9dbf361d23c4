' Builds and wires up a configuration form for one module: it fills an interlock list control with
' a fixed, ordered set of interlock definitions, sets the names, expand states and checkbox
' visibility of the multiplexer, controller, adder and back-to-back sub-controls, and handles the
' form's load, first-show and closing events. On Load the form reads its USI and module numbers
' from its own Name, copies the Name into the title, applies the current live-view checkbox states
' and starts the 100 ms timer. Shown follows Load; it builds the interlock list only while
' bFormCompletelyLoaded is still False, then applies the sub-control settings and sets that flag.
' Each interlock entry is staged by assigning properties on InterlocklistControl and then calling
' one of its Add methods, so the order of those calls fixes the order of the entries. A user close
' only minimizes the form unless FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set first.
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form

    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ' Module Number and module position

#Region "InitInterlockList Control"
    ''' <summary>
    ''' Fills InterlocklistControl with 32 entries in a fixed order: 16 comparator, 8 optical, 1
    ''' quench detection, 4 electric and 2 USI high-speed entries, then the Disable entry. After
    ''' these it adds six extra names to the external controller lock list, two of which also go
    ''' into the main contactor and PSS lists. Every entry follows the same pattern: set all staging
    ''' properties, then call an Add method, which takes the values currently assigned. This runs
    ''' only from the Shown handler, and only while bFormCompletelyLoaded is False.
    ''' </summary>
    Private Sub InitInterlockListControl()

        ' ReDim without Preserve gives the array FriendClass_ciNumberOfModuleInterlocks + 1
        ' elements, indexes 0 to that constant, and discards any earlier contents.
        ReDim FriendClass_strctInterlockData(FriendClass_ciNumberOfModuleInterlocks)

        Dim i As Integer
        ' Loop indexes 0 to 15 give the first 16 entries, all of the comparator type.
        For i = 0 To (16 - 1)

            ' Format with "00" pads the index to two digits, so i = 7 gives "Comp07" and i = 15
            ' gives "Comp15"; the TFT display name copies this name.
            InterlocklistControl.psInterlockName = "Comp" + Format(i, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.piInterlockType = Enum_InterlockType.eComparatorInterlock
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' The comparator entries are the only group here with both NotPending and NotMemorized
            ' set to False; the optical, quench and electric groups set both to True.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        ' Indexes 16 to 23 give the next 8 entries, all optical; subtracting 15 numbers them from
        ' 01, so i = 16 gives "Optical Interlock01" and i = 23 gives "Optical Interlock08".
        For i = 16 To (24 - 1)
            InterlocklistControl.piInterlockType = Enum_InterlockType.eOpticalInterlock
            InterlocklistControl.psInterlockName = "Optical Interlock" + Format(i - 15, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' A single optical-type entry named "Quench Detection" takes the position after the 8
        ' optical interlocks, the 25th entry overall, with the same flags as the optical group.
        InterlocklistControl.piInterlockType = Enum_InterlockType.eOpticalInterlock
        InterlocklistControl.psInterlockName = "Quench Detection"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True

        InterlocklistControl.AddNewInterlockToAllLists()

        ' Indexes 25 to 28 give 4 electric entries; subtracting 24 numbers them from 01, so i = 25
        ' gives "Electric Interlock01" and i = 28 gives "Electric Interlock04".
        For i = 25 To (29 - 1)
            InterlocklistControl.piInterlockType = Enum_InterlockType.eElectricinterlock
            InterlocklistControl.psInterlockName = "Electric Interlock" + Format(i - 24, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Indexes 29 and 30 give two electric-type entries named "USI_Highspeed01" and
        ' "USI_Highspeed02" (i minus 28). Unlike the groups above, these are marked in use but not
        ' armed by hardware jumper, not connected to any of the four triplines, and not captured
        ' as pending or memorized.
        For i = 29 To (31 - 1)
            InterlocklistControl.piInterlockType = Enum_InterlockType.eElectricinterlock
            InterlocklistControl.psInterlockName = "USI_Highspeed" + Format(i - 28, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

#Region "Already defined interlocks"
        ' Disable interlock (must be the last bit in the interlockbit list)
        InterlocklistControl.piInterlockType = Enum_InterlockType.eDISABLEinterlock
        ' The number in the name is the interlock count constant formatted to two digits, the same
        ' value as the highest array index set by the ReDim above.
        InterlocklistControl.psInterlockName = "Disable" + Format(FriendClass_ciNumberOfModuleInterlocks, "00")
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        ' Unlike every entry before it, the Disable entry is marked not in use, with all jumper,
        ' tripline, pending, memorized and capture flags False.
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = False
        InterlocklistControl.pbInterlockNotMemorized = False
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False

        ' Added after the 31 real interlocks so that Disable lands last in the lists, after
        ' indexes 0 to 30.
        InterlocklistControl.AddNewInterlockToAllLists()

        'Because of problem with the controller lock, new entry in ExternalLockListController, PSSList and MainContactor Interlockcontroller
        'must be made sorted (USI Tripline 4 ...3 ...2 ...1, Always failed, Always OK)

        InterlocklistControl.piInterlockType = Enum_InterlockType.eDISABLEinterlock
        ' Only the type and name are reassigned for these extra names. The other staging
        ' properties keep the values assigned for the Disable entry just before.
        InterlocklistControl.psInterlockName = "USI Tripline 4"
        ' This call adds to the external controller lock list only, so the four USI tripline names
        ' do not appear in the main contactor or PSS lists.
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 3"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        InterlocklistControl.psInterlockName = "USI Tripline 2"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        ' Tripline 1 comes after Tripline 4, 3 and 2 to keep the descending order that the comment
        ' above requires.
        InterlocklistControl.psInterlockName = "USI Tripline 1"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()


        ' "Always failed" is the first name added to all three of the external controller lock,
        ' main contactor and PSS lists. It must stay before "Always OK" to keep the required order
        ' in each of them.
        InterlocklistControl.psInterlockName = "Always failed"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

        InterlocklistControl.psInterlockName = "Always OK"
        ' "Always OK" closes each of the same three lists. The combo boxes for exactly these three
        ' lists are the ones made visible in InitAllControls.
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

#End Region

    End Sub

#End Region


    ''' <summary>
    ''' Sets the display name, collapsed state, expand-button visibility and inverted-output
    ''' checkbox visibility of each sub-control on the form. The Shown handler calls it after the
    ''' interlock list is built. It only assigns fixed values, so running it again gives the same
    ''' result.
    ''' </summary>
    Private Sub InitAllControls()

        ' Setvalue Controller 1 selectable values
        MuxControlController1SetValue.pbExpandControlButtonVisible = True
        ' Each expandable control starts collapsed. The expand button stays visible so the user
        ' can open it.
        MuxControlController1SetValue.pbchk_ExpandControl = False
        MuxControlController1SetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1SetValue.psControlName = "Setvalue Controller 1"

        ' Actualvalue Controller 1 selectable values
        MuxControlController1ActualValue.pbExpandControlButtonVisible = True
        MuxControlController1ActualValue.pbchk_ExpandControl = False
        MuxControlController1ActualValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1ActualValue.psControlName = "Actualvalue Controller 1"

        ' Setvalue Controller 2 selectable values
        MuxControlController2SetValue.pbExpandControlButtonVisible = True
        MuxControlController2SetValue.pbchk_ExpandControl = False
        MuxControlController2SetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2SetValue.psControlName = "Setvalue Controller 2"

        ' Actualvalue Controller 2 selectable values
        MuxControlController2ActualValue.pbExpandControlButtonVisible = True
        MuxControlController2ActualValue.pbchk_ExpandControl = False
        MuxControlController2ActualValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2ActualValue.psControlName = "Actualvalue Controller 2"


        ' PI Controller 1 initialisation static data
        PiController1Control.psControlName = "PI Controller 1"
        ' Both PI controllers start with the static value output comparator off and the
        ' expert-mode checkbox hidden.
        PiController1Control.pbStaticValueOutComparatorEnable = False
        PiController1Control.pbchk_ExpertMode_Visible = False
        PiController1Control.pbchk_ExpandControl = False

        ' PI Controller 2 initialisation static data
        PiController2Control.psControlName = "PI Controller 2"
        PiController2Control.pbStaticValueOutComparatorEnable = False
        PiController2Control.pbchk_ExpertMode_Visible = False
        PiController2Control.pbchk_ExpandControl = False


        ' DifferenceMultiplierController 1 initialisation static data
        DifferenceMultiplierController1.pbchk_ExpandControl = False

        ' DifferenceMultiplierController 2 initialisation static data
        DifferenceMultiplierController2.pbchk_ExpandControl = False


        ' Controller 1 Adder 1 initialisation static data
        Adder1Controller1Control.pbchk_ExpandControl = False
        ' Adder names follow the pattern "Controller n Adder m". The four muxes feeding each
        ' controller's adders are labelled "Contr.n Adder m In k" below.
        Adder1Controller1Control.psControlName = "Controller 1 Adder 1"

        ' Controller 1 Adder 2 initialisation static data
        Adder2Controller1Control.pbchk_ExpandControl = False
        Adder2Controller1Control.psControlName = "Controller 1 Adder 2"


        'Contr.1 Adder 1 In 1
        MuxControlController1Adder1Mux1.pbExpandControlButtonVisible = True
        MuxControlController1Adder1Mux1.pbchk_ExpandControl = False
        MuxControlController1Adder1Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder1Mux1.psControlName = "Contr.1 Adder 1 In 1"

        'Contr.1 Adder 1 In 2
        MuxControlController1Adder1Mux2.pbExpandControlButtonVisible = True
        MuxControlController1Adder1Mux2.pbchk_ExpandControl = False
        MuxControlController1Adder1Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder1Mux2.psControlName = "Contr.1 Adder 1 In 2"

        'Contr.1 Adder 2 In 1
        MuxControlController1Adder2Mux1.pbExpandControlButtonVisible = True
        MuxControlController1Adder2Mux1.pbchk_ExpandControl = False
        MuxControlController1Adder2Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder2Mux1.psControlName = "Contr.1 Adder 2 In 1"

        'Contr.1 Adder 2 In 2
        MuxControlController1Adder2Mux2.pbExpandControlButtonVisible = True
        MuxControlController1Adder2Mux2.pbchk_ExpandControl = False
        MuxControlController1Adder2Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController1Adder2Mux2.psControlName = "Contr.1 Adder 2 In 2"


        ' Controller 2 Adder 1 initialisation static data
        Adder1Controller2Control.pbchk_ExpandControl = False
        Adder1Controller2Control.psControlName = "Controller 2 Adder 1"

        ' Controller 2 Adder 2 initialisation static data
        Adder2Controller2Control.pbchk_ExpandControl = False
        Adder2Controller2Control.psControlName = "Controller 2 Adder 2"


        'Contr.2 Adder 1 In 1
        MuxControlController2Adder1Mux1.pbExpandControlButtonVisible = True
        MuxControlController2Adder1Mux1.pbchk_ExpandControl = False
        MuxControlController2Adder1Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder1Mux1.psControlName = "Contr.2 Adder 1 In 1"

        'Contr.2 Adder 1 In 2
        MuxControlController2Adder1Mux2.pbExpandControlButtonVisible = True
        MuxControlController2Adder1Mux2.pbchk_ExpandControl = False
        MuxControlController2Adder1Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder1Mux2.psControlName = "Contr.2 Adder 1 In 2"

        'Contr.2 Adder 2 In 1
        MuxControlController2Adder2Mux1.pbExpandControlButtonVisible = True
        MuxControlController2Adder2Mux1.pbchk_ExpandControl = False
        MuxControlController2Adder2Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder2Mux1.psControlName = "Contr.2 Adder 2 In 1"

        'Contr.2 Adder 2 In 2
        MuxControlController2Adder2Mux2.pbExpandControlButtonVisible = True
        MuxControlController2Adder2Mux2.pbchk_ExpandControl = False
        MuxControlController2Adder2Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController2Adder2Mux2.psControlName = "Contr.2 Adder 2 In 2"

        ' Static Converter Control
        StaticConverterControl1.psControlName = "Static Converter Control"
        StaticConverterControl1.pbchk_ExpandControl = False
        StaticConverterControl1.pbSyncEdgeMux = False


        ' The external three-phase sync source starts unchecked, with the shared light green
        ' colour from ProjectWideConstants as its background.
        chk_SourceThreePhaseSync.Checked = False
        chk_SourceThreePhaseSync.Text = "External Three-Phase-Sync"
        chk_SourceThreePhaseSync.BackColor = ProjectWideConstants.cColorLightGreen


        ' Interlock Control list

        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        ' Of the four interlock-bit combo boxes, only the module controller lock one is hidden.
        ' The other three match the PSS, main contactor and external controller lock lists filled
        ' in InitInterlockListControl.
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False


        ' All four tripline checkboxes are shown, matching the four tripline flags staged for
        ' every interlock entry.
        InterlocklistControl.pbchk_InterlockConnectableToTripline1_Visible = True
        InterlocklistControl.pbchk_InterlockConnectableToTripline2_Visible = True
        InterlocklistControl.pbchk_InterlockConnectableToTripline3_Visible = True
        InterlocklistControl.pbchk_InterlockConnectableToTripline4_Visible = True

        ' The four DAC muxes show the inverted-output checkbox but no expand button.
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True

        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbExpandControlButtonVisible = False


        '=== High Speed Input MUX ===
        HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        ' The high-speed input, return-channel, output and back-to-back muxes below all hide the
        ' expand button and the inverted-output checkbox and stay collapsed; only their names
        ' differ.
        HighspeedInputMuxControl1.pbchk_ExpandControl = False
        HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        ' The four high-speed inputs are labelled A to D in order of their control index.
        HighspeedInputMuxControl1.psControlName = "Highspeed Input A"

        HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl2.pbchk_ExpandControl = False
        HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl2.psControlName = "Highspeed Input B"

        HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl3.pbchk_ExpandControl = False
        HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl3.psControlName = "Highspeed Input C"

        HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl4.pbchk_ExpandControl = False
        HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl4.psControlName = "Highspeed Input D"

        '=== High Speed Return Channel PreMux ===
        HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        HighSpeedReturnChannelPreMuxOut1.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        ' The two return-channel pre-mux outputs have the same labels, "ADC MUX A" and "ADC MUX
        ' B", as the back-to-back ADC muxes further down.
        HighSpeedReturnChannelPreMuxOut1.psControlName = "ADC MUX A"

        HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        HighSpeedReturnChannelPreMuxOut2.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        HighSpeedReturnChannelPreMuxOut2.psControlName = "ADC MUX B"

        '=== High Speed Output ===
        HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl1.pbchk_ExpandControl = False
        HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl1.psControlName = "Highspeed Out USI 1"

        HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl2.pbchk_ExpandControl = False
        HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl2.psControlName = "Highspeed Out USI 2"

        HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl3.pbchk_ExpandControl = False
        HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        ' The third and fourth high-speed outputs are labelled USI 5 and USI 6, not USI 3 and 4,
        ' so the label does not follow the control index here.
        HighspeedOutputMuxControl3.psControlName = "Highspeed Out USI 5"

        HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl4.pbchk_ExpandControl = False
        HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl4.psControlName = "Highspeed Out USI 6"

        'BackToBack between MasterDSP and SlaveDSP

        ' ADC 
        BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl1.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        ' The slave-to-master ADC muxes share their names with the master-to-slave ADC muxes
        ' below; the direction shows only in the control names.
        BtB_ADCSlaveToMasterMuxControl1.psControlName = "ADC MUX A"
        BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl2.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCSlaveToMasterMuxControl2.psControlName = "ADC MUX B"

        BtB_SlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl1.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        ' The four slave-to-master data muxes are two high/low word pairs, one pair for USI 5 and
        ' one for USI 6, in the order high 5, low 5, high 6, low 6.
        BtB_SlaveToMasterMuxControl1.psControlName = "BtB Highword USI 5"
        BtB_SlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl2.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_SlaveToMasterMuxControl2.psControlName = "BtB Lowword USI 5"
        BtB_SlaveToMasterMuxControl3.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl3.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl3.pbInvertedOutputCheckBoxVisible = False
        BtB_SlaveToMasterMuxControl3.psControlName = "BtB Highword USI 6"
        BtB_SlaveToMasterMuxControl4.pbExpandControlButtonVisible = False
        BtB_SlaveToMasterMuxControl4.pbchk_ExpandControl = False
        BtB_SlaveToMasterMuxControl4.pbInvertedOutputCheckBoxVisible = False
        BtB_SlaveToMasterMuxControl4.psControlName = "BtB Lowword USI 6"

        'BackToBack between MasterDSP and SlaveDSP

        ' ADC
        BtB_ADCMasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        ' The master-to-slave group mirrors the slave-to-master group exactly: the same names, the
        ' same order and the same hidden buttons.
        BtB_ADCMasterToSlaveMuxControl1.pbchk_ExpandControl = False
        BtB_ADCMasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCMasterToSlaveMuxControl1.psControlName = "ADC MUX A"
        BtB_ADCMasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        BtB_ADCMasterToSlaveMuxControl2.pbchk_ExpandControl = False
        BtB_ADCMasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCMasterToSlaveMuxControl2.psControlName = "ADC MUX B"

        BtB_MasterToSlaveMuxControl1.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl1.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl1.psControlName = "BtB Highword USI 5"
        BtB_MasterToSlaveMuxControl2.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl2.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl2.psControlName = "BtB Lowword USI 5"
        BtB_MasterToSlaveMuxControl3.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl3.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl3.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl3.psControlName = "BtB Highword USI 6"
        BtB_MasterToSlaveMuxControl4.pbExpandControlButtonVisible = False
        BtB_MasterToSlaveMuxControl4.pbchk_ExpandControl = False
        BtB_MasterToSlaveMuxControl4.pbInvertedOutputCheckBoxVisible = False
        BtB_MasterToSlaveMuxControl4.psControlName = "BtB Lowword USI 6"
    End Sub


#Region "Form load"

    ''' <summary>
    ''' Turns a user close into a minimize, so the form and all its settings stay alive between
    ''' uses. A real close needs the global flag set beforehand.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing has any action. For the application exit, task manager and Windows
        ' shutdown cases, and any reason not listed, e.Cancel is left alone and the close goes
        ' ahead.
        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' With the flag False, cancelling the close and minimizing keeps the form object
                ' alive instead of disposing it.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                End If
                ' The flag is cleared after every user close attempt, whether it minimized or
                ' closed. A later user close minimizes again unless the flag is set once more.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    ''' <summary>
    ''' Runs before Shown. It needs the multiplexer items entered first, then takes the module
    ''' position from the form name and starts the periodic timer last.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default controller type
        EnterAllCommonMultiplexerItems()


        ' InStr returns the 1-based position of the text, or 0 when it is missing, so ">= 1" means
        ' the marker is present.
        If InStr(Me.Name, "USI No.:") >= 1 Then
            ' Mid takes the two characters right after the marker. A name containing "USI No.:03"
            ' yields "03", which Convert.ToInt32 turns into 3. A non-numeric pair makes the
            ' conversion throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Mid(Me.Name, InStr(Me.Name, "USI No.:") + Len("USI No.:"), 2))
            ' The module number is found by its own InStr search; the If test above checks only
            ' the USI marker. For example, "Module No.:12" yields 12.
            strctModulePosition.iModuleNr = Convert.ToInt32(Mid(Me.Name, InStr(Me.Name, "Module No.:") + Len("Module No.:"), 2))
        Else
            ' When decoding fails, a critical message is shown and strctModulePosition keeps its
            ' earlier values; the rest of Load still runs.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [SCMII Port A].", ShowMessage.ShowMsgImage.Critical)
        End If

        'Init Form Titel
        Me.Text = Me.Name

        ' Calls the handler directly with Nothing as the event arguments, so the live-view
        ' checkbox's current state takes effect at startup without a user click.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        ' Assigning Checked = True raises CheckedChanged only if the box was not already checked.
        chk_AddConfigurationToParameters.Checked = True

        ' Controllerlive view
        chk_ControllerLiveView_CheckedChanged()

        ' Timer Start
        Timer100ms.Enabled = True

    End Sub

#End Region


#Region "Form First Time"


    ''' <summary>
    ''' Shown comes after Form_Load. bFormCompletelyLoaded keeps the interlock list from being built
    ''' a second time if Shown runs again.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Function is activated after Form_Load at the beginning of the program

        If bFormCompletelyLoaded = False Then
            ' These functions or subroutines are called only once.
            InitInterlockListControl()
        End If

        ' InitAllControls runs on every Shown, even when the interlock list step is skipped; it
        ' only assigns fixed values, so repeating it changes nothing.
        InitAllControls()

        ' The flag is set only after both steps finish, so any later Shown skips
        ' InitInterlockListControl and does not call its Add methods again.
        bFormCompletelyLoaded = True


    End Sub

#End Region


End Class
End Namespace
