' Handles the live-view, temperature-controller, interlock and data-logger parts of the module
' configuration form. Button and checkbox handlers turn UI values into parameter writes or reads,
' queued through mod_Events_WriteIntoUSBSendBuffer and addressed by the USI and module numbers in
' strctModulePosition. GenerateGraph rebuilds the temperature graph by refilling four point lists
' from strctTemperatureControllerValues and handing them to DrawGraph. InitInterlockListControl
' stages five interlock definitions in the interlock list control, and
' WriteFSP011_InterlockMasksConfiguration later reads them back by index to build the mask
' parameter. DataLogger_Init defines channel names, and DataLogger_RecordData matches substrings
' of them to choose which readings to request.
Imports ZedGraph


Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' One handler serves both live-view checkboxes and tells them apart only by the control's Name
    ''' string, so renaming either checkbox in the designer silently stops its labels from being
    ''' reset.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_TemperaturesLiveView.CheckedChanged
        With CType(sender, System.Windows.Forms.CheckBox)
            ' Colour and caption follow the checked state for either checkbox, before any reset
            ' branch runs.
            If .Checked = True Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If

            ' The reset runs only on the transition to unchecked; checking the box again leaves
            ' the placeholders until live data overwrites them.
            If .Name = "chk_TemperaturesLiveView" And .Checked = False Then
                'reset Temperatures values
                lbl_TempControl_SetValue.Text = " - - - "
                lbl_TempControl_ActValue.Text = " - - - "
                lbl_TempControlDifferenceInC.Text = " - - - "
                lbl_TempControlDifferenceInV.Text = " - - - "
                lbl_TempControl_PI_Controller_P_Part.Text = " - - - "
                lbl_TempControl_PI_Controller_I_Part.Text = " - - - "
                lbl_TempControl_PI_Controller_PI_Part.Text = " - - - "

            End If

            ' Clearing the environment view puts every environment, supply, comparator,
            ' temperature and status label back to its idle look, so stale readings from the last
            ' poll stay hidden while live view is off.
            If .Name = "chk_EnvironmentLiveView" And .Checked = False Then
                lbl_SelectedCorrFactor.Text = "- - -"
                lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
                lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
                lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
                lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"

                ' Supply voltage labels go back to white, while the temperature and status labels
                ' further down use the grey 224,224,224 background, so the two groups keep
                ' different idle colours.
                lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = System.Drawing.Color.White
                lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = System.Drawing.Color.White
                lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = System.Drawing.Color.White
                lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = System.Drawing.Color.White

                lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
                lbl_ModuleAnalogPowerPos12_0V_Value.Text = "- - -"
                lbl_ModuleAnalogPowerNeg12_0V_Value.Text = "- - -"
                lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"

                lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = System.Drawing.Color.White
                lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = System.Drawing.Color.White
                lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = System.Drawing.Color.White
                lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = System.Drawing.Color.White

                lbl_InputVoltagePosUnfiltered.Text = "- - -"
                lbl_InputValuePosFiltered.Text = "- - -"
                lbl_InputValueNegUnfiltered.Text = "- - -"
                lbl_InputValueNegFiltered.Text = "- - -"
                lbl_ThresholdPosUnfiltered.Text = "- - -"
                lbl_ThresholdPosFiltered.Text = "- - -"
                lbl_ThresholdNegUnfiltered.Text = "- - -"
                lbl_ThresholdNegFiltered.Text = "- - -"

                lbl_EnvironmentTemperatureValue.Text = "- - -"
                lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
                lbl_AnalogRegulatorTemperatureValue.Text = "- - -"
                lbl_ADCTemperatureValue.Text = "- - -"

                ' The CType chain only passes the byte 224 to FromArgb as an Integer; each channel
                ' is 224, giving the same light grey for every label in this group.
                lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_DigitalRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_AnalogRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_ADCTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_ActualValueADC.Text = "- - -"

                lbl_ModuleSerialNumber.Text = "- - -"
                lbl_Errors.Text = "- - -"
                lbl_Warnings.Text = "- - -"
                lbl_USIInHighspeed.Text = "- - -"
                lbl_Interlocks.Text = "- - -"
                lbl_ModuleReady.Text = "- - -"
                lbl_CheckSum.Text = "- - -"
                lbl_Parameters.Text = "- - -"

                ' Status labels reuse the same grey as the temperature labels.
                lbl_Errors.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_Warnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lbl_Parameters.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

            End If
        End With
    End Sub


    ''' <summary>
    ''' The list order sets the meaning of the selected index: index 0 is the A factor and index 1
    ''' the B factor, which WriteFSP064_CorrectionFactorConfiguration depends on.
    ''' </summary>
    Private Sub MuxCorrFactorInitAndEnterItems()
        ' Clearing first keeps the two entries from being added twice if this initialisation runs
        ' more than once.
        mux_CorrFactorSelector.pcboMuxItems.Clear()
        mux_CorrFactorSelector.pcboMuxItems.Add("Act value A factor")
        mux_CorrFactorSelector.pcboMuxItems.Add("Act value B factor")
        mux_CorrFactorSelector.piMuxSelectedIndex = 0
        mux_CorrFactorSelector.pbExpandControlButtonVisible = True
        mux_CorrFactorSelector.pbchk_ExpandControl = False
        mux_CorrFactorSelector.pbInvertedOutputCheckBoxVisible = False
        mux_CorrFactorSelector.psControlName = "Correction Factor"
        mux_CorrFactorSelector.psToolTip = "Select which correction factor (A or B) has to be used. For more information about the correction factor values,please check MFU PSU Data tab."
        ' Marks the freshly initialised selector as unchanged, so the default index 0 is not shown
        ' as a pending edit.
        mux_CorrFactorSelector.ChangeAllFieldBackColorsToUnchangedFieldContent()
    End Sub


    ''' <summary>
    ''' Converts a floating correction factor into a fixed-point integer with 20 fractional bits by
    ''' scaling with 2^20. For example, 1.0 gives 1048576, and 0.9999 gives 1048471.1424, which
    ''' rounds to 1048471.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Int64

        ' CType from Double to Int64 rounds to the nearest integer, with ties to even, rather than
        ' truncating.
        Return CType(DCCT_Factor * 2 ^ 20, Int64)

    End Function


    ''' <summary>
    ''' Chooses the factor from the mux selector: index 0 uses sCorrectionFactor_A, and every other
    ''' index, not only 1, uses sCorrectionFactor_B. The chosen string is parsed, scaled to fixed
    ''' point and sent as an 8-digit hex payload.
    ''' </summary>
    Private Sub WriteFSP064_CorrectionFactorConfiguration()
        If mux_CorrFactorSelector.piMuxSelectedIndex = 0 Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_DCCT_CorrectionFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(ProjectWideVariables.sCorrectionFactor_A)), 8))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_DCCT_CorrectionFactor", mod_Convert_LongToHexString(CalculateDCCTCorrectionFactorForParameters(mod_Convert_StringToDouble(ProjectWideVariables.sCorrectionFactor_B)), 8))
        End If
    End Sub

    ''' <summary>
    ''' Hides the options this module does not use (the P2 part, expert mode and the static output
    ''' comparator) and repaints the control, so the PI controller shows only the supported
    ''' settings.
    ''' </summary>
    Private Sub InitPIController()
        PiControllerControl.psControlName = "PI controller"
        PiControllerControl.pbP2PartSupported = False
        PiControllerControl.pbchk_ExpertMode_Visible = False
        PiControllerControl.pbStaticValueOutComparatorEnable = False
        PiControllerControl.BorderStyle = System.Windows.Forms.BorderStyle.None
        PiControllerControl.Invalidate()
    End Sub

    ''' <summary>
    ''' Sends the whole temperature-controller setup as four writes in this order: set value, output
    ''' limits, PI settings and I-part comparator limits. The set value is divided by the fixed
    ''' scale before hex conversion, and the other three payloads come ready-formatted from the PI
    ''' controller control.
    ''' </summary>
    Private Sub btn_SetTempContrPIConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetTempContrPIConfiguration.Click
        ' CDbl throws if the text is not numeric; tbo_SetValue_A_Leave normally formats the text
        ' first, but that only happens once the form has fully loaded.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(CDbl(tbo_SetValue_A.Text) / 23.181818181818183, 6, 11, -11, 32, 5.122274161577754E-09))
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl.f_sPI_ControllerUoLimits())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", PiControllerControl.f_sPI_ControllerSettings())
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds())
    End Sub

    ''' <summary>
    ''' Mirrors the set button with read requests for the same four parameters in the same order,
    ''' each with an empty payload.
    ''' </summary>
    Private Sub btn_ReadTempContrPIConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadTempContrPIConfiguration.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", "")
    End Sub

    ''' <summary>
    ''' Validates and reformats the set value when focus leaves the box. The parameter name comes
    ''' from the control name minus its four-character prefix: "tbo_SetValue_A" becomes
    ''' "SetValue_A", which is used in the message text.
    ''' </summary>
    Private Sub tbo_SetValue_A_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_SetValue_A.Leave
        Dim strParameter As String
        strParameter = mod_Functions_StringRight(tbo_SetValue_A.Name, tbo_SetValue_A.Name.Length - 4)

        ' Skips validation while the form is still loading, so focus changes during setup don't
        ' trigger messages or overwrite the text.
        If bFormCompletelyLoaded = True Then
            ' Checks the entry against the limits 60 and 0, shows the unit "C°" and formats with
            ' one decimal place ("0.0").
            tbo_SetValue_A.Text = mod_Strings_CheckAndFormatValue(tbo_SetValue_A.Text, 60, 0, ("The " & strParameter & " must not"), "C°", "0.0", strParameter, False)
        End If

    End Sub

    ''' <summary>
    ''' Sends only the set value, using the same scaling and hex format as the full configuration
    ''' button, so a change to the conversion must be made in both places.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendSetValueA.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(CDbl(tbo_SetValue_A.Text) / 23.181818181818183, 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub


    ''' <summary>
    ''' Initialisation just rebuilds the graph from the current data.
    ''' </summary>
    Private Sub InitGraph()
        GenerateGraph()
    End Sub


    ''' <summary>
    ''' Rebuilds the graph from scratch each time: the point lists and the pane's curve list are
    ''' cleared first, because DrawGraph adds the four curves again and would otherwise stack
    ''' duplicates.
    ''' </summary>
    Private Sub GenerateGraph()
        zgppl_Temperature.Clear()
        zgppl_ControllerP.Clear()
        zgppl_ControllerI.Clear()
        zgppl_ControllerPI.Clear()

        zgc.GraphPane.CurveList.Clear()

        'fill data for the graph:
        For i As Integer = 1 To CType(lTemperatureControllerValuesMax, Integer)
            ' An entry whose temperature is exactly 0 counts as empty and is skipped for all four
            ' curves, so the curves stay aligned point for point.
            If strctTemperatureControllerValues(i).dTemperature <> 0 Then
                zgppl_Temperature.Add(CDbl(i), strctTemperatureControllerValues(i).dTemperature)
                zgppl_ControllerP.Add(CDbl(i), strctTemperatureControllerValues(i).dControllerP)
                zgppl_ControllerI.Add(CDbl(i), strctTemperatureControllerValues(i).dControllerI)
                zgppl_ControllerPI.Add(CDbl(i), strctTemperatureControllerValues(i).dControllerPI)

            End If
        Next i

        ' DrawGraph ends with AxisChange to rescale, and Invalidate then forces the control to
        ' repaint with the new curves.
        DrawGraph(zgc)
        zgc.Invalidate()
    End Sub


    Private Sub DrawGraph(ByVal zgc_Temp As ZedGraph.ZedGraphControl)
        Dim myPane As GraphPane = zgc_Temp.GraphPane

        ' Set the title and axis labels
        myPane.Title.Text = "Temperature values"

        myPane.XAxis.Title.Text = "Time"
        myPane.YAxis.Title.Text = "Temperature"
        myPane.Y2Axis.Title.Text = "Controller values"

        ' AddCurve takes the point lists filled by GenerateGraph, so this must be called after
        ' they are filled.
        Dim myCurve_Temp As LineItem = myPane.AddCurve("Temperature Value", zgppl_Temperature, Color.Blue, SymbolType.None)
        Dim myCurve_ControllerP As LineItem = myPane.AddCurve("Controller P Out", zgppl_ControllerP, Color.Purple, SymbolType.None)
        Dim myCurve_ControllerI As LineItem = myPane.AddCurve("Controller I Out", zgppl_ControllerI, Color.Red, SymbolType.None)
        Dim myCurve_ControllerPI As LineItem = myPane.AddCurve("Controller PI Out", zgppl_ControllerPI, Color.GreenYellow, SymbolType.None)

        'Background of ZgC
        myPane.Chart.Fill = New Fill(Color.White)
        ' Only the controller outputs are moved to Y2; the temperature curve stays on the primary
        ' Y axis.
        myCurve_ControllerP.IsY2Axis = True
        myCurve_ControllerI.IsY2Axis = True
        myCurve_ControllerPI.IsY2Axis = True

        ' The X axis starts at 0 even though the first plotted sample is at index 1.
        myPane.XAxis.Scale.Min = 0
        myPane.XAxis.MajorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.Color = Color.White

        myPane.YAxis.MajorGrid.IsZeroLine = True
        myPane.YAxis.MajorGrid.IsVisible = True
        myPane.YAxis.MajorGrid.Color = Color.White

        myPane.YAxis.Scale.MinAuto = True
        myPane.YAxis.Scale.MaxAuto = True

        'Second Y Axis
        myPane.Y2Axis.IsVisible = True
        myPane.Y2Axis.Scale.FontSpec.FontColor = Color.Red
        myPane.Y2Axis.Title.FontSpec.FontColor = Color.Red

        myPane.Y2Axis.MajorTic.IsOpposite = False
        myPane.Y2Axis.MinorTic.IsOpposite = False
        myPane.Y2Axis.MajorGrid.IsVisible = True

        ' The Y2 scale is fixed at -12 to +12, so controller outputs outside that range are drawn
        ' off the visible area until the user pans or zooms.
        myPane.Y2Axis.Scale.Align = AlignP.Inside
        myPane.Y2Axis.Scale.Max = 12
        myPane.Y2Axis.Scale.Min = -12

        zgc_Temp.IsShowHScrollBar = True
        zgc_Temp.IsShowVScrollBar = True
        ' Scroll bars, pan and zoom are enabled in both directions, and the scroll range follows
        ' the data.
        zgc_Temp.IsAutoScrollRange = True

        zgc_Temp.IsEnableHPan = True
        zgc_Temp.IsEnableHZoom = True

        zgc_Temp.IsEnableVPan = True
        zgc_Temp.IsEnableVZoom = True

        ' Update the graph
        zgc_Temp.AxisChange()

    End Sub


    ''' <summary>
    ''' Stages each interlock in the list control's properties and commits it with
    ''' AddNewInterlockToInterlockList, so each block restates the properties it needs. Five
    ''' interlocks are added here, matching the five indexes that
    ''' WriteFSP011_InterlockMasksConfiguration reads back.
    ''' </summary>
    Private Sub InitInterlockListControl()

        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControl.piMaxNumberOfTripLines = 1
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        '1. Comp Neg 2 Average (Channel 4)	-10.2 Trip if value is lower
        '2. Comp Neg 1 (Channel 3)	-10.2 Trip if value is lower
        '3. Comp Pos 2 Average (Channel 2)	10.2 Trip if value is higher
        '4. Comp Pos 1 (Channel 1)	10.2 Trip if value is higher

        InterlocklistControl.piInterlockType = 1
        ' The TFT display name is copied from the interlock name, so both always match for these
        ' entries.
        InterlocklistControl.psInterlockName = "Comp Neg 2 Average (Channel 4)"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        ' A negative comparator with threshold -10.2 corresponds to the "trip if value is lower"
        ' case in the table above.
        InterlocklistControl.pbInterlockComparatorValuePositive = False
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10.2
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        ' Every interlock starts with pending and memorized capture on; the mask write later sets
        ' a bit only where capture has been turned off.
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        ' Commits the staged properties as a new list entry; the next block then overwrites the
        ' same properties for the following interlock.
        InterlocklistControl.AddNewInterlockToInterlockList()

        InterlocklistControl.piInterlockType = 1
        InterlocklistControl.psInterlockName = "Comp Neg 1 (Channel 3)"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pbInterlockComparatorValuePositive = False
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10.2
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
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
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToInterlockList()

        InterlocklistControl.piInterlockType = 1
        InterlocklistControl.psInterlockName = "Comp Pos 2 Average (Channel 2)"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        ' A positive comparator with threshold +10.2 corresponds to the "trip if value is higher"
        ' case in the table above.
        InterlocklistControl.pbInterlockComparatorValuePositive = True
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.2
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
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
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToInterlockList()

        InterlocklistControl.piInterlockType = 1
        InterlocklistControl.psInterlockName = "Comp Pos 1 (Channel 1)"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pbInterlockComparatorValuePositive = True
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.2
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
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
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToInterlockList()

        'DCCT Error	  digital interlock form FPGA

        InterlocklistControl.piInterlockType = 2
        ' This digital interlock does not set pbHWDisableJumperAvailable or
        ' pbInterlockComparatorValuePositive, so it keeps the values staged for the previous
        ' interlock (False and True).
        InterlocklistControl.psInterlockName = "DCCT Error"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        ' Unlike the comparator interlocks, this one is staged as armed by the hardware jumper, in
        ' both its set and actual value.
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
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
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToInterlockList()

    End Sub

    ''' <summary>
    ''' Writes the capture masks into module RAM straight from the current interlock list settings.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    ''' <summary>
    ''' Builds two mask bytes from the five interlocks in the list. For each index 0 to 4, the
    ''' control loads that entry's data, and the bit value for that index is added to a mask when
    ''' the entry's pending or memorized capture is off.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim lAllPendingInterlocksValues As Long = 0
        Dim lAllMemorizedInterlocksValues As Long = 0
        Dim i As Integer

        For i = 0 To 4
            InterlocklistControl.piInterlockBitIndex = i
            ' Loads the entry selected by piInterlockBitIndex back into the control's properties,
            ' so the capture flags read below belong to interlock i.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The negation sets a bit for interlocks that are not captured, so a mask of 0 means
            ' every interlock is captured.
            lAllPendingInterlocksValues += mod_Functions_GenerateBitValue(i, (Not InterlocklistControl.pbCapturePendingInterlock))
            lAllMemorizedInterlocksValues += mod_Functions_GenerateBitValue(i, (Not InterlocklistControl.pbCaptureMemorizedInterlock))

        Next i

        ' The payload puts the memorized mask first and the pending mask second, each as 2 hex
        ' digits; swapping the order would exchange the two masks in the module.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", (mod_Convert_LongToHexString(lAllMemorizedInterlocksValues, 2) & mod_Convert_LongToHexString(lAllPendingInterlocksValues, 2)))

    End Sub

    ''' <summary>
    ''' Fills the data-logger channel list. DataLogger_RecordData later matches the substrings
    ''' "supply", "Comp.", "Temperature" and "Main 18Bit ADC" in these names, so renaming an entry
    ''' can change which reading is requested.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim strLocalDataLoggerListEntry As New List(Of String)
        strLocalDataLoggerListEntry.Clear()

        strLocalDataLoggerListEntry.Add("Disabled")
        strLocalDataLoggerListEntry.Add("Temperature environment")
        strLocalDataLoggerListEntry.Add("Temperature regulator")
        strLocalDataLoggerListEntry.Add("Temperature FPGA")
        strLocalDataLoggerListEntry.Add("Temperature ADC frontend")
        strLocalDataLoggerListEntry.Add("+1,2V supply")
        strLocalDataLoggerListEntry.Add("+2,5V supply")
        strLocalDataLoggerListEntry.Add("+3,3V supply")
        strLocalDataLoggerListEntry.Add("+5,0V supply")
        strLocalDataLoggerListEntry.Add("+12,0V supply")
        strLocalDataLoggerListEntry.Add("-12,0V supply")
        ' The Vref entry still contains "supply", so it is served by the supply-monitoring read.
        strLocalDataLoggerListEntry.Add("+2,75 supply (Vref)")
        strLocalDataLoggerListEntry.Add("Main 18Bit ADC")
        strLocalDataLoggerListEntry.Add("Comp. direct value pos.")
        strLocalDataLoggerListEntry.Add("Comp. filtered value pos.")
        strLocalDataLoggerListEntry.Add("Comp. direct value neg.")
        strLocalDataLoggerListEntry.Add("Comp. filtered value neg.")
        strLocalDataLoggerListEntry.Add("Comp. direct value thresh. pos.")
        strLocalDataLoggerListEntry.Add("Comp. filtered value thresh. pos.")
        strLocalDataLoggerListEntry.Add("Comp. direct value thresh. neg.")
        strLocalDataLoggerListEntry.Add("Comp. filtered value thresh. neg.")

        ' Hands the complete list to the data-logger user control in one assignment after it has
        ' been filled.
        UserControl_DataLogger.plstDataLoggerEntrys = strLocalDataLoggerListEntry

    End Sub

    ''' <summary>
    ''' Requests fresh readings for each logger channel this form owns, but only while the logger is
    ''' capturing and the device is open. Nothing is sent here if either flag is off.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            If ProjectWideVariables.bFT_DeviceOpen = True Then
                'check whether data logger is enabled for this parameter
                For i = 1 To 20 Step 1
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        ' The first matching substring wins: "supply" is tested before "Comp.",
                        ' "Temperature" and "Main 18Bit ADC". Each matching channel queues its own
                        ' read, so two supply channels queue FSP050 twice in one pass.
                        If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Comp.") Then
                            ' Comparator channels need two reads, the poti values and the
                            ' comparator values, queued in that order.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Temperature") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Main 18Bit ADC") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                        End If

                    End If
                Next i
            End If
        End If
    End Sub


End Class
End Namespace
