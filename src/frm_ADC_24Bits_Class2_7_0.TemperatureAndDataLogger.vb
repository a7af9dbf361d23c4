' Drives one 24-bit ADC module's temperature-controller, data-logger, data-storage and calibration
' tabs on this form. Button handlers queue WR or RD requests into the USB send buffer, each
' addressed by the form's USI and module number and naming an FSPxxx parameter;
' PiControllerControl supplies the hex payloads for the controller limits and settings.
' GenerateGraph rebuilds four shared ZedGraph point lists from the stored controller samples and
' hands them to DrawGraph. The data-logger pair works by channel name: DataLogger_RecordData
' queues the reads a logged channel needs, and DataLogger_Fill copies the matching form field into
' each slot this form owns. DataStorage_Init and ADCCalibration_Init configure user controls with
' this module's position and parameter names.
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Strings
Imports ZedGraph
Imports ACU_Controls
Imports System.Windows.Forms.DataVisualization.Charting

Imports System.IO.Ports

Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Variables"

#Region "Threshold/ActualValue comparator"

#End Region

#End Region

#Region "Temperature Controller Config"
    ''' <summary>
    ''' Handles two buttons. Sends the set value and the three PI controller blocks as four separate
    ''' WR requests, in the same parameter order that the read handler requests them.
    ''' </summary>
    Private Sub btn_SetTempContrPIConfiguration_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) _
     Handles btn_SetTempContrPIConfiguration.Click, btn_SendTempContrConfig.Click

        ' The entered value is divided by the constant before hex conversion; for 25.5 the
        ' quotient is 25.5 / 23.1818... = 1.1, and that is what gets encoded. CDbl raises an
        ' exception if the text box does not hold a number.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", _
        mod_Convert_DoubleToHexString(CDbl(tbo_SetValue_A.Text) / 23.181818181818183, 6, 11, -11, 32, 5.122274161577754E-09)))

        ' The payload strings for FSP073 to FSP075 come entirely from PiControllerControl, so this
        ' form does no conversion for them.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", _
        PiControllerControl.f_sPI_ControllerUoLimits()))

        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", _
        PiControllerControl.f_sPI_ControllerSettings()))

        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", _
        PiControllerControl.f_sI_DisableComparatorThresholds()))

    End Sub

    ''' <summary>
    ''' Handles two buttons. Queues RD requests with an empty payload for the same four parameters
    ''' the set handler writes; it only queues them and does not wait for or process any reply.
    ''' </summary>
    Private Sub btn_ReadTempContrPIConfiguration_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) _
     Handles btn_ReadTempContrPIConfiguration.Click, btn_ReadTempContrConfig.Click

        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", ""))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", ""))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", ""))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", ""))

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the set-value box and replaces its text with whatever
    ''' mod_Strings_CheckAndFormatValue returns.
    ''' </summary>
    Private Sub tbo_SetValue_A_Leave(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                              Handles tbo_SetValue_A.Leave


        Dim sTextboxName As String

        ' Strips the four-character prefix from the control name for use in the message:
        ' "tbo_SetValue_A" has 14 characters, so its rightmost 10 are kept, giving "SetValue_A".
        sTextboxName = mod_Functions_StringRight(tbo_SetValue_A.Name, tbo_SetValue_A.Name.Length - 4)

        ' Skipped until the form has finished loading, so a Leave event raised during setup does
        ' not run the check.
        If bFormCompletelyLoaded Then
            ' Passes 60.0 and 0.0, the message start "The SetValue_A must not", the unit text and
            ' the "0.0" format; the resulting text is what CDbl later parses in both send
            ' handlers.
            tbo_SetValue_A.Text = mod_Strings_CheckAndFormatValue(tbo_SetValue_A.Text, 60.0, 0.0,
                                                 "The " & sTextboxName & " must not", "C°", "0.0",
                                                 sTextboxName, False)
        End If


    End Sub

    ''' <summary>
    ''' Sends only the set value, using the same conversion and constants as the full configuration
    ''' send, so the two calls must be changed together.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) _
 Handles btn_SendSetValueA.Click

        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", _
            mod_Convert_DoubleToHexString(CDbl(tbo_SetValue_A.Text) / 23.181818181818183, 6, 11, -11, 32, 5.122274161577754E-09)))

    End Sub

#End Region

#Region "Temperature Controller Data + Graph"
    ''' <summary>
    ''' Initial graph setup is the same full rebuild that GenerateGraph performs.
    ''' </summary>
    Private Sub InitGraph()

        GenerateGraph()


    End Sub

    ''' <summary>
    ''' Rebuilds the chart from scratch on each call rather than appending, so it can be called
    ''' repeatedly without duplicating points or curves.
    ''' </summary>
    Private Sub GenerateGraph()
        Dim i As Integer


        ' The four point lists are form fields shared with DrawGraph; clearing them drops the
        ' points of the previous rebuild.
        zgppl_Temperature.Clear()
        zgppl_ControllerP.Clear()
        zgppl_ControllerI.Clear()
        zgppl_ControllerPI.Clear()

        ' DrawGraph adds four new curves every time; without this clear the pane would gain
        ' another set of curves on each rebuild.
        zgc.GraphPane.CurveList.Clear()

        ' Walks the sample array from index 1 up to lTemperatureControllerValuesMax inclusive;
        ' index 0 is never plotted, and the index itself becomes the X value.
        For i = 1 To CInt(lTemperatureControllerValuesMax)
            If strctTemperatureControllerValues(i).dTemperature <> 0 Then

                zgppl_Temperature.Add(i, strctTemperatureControllerValues(i).dTemperature)
                zgppl_ControllerP.Add(i, strctTemperatureControllerValues(i).dControllerP)
                zgppl_ControllerI.Add(i, strctTemperatureControllerValues(i).dControllerI)
                zgppl_ControllerPI.Add(i, strctTemperatureControllerValues(i).dControllerPI)

            End If
        Next i

        ' Curves and axis settings are applied first, then Invalidate makes the control repaint
        ' with them.
        DrawGraph(zgc)
        zgc.Invalidate()

    End Sub

    ''' <summary>
    ''' Sets the titles, binds the four shared point lists as curves, and configures the axes and
    ''' pan/zoom behaviour on the control passed in.
    ''' </summary>
    Private Sub DrawGraph(ByVal zgc_Temp As ZedGraph.ZedGraphControl)

        Dim oGraphPane As ZedGraph.GraphPane
        oGraphPane = zgc_Temp.GraphPane

        oGraphPane.Title.Text = "Temperature values"
        oGraphPane.XAxis.Title.Text = "Time"
        oGraphPane.YAxis.Title.Text = "Temperature"
        oGraphPane.Y2Axis.Title.Text = "Controller values"

        Dim myCurve_Temperature As LineItem
        Dim myCurve_P As LineItem
        Dim myCurve_I As LineItem
        Dim myCurve_PI As LineItem

        ' Temperature uses the left Y axis; the three controller outputs are moved to Y2 below, so
        ' their range does not change the temperature scale.
        myCurve_Temperature = oGraphPane.AddCurve("Temperature Value", zgppl_Temperature, Color.Blue, SymbolType.None)
        myCurve_P = oGraphPane.AddCurve("Controller P Out", zgppl_ControllerP, Color.Purple, SymbolType.None)
        myCurve_I = oGraphPane.AddCurve("Controller I Out", zgppl_ControllerI, Color.Red, SymbolType.None)
        myCurve_PI = oGraphPane.AddCurve("Controller PI Out", zgppl_ControllerPI, Color.GreenYellow, SymbolType.None)

        oGraphPane.Chart.Fill = New Fill(Color.White)

        myCurve_P.IsY2Axis = True
        myCurve_I.IsY2Axis = True
        myCurve_PI.IsY2Axis = True

        oGraphPane.XAxis.Scale.Min = 0
        oGraphPane.XAxis.MajorGrid.IsVisible = True
        oGraphPane.XAxis.MajorGrid.Color = Color.White

        oGraphPane.YAxis.MajorGrid.IsZeroLine = True
        oGraphPane.YAxis.MajorGrid.IsVisible = True
        oGraphPane.YAxis.MajorGrid.Color = Color.White
        ' The left axis autoscales to the temperature data, while the Y2 axis gets a fixed range
        ' below.
        oGraphPane.YAxis.Scale.MinAuto = True
        oGraphPane.YAxis.Scale.MaxAuto = True

        oGraphPane.Y2Axis.IsVisible = True

        oGraphPane.Y2Axis.Scale.FontSpec.FontColor = Color.Red
        oGraphPane.Y2Axis.Title.FontSpec.FontColor = Color.Red

        ' With IsOpposite off, the Y2 tics are not mirrored onto the opposite side of the chart.
        oGraphPane.Y2Axis.MajorTic.IsOpposite = False
        oGraphPane.Y2Axis.MinorTic.IsOpposite = False

        oGraphPane.Y2Axis.MajorGrid.IsVisible = True
        oGraphPane.Y2Axis.Scale.Align = AlignP.Inside
        ' Controller outputs are shown between -12 and 12; values outside that band stay out of
        ' view until the user pans or zooms.
        oGraphPane.Y2Axis.Scale.Max = 12
        oGraphPane.Y2Axis.Scale.Min = -12

        zgc_Temp.IsShowHScrollBar = True
        zgc_Temp.IsShowVScrollBar = True
        zgc_Temp.IsAutoScrollRange = True
        zgc_Temp.IsEnableHPan = True
        zgc_Temp.IsEnableHZoom = True
        zgc_Temp.IsEnableVPan = True
        zgc_Temp.IsEnableVZoom = True

        ' AxisChange recalculates the scales from the new curves; without it the autoscaled axes
        ' would keep their previous ranges.
        zgc_Temp.AxisChange()

    End Sub
#End Region

#Region "DataLogger"
    ''' <summary>
    ''' Supplies the channel names offered by the data-logger control. DataLogger_Fill matches these
    ''' strings exactly and DataLogger_RecordData matches substrings of them, so renaming an entry
    ''' here needs the same change in both methods.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim data_source As List(Of String) = New List(Of String)
        data_source.Clear()
        ' "Disabled" has no case in DataLogger_Fill and contains none of the substrings tested in
        ' DataLogger_RecordData, so a slot set to it gets no value and triggers no read.
        data_source.Add("Disabled")
        data_source.Add("Temperature environment")
        data_source.Add("Temperature regulator")
        data_source.Add("Temperature FPGA")
        data_source.Add("Temperature ADC frontend")
        data_source.Add("+1,2V supply")
        data_source.Add("+2,5V supply")
        data_source.Add("+3,3V supply")
        data_source.Add("+5,0V supply")
        data_source.Add("+15,0V supply")
        data_source.Add("-15,0V supply")
        data_source.Add("+2,75 supply (Vref)")
        data_source.Add("Main 24Bit ADC")
        data_source.Add("Interl. direct value pos.")
        data_source.Add("Interl. filtered value pos.")
        data_source.Add("Interl. direct value neg.")
        data_source.Add("Interl. filtered value neg.")
        data_source.Add("Interl. direct value thresh. pos.")
        data_source.Add("Interl. filtered value thresh. pos.")
        data_source.Add("Interl. direct value thresh. neg.")
        data_source.Add("Interl. filtered value thresh. neg.")
        UserControl_DataLogger.plstDataLoggerEntrys = data_source
    End Sub
    ''' <summary>
    ''' Queues the module reads needed to refresh the channels this form logs; it stores no values
    ''' itself, because copying values into the slots is done by DataLogger_Fill.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As Object, e As System.EventArgs)
        ' Nothing is queued unless logging is active and the USB device is open.
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            If ProjectWideVariables.bFT_DeviceOpen Then
                ' The logger slots are numbered 1 to 20, matching the loop in DataLogger_Fill.
                For i As Integer = 1 To 20 Step 1
                    ' A slot belongs to this form when this form's Name contains the slot's owner
                    ' string. A read is queued for each matching slot, so two slots in the same
                    ' group queue the same read twice.
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        'So configure the logger acordingly
                        If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") Then
                            ' The tests run in order, and the first substring found decides the
                            ' request: "+2,75 supply (Vref)" lands here through "supply", while
                            ' "Interl. direct value thresh. pos." skips this branch and takes the
                            ' "Interl." branch.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", ""))
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Interl.") Then
                            ' Every interlock channel queues both FSP051 and FSP052, whichever of
                            ' the eight interlock names it has.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", ""))
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", ""))
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Temperature") Then
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", ""))
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Main 24Bit ADC") Then
                            ' This is the same FSP063 parameter that ADCCalibration_Init hands to
                            ' the calibration control as its result parameter.
                            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", ""))
                        End If
                    End If
                Next i
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the form's current field value into every slot this form owns, together with the unit
    ''' and display format for that channel.
    ''' </summary>
    Private Sub DataLogger_Fill()
        For i As Integer = 1 To 20 Step 1
            If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                ' Matching is by exact, case-sensitive string; any name not listed here, including
                ' "Disabled", leaves the slot's value, unit and format unchanged.
                Select Case FriendGlobal_strctDataLogger(i).sDLCurrentChannelName
                    ' Supply voltages use the "0.00" format, which renders 3.2987 as "3.30".
                    Case "+1,2V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    Case "+15,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos15_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    Case "-15,0V supply"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerNeg15_0V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.00"
                    ' Interlock inputs and thresholds get three decimals, one more than the supply
                    ' voltages.
                    Case "Interl. direct value thresh. pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    Case "Interl. filtered value thresh. pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    Case "Interl. direct value thresh. neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    Case "Interl. filtered value thresh. neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dThresholdAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    Case "Interl. direct value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    Case "Interl. filtered value pos."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    Case "Interl. direct value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    Case "Interl. filtered value neg."
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dInputAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "0.000"
                    ' Temperatures use "00": whole numbers with at least two digits, so 23.6
                    ' renders as "24" and 7.2 as "07".
                    Case "Temperature environment"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"
                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dAnalogRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"
                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dDigitalRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"
                    Case "Temperature ADC frontend"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dADCTemperatureValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00"
                    ' The main ADC value gets six decimals and at least two integer digits, so
                    ' 1.2345678 renders as "01.234568".
                    Case "Main 24Bit ADC"
                        FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = dMainADCValue
                        FriendGlobal_strctDataLogger(i).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(i).sDLChannelValueFormat = "00.000000"
                End Select

            End If
        Next i
    End Sub
#End Region

#Region "DataStorage"
    ''' <summary>
    ''' Tells the data-storage control which module it belongs to and describes the single data
    ''' source it can record.
    ''' </summary>
    Private Sub DataStorage_Init()

        UserControl_DataStorage.piParentUSINr = strctModulePosition.iUSINr
        UserControl_DataStorage.piParentModuleNr = strctModulePosition.iModuleNr
        ' Sets 32 as the bits-per-address value for this module.
        UserControl_DataStorage.piBitPerAddress = 32

        Dim csDataSource As List(Of MultiDimList) = New List(Of MultiDimList)
        Dim csDataSourceValueNames As List(Of String) = New List(Of String)

        ' One value name goes with the one source, so the source carries a single named value,
        ' "ADC result".
        csDataSourceValueNames.AddRange({"ADC result"})
        ' The filter object is built from the fixed arguments 12, 16 and a constant, and is
        ' attached to the source named "ADC results".
        csDataSource.Add(New MultiDimList("ADC results",
                               New uc_DS_Filter_1(12,
                                                  16, 1.3113021850585938E-06),
                               csDataSourceValueNames))

        ' The list is assigned only after it is fully built, so the control receives the whole
        ' source set in one assignment.
        UserControl_DataStorage.plstDataSourceEntriesADV = csDataSource

    End Sub
#End Region

#Region "ADC Calibration"
    ''' <summary>
    ''' Points the 24-bit calibration control at this module and gives it the FSP parameter names
    ''' for image status, image generation, ADC configuration, gain, offset, result and on-chip
    ''' scale.
    ''' </summary>
    Private Sub ADCCalibration_Init()
        UserControl_ADCCalibration_24Bits.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration_24Bits.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration_24Bits.psParentName = TabCalibration.Name
        UserControl_ADCCalibration_24Bits.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration_24Bits.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
        UserControl_ADCCalibration_24Bits.psFSPxxx_OnChipADCScale = "FSP065_OnChipScale"
        ' Starts with manual calibration unchecked and the FIFO flush button visible.
        UserControl_ADCCalibration_24Bits.pchk_CalibrateManually = False
        UserControl_ADCCalibration_24Bits.pbtn_FlushFifo_Visible = True
    End Sub


#End Region

End Class
End Namespace
