' Code-behind for one module's configuration form covering a temperature set value, a
' temperature/controller graph, the interlock list and data-logger polling. Set values and
' interlock masks are turned into hex strings and queued with mod_Events_WriteIntoUSBSendBuffer,
' addressed by strctModulePosition. The graph is rebuilt from the shared
' strctTemperatureControllerValues array into four point lists, which DrawGraph then attaches as
' curves. InitInterlockListControl must fill InterlocklistControl with five entries before
' WriteFSP011_InterlockMasksConfiguration can read indexes 0 to 4 back. The data logger's entry
' names are matched by substring in DataLogger_RecordData, so the two must stay in step.
Imports ZedGraph

Namespace Power_Config_Advanced
Partial Class frm_ADCII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Validates and reformats the set value when the text box loses focus, so later readers such
    ''' as btn_SendSetValueA_Click see formatted text.
    ''' </summary>
    Private Sub tbo_SetValue_A_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValue_A.Leave
        Dim psParameterName As String
        ' Asks for the right-hand Name.Length - 4 characters of the control name. For
        ' "tbo_SetValue_A" (14 characters) that is 10 characters, "SetValue_A", which is used in
        ' the validation message and as the parameter name.
        psParameterName = mod_Functions_StringRight(tbo_SetValue_A.Name, tbo_SetValue_A.Name.Length - 4)
        ' Nothing is checked until bFormCompletelyLoaded is set, so Leave events raised while the
        ' form is still being built leave the text as it is. The checked and formatted result
        ' overwrites the box.
        If bFormCompletelyLoaded Then tbo_SetValue_A.Text = mod_Strings_CheckAndFormatValue(tbo_SetValue_A.Text, 60, 0, "The " & psParameterName & " must not", "C°", "0.0", psParameterName, False)
    End Sub

    Private Sub btn_SendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendSetValueA.Click
        ' The text is implicitly converted to Double and divided by a fixed constant, then encoded
        ' to hex with the given conversion parameters and queued as a write of FSP030_SetValue_A
        ' for this module's USI and module numbers. Text that cannot be converted to Double raises
        ' an exception here.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(tbo_SetValue_A.Text / 23.181818181818183, 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

#Region " Graph"
    ''' <summary>
    ''' Graph start-up runs the same full rebuild as any later refresh.
    ''' </summary>
    Private Sub InitGraph()
        GenerateGraph()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart from strctTemperatureControllerValues. Data, curves, axes and scale
    ''' are all recomputed on every call.
    ''' </summary>
    Private Sub GenerateGraph()
        Dim i As Integer
        ' The four point lists are shared fields. They must be emptied first, or the points from
        ' earlier calls would pile up.
        zgppl_Temperature.Clear()
        zgppl_ControllerP.Clear()
        zgppl_ControllerI.Clear()
        zgppl_ControllerPI.Clear()

        'delete old values
        zgc.GraphPane.CurveList.Clear()

        'Generate Array of values
        For i = 1 To lTemperatureControllerValuesMax
            If strctTemperatureControllerValues(i).dTemperature <> 0 Then
                zgppl_Temperature.Add(CDbl(i), strctTemperatureControllerValues(i).dTemperature)
                zgppl_ControllerP.Add(CDbl(i), strctTemperatureControllerValues(i).dControllerP)
                zgppl_ControllerI.Add(CDbl(i), strctTemperatureControllerValues(i).dControllerI)
                zgppl_ControllerPI.Add(CDbl(i), strctTemperatureControllerValues(i).dControllerPI)
            End If
        Next

        'Draw Graph
        DrawGraph(zgc)

        'invalidate graph
        zgc.Invalidate()
    End Sub

    ''' <summary>
    ''' Configures the pane, adds one curve per point list and recalculates the axis ranges.
    ''' GenerateGraph clears CurveList before each call, which keeps curves from being duplicated.
    ''' </summary>
    Private Sub DrawGraph(ByVal zgc_Temp As ZedGraph.ZedGraphControl)
        'Get a reference to the GraphPane
        Dim pane As GraphPane = zgc_Temp.GraphPane

        'Set the titles and axis labels
        pane.Title.Text = "Temperature values"
        pane.XAxis.Title.Text = "Time"
        pane.YAxis.Title.Text = "Temperature"
        pane.Y2Axis.Title.Text = "Controller values"

        'Add the curve
        Dim myCurve_Temp As LineItem = pane.AddCurve("Temperature Value", zgppl_Temperature, Color.Blue, SymbolType.None)
        Dim myCurve_P As LineItem = pane.AddCurve("Controller P Out", zgppl_ControllerP, Color.Purple, SymbolType.None)
        Dim myCurve_I As LineItem = pane.AddCurve("Controller I Out", zgppl_ControllerI, Color.Red, SymbolType.None)
        Dim myCurve_PI As LineItem = pane.AddCurve("Controller PI Out", zgppl_ControllerPI, Color.GreenYellow, SymbolType.None)

        'Fill the axis background 
        pane.Chart.Fill = New Fill(Color.White)

        ' These three flags move the controller curves onto Y2, so they use its fixed -12 to 12
        ' scale instead of the temperature autoscale.
        myCurve_P.IsY2Axis = True
        myCurve_I.IsY2Axis = True
        myCurve_PI.IsY2Axis = True

        'X-Achse
        pane.XAxis.Scale.Min = 0 'Always Begin @ Zero

        pane.XAxis.MajorGrid.IsVisible = True ' activate X-Axis Main Grid
        pane.XAxis.MajorGrid.Color = Color.White

        ' Y-Axis
        pane.YAxis.MajorGrid.IsZeroLine = True
        pane.YAxis.MajorGrid.IsVisible = True ' activate Y-Axis Main Grid
        pane.YAxis.MajorGrid.Color = Color.White

        ' Only the primary Y axis autoscales, so its range follows the temperature data alone.
        pane.YAxis.Scale.MinAuto = True ' Low autoscale
        pane.YAxis.Scale.MaxAuto = True ' High autoscale

        ' Y2-Axis
        pane.Y2Axis.IsVisible = True 'Aktivate second Y Axis 
        pane.Y2Axis.Scale.FontSpec.FontColor = Color.Red
        pane.Y2Axis.Title.FontSpec.FontColor = Color.Red
        ' With IsOpposite off, the Y2 tic marks are drawn only on the Y2 side and not mirrored
        ' onto the primary axis.
        pane.Y2Axis.MajorTic.IsOpposite = False ' fix the major tics of the Y2 axis
        pane.Y2Axis.MinorTic.IsOpposite = False ' fix the minor tics of the Y2 axis
        pane.Y2Axis.MajorGrid.IsVisible = True
        pane.Y2Axis.Scale.Align = AlignP.Inside
        ' The fixed Y2 range means controller values outside -12 to 12 are drawn past the visible
        ' area. The user has to pan or zoom to see them.
        pane.Y2Axis.Scale.Max = 12
        pane.Y2Axis.Scale.Min = -12

        ' Scroll bars, pan and zoom in both directions let the user inspect parts of the plot.
        ' IsAutoScrollRange sizes the scroll range from the data.
        zgc_Temp.IsShowHScrollBar = True
        zgc_Temp.IsShowVScrollBar = True
        zgc_Temp.IsAutoScrollRange = True
        zgc_Temp.IsEnableHPan = True
        zgc_Temp.IsEnableHZoom = True
        zgc_Temp.IsEnableVPan = True
        zgc_Temp.IsEnableVZoom = True

        ' Calculate the Axis Scale Ranges
        zgc_Temp.AxisChange()
    End Sub
#End Region

#Region "Interlock List"

    ''' <summary>
    ''' Fills the interlock list control with five fixed entries. For each entry, the control's
    ''' staging properties are set and then AddNewInterlockToInterlockList is called.
    ''' WriteFSP011_InterlockMasksConfiguration relies on there being exactly five entries.
    ''' </summary>
    Private Sub InitInterlockListControl()
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControl.piMaxNumberOfTripLines = 1
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        ' The new-interlock-model option is forced on while its checkbox is hidden, so the user
        ' cannot change it.
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        'Interlock 4
        InterlocklistControl.piInterlockType = 1
        ' Entries are added in order from channel 4 down to channel 1, followed by the DCCT error
        ' entry. The order in which they are added determines their position in the list.
        InterlocklistControl.psInterlockName = "Comp Neg 2 Average (Channel 4)"
        ' The display name is copied from psInterlockName, so the name must be assigned before
        ' this line.
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0 '0Ohm
        InterlocklistControl.pdInterlockFilterCValue = 0 '0 µF
        ' Negative comparators use ValuePositive False with a threshold of -10.2. The positive
        ' ones further down use True with +10.2.
        InterlocklistControl.pbInterlockComparatorValuePositive = False
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10.2
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        ' Trip line connections are fixed here and cannot be edited by the user.
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        ' Each entry starts out neither pending nor memorized, with both pending and memorized
        ' capture turned on. With capture on, its bits stay clear in the masks that are written
        ' later.
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        'add first interlock
        InterlocklistControl.AddNewInterlockToInterlockList()

        'Interlock 3
        InterlocklistControl.piInterlockType = 1
        ' Same settings as the channel 4 entry. Only the name changes.
        InterlocklistControl.psInterlockName = "Comp Neg 1 (Channel 3)"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0 '0Ohm
        InterlocklistControl.pdInterlockFilterCValue = 0 '0 µF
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

        'add interlock
        InterlocklistControl.AddNewInterlockToInterlockList()

        'Interlock 2
        InterlocklistControl.piInterlockType = 1
        ' Positive comparator entry: the polarity flag and the threshold sign flip compared with
        ' the two negative entries above.
        InterlocklistControl.psInterlockName = "Comp Pos 2 Average (Channel 2)"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0 '0Ohm
        InterlocklistControl.pdInterlockFilterCValue = 0 '0 µF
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

        'Interlock 1
        InterlocklistControl.piInterlockType = 1
        ' Same settings as the channel 2 entry. Only the name changes.
        InterlocklistControl.psInterlockName = "Comp Pos 1 (Channel 1)"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0 '0Ohm
        InterlocklistControl.pdInterlockFilterCValue = 0 '0 µF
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

        'Software Active DCCT Error Interlock
        InterlocklistControl.piInterlockType = 2
        ' This entry is type 2 instead of 1 and is armed through the jumper set and actual values.
        ' It does not assign pbHWDisableJumperAvailable or pbInterlockComparatorValuePositive, so
        ' it takes whatever values the control holds after the channel 1 block.
        InterlocklistControl.psInterlockName = "DCCT Error"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
        InterlocklistControl.pdInterlockFilterRValue = 0 '0Ohm
        InterlocklistControl.pdInterlockFilterCValue = 0 '0 µF
        ' A threshold of 0 is given for this entry, unlike the ±10.2 of the comparator entries.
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
    ''' Sends the current capture settings of the interlock list to the module.
    ''' </summary>
    Private Sub btn_WriteInterlockSettingsIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockSettingsIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    ''' <summary>
    ''' Builds two bit masks over interlock indexes 0 to 4 and sends them in a single FSP011 write.
    ''' A bit is added when capture is turned off, so a set bit marks an interlock that is excluded.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim plPendingInterlocksMask As Long
        Dim plMemorizedInterlocksMask As Long
        Dim i_Int As Integer

        'Set the masks
        plPendingInterlocksMask = 0
        plMemorizedInterlocksMask = 0

        'Loop through full interlocklist
        For i_Int = 0 To 4
            ' For each index, piInterlockBitIndex is set and the list is then read with -1. The
            ' capture flags read below belong to that index, so the order of these two calls
            ' matters.
            InterlocklistControl.piInterlockBitIndex = i_Int
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            'if the interlock is capturable? then set value and create mask
            plPendingInterlocksMask = plPendingInterlocksMask + mod_Functions_GenerateBitValue(i_Int, InterlocklistControl.pbCapturePendingInterlock = False)
            plMemorizedInterlocksMask = plMemorizedInterlocksMask + mod_Functions_GenerateBitValue(i_Int, InterlocklistControl.pbCaptureMemorizedInterlock = False)
        Next i_Int

        'Transmit the Data
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(plMemorizedInterlocksMask, 2) & mod_Convert_LongToHexString(plPendingInterlocksMask, 2))
    End Sub

#End Region

    ''' <summary>
    ''' Defines the data logger's selectable channel names. DataLogger_RecordData decides which read
    ''' to request by searching these names for "supply", "Comp.", "Temperature" or "Main 18Bit
    ''' ADC", so renaming an entry changes what gets polled.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim plElementList As New List(Of String)
        plElementList.Clear()
        ' "Disabled" contains none of the searched substrings, so a channel set to it never
        ' triggers a read.
        plElementList.Add("Disabled")
        plElementList.Add("Temperature environment")
        plElementList.Add("Temperature regulator")
        plElementList.Add("Temperature FPGA")
        plElementList.Add("Temperature ADC frontend")
        ' The seven supply entries, including "+2,75 supply (Vref)", all contain "supply" and
        ' share one FSP050 read.
        plElementList.Add("+1,2V supply")
        plElementList.Add("+2,5V supply")
        plElementList.Add("+3,3V supply")
        plElementList.Add("+5,0V supply")
        plElementList.Add("+12,0V supply")
        plElementList.Add("-12,0V supply")
        plElementList.Add("+2,75 supply (Vref)")
        plElementList.Add("Main 18Bit ADC")
        ' The eight comparator entries all start with "Comp.", which selects the FSP051 and FSP052
        ' reads.
        plElementList.Add("Comp. direct value pos.")
        plElementList.Add("Comp. filtered value pos.")
        plElementList.Add("Comp. direct value neg.")
        plElementList.Add("Comp. filtered value neg.")
        plElementList.Add("Comp. direct value thresh. pos.")
        plElementList.Add("Comp. filtered value thresh. pos.")
        plElementList.Add("Comp. direct value thresh. neg.")
        plElementList.Add("Comp. filtered value thresh. neg.")
        UserControl_DataLogger.plstDataLoggerEntrys = plElementList
    End Sub

    ''' <summary>
    ''' On each call, while logging is active and the USB device is open, queues read requests for
    ''' every in-use logger channel owned by this form. Channels 1 to 20 are checked, and the
    ''' request type is chosen from the channel's current name.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            If ProjectWideVariables.bFT_DeviceOpen = True Then
                ' Requests are not de-duplicated. Two channels in the same group, for example two
                ' supplies, queue the same FSP050 read twice in one pass.
                For i = 1 To 20
                    ' A channel belongs to this form when Me.Name contains the form name stored in
                    ' the channel. VB's And evaluates both sides here.
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        ' The branches are tested in order and the first match wins. A name
                        ' containing both "supply" and another key is handled as a supply.
                        If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") = True Then
                            'read all supplies (FSP050)
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Comp.") = True Then
                            'read all comparator values (FSP051, FSP052)
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            ' Comparator channels queue two reads in turn: FSP051 first, then
                            ' FSP052.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Temperature") = True Then
                            'read all temperatures (FSP053)
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Main 18Bit ADC") = True Then
                            'read all FAV ADC values
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                        End If
                    End If
                Next i
            End If
        End If
    End Sub

End Class
End Namespace
