' Drives the ADC calibration tab. It starts or stops a calibration by writing numeric codes into
' iADCCalibrationState. It sends the gain and offset from the text boxes to the module as one hex
' register write, and saves any of the five measured-value lists to a CSV file. It draws a
' histogram of a chosen list with ZedGraph. It also reads module responses back into the
' gain/offset boxes and the live-view labels. The writer and the response parser use the same
' layout: 4 hex digits of gain scaled by iGainResolution, then 4 hex digits of signed offset in
' units of cdADC_LSB.
Option Strict Off
Option Explicit On

Imports System.IO

Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Constants

Imports ACU_Controls
Imports ZedGraph

Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_16Bits
    Inherits System.Windows.Forms.UserControl

#Region "Events"

#End Region

#Region "controls"

#End Region

#Region "private variables"



#End Region

#Region "own procedures - Widerstandsverhalten"


    ''' <summary>
    ''' Enables the write button only when both boxes contain some text; it does not check that the
    ''' text is numeric, so the parsing in the write handler can still fail.
    ''' </summary>
    Private Sub IfPossibleActivateWriteOffsetGainButton()

        If tbo_CurrentOffset.Text <> String.Empty And tbo_CurrentGain.Text <> String.Empty Then
            btn_WriteOffsetAndGainIntoModuleFSPs.Enabled = True
        Else
            btn_WriteOffsetAndGainIntoModuleFSPs.Enabled = False
        End If

    End Sub


#End Region

#Region "own procedures - AD calibration"

    Private Sub btn_MeasureValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MeasureValues.Click

        ' Setting Checked to a value it already has raises no CheckedChanged event in WinForms, so
        ' the handler is called directly to make sure live view is really turned off before
        ' measuring.
        chk_ADCCalibrationLiveView.Checked = False
        chk_ADCCalibrationLiveView_CheckedChanged(chk_ADCCalibrationLiveView, Nothing)

        ' The True argument marks the start of a data measurement for listeners, and the state
        ' code is set only after that notification.
        RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(True, 0, String.Empty, Color.Empty))
        iADCCalibrationState = 42
    End Sub


    ''' <summary>
    ''' Reachable from outside the control; it warns when the offset is exactly 0 or the gain is
    ''' exactly 1, but it performs the write in every case.
    ''' </summary>
    Friend Sub f_WriteOffsetAndGainIntoModuleFSPs(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sTitle_Text As String

        If CDbl(tbo_CurrentOffset.Text) = 0 Or CDbl(tbo_CurrentGain.Text) = 1 Then
            ' Keeps the parent form name up to 13 characters from the start of the "Module No.:"
            ' marker; if the marker is absent, IndexOf returns -1 and only the first 12 characters
            ' are used.
            sTitle_Text = Me.ParentForm.Name.Substring(0, Me.ParentForm.Name.IndexOf("Module No.:") + 13)
            Dim sFirstLine_Text As String = sTitle_Text & vbNewLine & "--------------------------------------------------" & vbNewLine & "It seems as if there are no suitable calibration values ​​stored in the form for the ADCs." & vbNewLine & "Tab page: " & Me.Parent.Text & vbNewLine & "Gain: " & tbo_CurrentGain.Text & vbNewLine & "Offset: " & tbo_CurrentOffset.Text
            Dim sSecondLine_Text As String = "Please check these values o​n the form and correct them if necessary."

            ' The message is informational only; execution always continues to the write below,
            ' whichever button is pressed.
            ShowMessage.ShowMessage.ShowMsg(sFirstLine_Text, sSecondLine_Text, ShowMessage.ShowMsgImage.Information, ShowMessage.ShowMsgButtons.OK, ShowMessage.ShowMsgDefaultButton.Button4, "Offset and/or Gain may not be defined", "Microsoft Sans Serif", 8)
        End If

        Call btn_WriteOffsetAndGainIntoModuleFSPs_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Builds the 8-hex-digit payload for the gain/offset register; its layout is the one
    ''' EvaluateResponseOfReadFSPxx_Event decodes when the register is read back.
    ''' </summary>
    Private Sub btn_WriteOffsetAndGainIntoModuleFSPs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteOffsetAndGainIntoModuleFSPs.Click
        Dim iCurrentGain As UShort
        Dim lCurrentOffset As Int64
        Dim iRegisterContent As Int16


        ' With Option Strict Off, the Double is implicitly rounded into the UShort; a negative
        ' product or one above 65535 throws an overflow exception.
        iCurrentGain = CDbl(tbo_CurrentGain.Text) * iGainResolution

        ' Converts the offset voltage to a whole number of LSB steps, rounding to the nearest
        ' integer.
        lCurrentOffset = CInt(CDbl(tbo_CurrentOffset.Text) / cdADC_LSB)

        ' Only the exact value 32768 is brought down to 32767, the largest Int16, so that it
        ' survives the CShort below.
        If lCurrentOffset >= 32768 Then
            lCurrentOffset -= 1
        End If

        iRegisterContent = CShort(lCurrentOffset)

        ' X4 on the Int16 writes negative offsets in two's complement; for example, an offset of
        ' -1 LSB is sent as FFFF after the four gain digits.
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN_OFFSET, iCurrentGain.ToString("X4") + iRegisterContent.ToString("X4")))

    End Sub

    Private Sub btn_WriteMeasuredValuesIntoCSVFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteMeasuredValuesIntoCSVFile.Click
        Dim SaveFileDialog As New SaveFileDialog
        Dim streamFileWriter As StreamWriter
        Dim lst_lMeassuredValuesToSaven As New List(Of Int64)

        ' On first use, defaults to a PowerConfigAdvanced\ADCCalibration folder under the user's
        ' documents and creates it if needed.
        If sMeasuredADCValuesFile_Path = String.Empty Then
            sMeasuredADCValuesFile_Path = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            sMeasuredADCValuesFile_Path = IO.Path.Combine(sMeasuredADCValuesFile_Path, "PowerConfigAdvanced\ADCCalibration")
            If Directory.Exists(sMeasuredADCValuesFile_Path) = False Then
                Directory.CreateDirectory(sMeasuredADCValuesFile_Path)
            End If
        End If

        SaveFileDialog.InitialDirectory = sMeasuredADCValuesFile_Path
        SaveFileDialog.FileName = "ReadADCValues_" & mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"

        SaveFileDialog.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

        ' Nothing is written if the dialog is cancelled.
        If SaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            'in case there's already a file by the same name
            If File.Exists(SaveFileDialog.FileName) = True Then
                'copy file as backup copy
                File.Copy(SaveFileDialog.FileName, SaveFileDialog.FileName.Substring(0, SaveFileDialog.FileName.Length - 4) & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xbak")
                'delete file
                File.Delete(SaveFileDialog.FileName)
            End If

            ' The list to save follows the histogram type chosen in the combo box; if no case
            ' matches, the list stays empty and the file holds only the header lines.
            Select Case cbo_SelectDisplayedHistogramType.SelectedIndex
                Case CInt(enum_DisplayHistogramIndex.Offset_BEFORE_calibration)
                    lst_lMeassuredValuesToSaven = lst_lADCOffsetBEFORECalibration

                Case CInt(enum_DisplayHistogramIndex.Gain_BEFORE_calibration)
                    lst_lMeassuredValuesToSaven = lst_lADCGainBEFORECalibration

                Case CInt(enum_DisplayHistogramIndex.Offset_AFTER_calibration)
                    lst_lMeassuredValuesToSaven = lst_lADCOffsetAFTERCalibration

                Case CInt(enum_DisplayHistogramIndex.Gain_AFTER_calibration)
                    lst_lMeassuredValuesToSaven = lst_lADCGainAFTERCalibration

                Case CInt(enum_DisplayHistogramIndex.Measured_Values)
                    lst_lMeassuredValuesToSaven = lst_lADCMeassuredValues
            End Select

            streamFileWriter = File.CreateText(SaveFileDialog.FileName)
            ' The first line is the name of the enum member whose value equals the combo index, so
            ' the index order must match the enum values.
            streamFileWriter.Write([Enum].GetName(GetType(enum_DisplayHistogramIndex), cbo_SelectDisplayedHistogramType.SelectedIndex) & vbNewLine)
            streamFileWriter.Write("ValueNo;")
            streamFileWriter.Write("ValueInHex ;")
            streamFileWriter.Write("ValueInV" & vbNewLine)

            For iCounter As Integer = 0 To lst_lMeassuredValuesToSaven.Count - 1
                streamFileWriter.Write(iCounter.ToString("000000") & ";")
                ' Each row is the value number padded to six digits, the raw value as 8 hex digits
                ' with a trailing H, and the value times cdADC_LSB in volts, separated by
                ' semicolons.
                streamFileWriter.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesToSaven.Item(iCounter), 8) & "H;")
                streamFileWriter.Write((lst_lMeassuredValuesToSaven.Item(iCounter) * cdADC_LSB).ToString("00.000000") & vbNewLine)
            Next iCounter

            ' Flush and Close are not in a Finally, so an exception during writing leaves the file
            ' open.
            streamFileWriter.Flush()
            streamFileWriter.Close()

            ' The chosen folder becomes the starting folder for the next save.
            sMeasuredADCValuesFile_Path = Path.GetDirectoryName(SaveFileDialog.FileName)

            ShowMessage.ShowMessage.ShowMsg("The data has been saved successfully.", ShowMessage.ShowMsgImage.Information, "Data saved in file", "Microsoft Sans Serif", 8)
        End If
    End Sub


    ''' <summary>
    ''' Re-sends the averaging setting by calling f_SetAverageDetermination with no sender.
    ''' </summary>
    Private Sub btn_SendTabParametersToRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SendTabParametersToRAM.Click

        f_SetAverageDetermination(Nothing, System.EventArgs.Empty)

    End Sub


    ''' <summary>
    ''' State 0 means idle and starts the calibration at state 2 with live view off; any other state
    ''' is saved into iSomethingWentWrongInADCCalibrationState and replaced by 45.
    ''' </summary>
    Private Sub btn_StartStopCalibration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StartStopCalibration.Click
        If iADCCalibrationState = 0 Then
            chk_ADCCalibrationLiveView.Checked = False
            chk_ADCCalibrationLiveView_CheckedChanged(chk_ADCCalibrationLiveView, Nothing)
            iADCCalibrationState = 2

        Else
            iSomethingWentWrongInADCCalibrationState = iADCCalibrationState
            iADCCalibrationState = 45

        End If

    End Sub

    ''' <summary>
    ''' Counts how often each exact voltage occurs in the selected list and draws one bar per
    ''' distinct value. It also writes text boxes for average, minimum, maximum and spread, and
    ''' synchronises the combo box with the type shown.
    ''' </summary>
    Private Sub GenerateADCCalibrationResultGraph(ByVal HistogramType As Integer)

        Try
            Dim dElementToSearchFor As Double

            Dim lst_dBinValuesInDouble As New List(Of Double)
            ' Running bounds rather than constants: the maximum starts at -11 and the minimum at
            ' 11, so real readings replace them as they are found.
            Dim cdADCCalibration_dDefaultMax As Double = -11
            Dim cdADCCalibration_dDefaultMin As Double = 11

            Dim lst_tmpMyCount As New List(Of TmyCount)
            Dim lst_pplGraphHistogramPointPair As New PointPairList

            Dim iIndexNo As Integer
            Dim dMean_Value As Double

            Dim clThisBar As BarItem

            dMean_Value = 0.0

            lst_dBinValuesInDouble.Clear()
            lst_tmpMyCount.Clear()

            ' With one expected value or none, the graph is left as it was.
            If iExpectedDataFromDataStorageModul > 1 Then

                ' Reads exactly iExpectedDataFromDataStorageModul entries; if the chosen list is
                ' shorter, the index error is caught below and reported as no measurement.
                For iCounter As Integer = 0 To iExpectedDataFromDataStorageModul - 1
                    Select Case HistogramType
                        Case CInt(enum_DisplayHistogramIndex.Offset_BEFORE_calibration)
                            lst_dBinValuesInDouble.Add(lst_lADCOffsetBEFORECalibration.Item(iCounter) * cdADC_LSB)
                        Case CInt(enum_DisplayHistogramIndex.Gain_BEFORE_calibration)
                            lst_dBinValuesInDouble.Add(lst_lADCGainBEFORECalibration.Item(iCounter) * cdADC_LSB)
                        Case CInt(enum_DisplayHistogramIndex.Offset_AFTER_calibration)
                            lst_dBinValuesInDouble.Add(lst_lADCOffsetAFTERCalibration.Item(iCounter) * cdADC_LSB)
                        Case CInt(enum_DisplayHistogramIndex.Gain_AFTER_calibration)
                            lst_dBinValuesInDouble.Add(lst_lADCGainAFTERCalibration.Item(iCounter) * cdADC_LSB)
                        Case CInt(enum_DisplayHistogramIndex.Measured_Values)
                            lst_dBinValuesInDouble.Add(lst_lADCMeassuredValues.Item(iCounter) * cdADC_LSB)
                    End Select
                Next iCounter

                For iCounter As Integer = 0 To lst_dBinValuesInDouble.Count - 1
                    Dim sz_tmpCounterObject As TmyCount

                    dElementToSearchFor = lst_dBinValuesInDouble.Item(iCounter)

                    ' Groups by exact Double equality, which works because every value is an
                    ' integer multiple of cdADC_LSB; the linear search makes this quadratic in the
                    ' number of values.
                    iIndexNo = lst_tmpMyCount.FindIndex(Function(tmpCount As TmyCount) tmpCount.dItem = dElementToSearchFor)

                    If iIndexNo < 0 Then
                        Dim myTmpCount As New TmyCount
                        myTmpCount.dItem = dElementToSearchFor
                        myTmpCount.iNmbOfItems = 1
                        lst_tmpMyCount.Add(myTmpCount)

                    Else
                        sz_tmpCounterObject = lst_tmpMyCount.Item(iIndexNo)
                        sz_tmpCounterObject.iNmbOfItems += 1
                        lst_tmpMyCount.Item(iIndexNo) = sz_tmpCounterObject

                    End If

                    ' A new distinct value is always appended last and tested at that moment, so
                    ' every distinct value passes through these min/max checks once.
                    If cdADCCalibration_dDefaultMax < lst_tmpMyCount.Item(lst_tmpMyCount.Count - 1).dItem Then
                        cdADCCalibration_dDefaultMax = lst_tmpMyCount.Item(lst_tmpMyCount.Count - 1).dItem
                    End If

                    If cdADCCalibration_dDefaultMin > lst_tmpMyCount.Item(lst_tmpMyCount.Count - 1).dItem Then
                        cdADCCalibration_dDefaultMin = lst_tmpMyCount.Item(lst_tmpMyCount.Count - 1).dItem
                    End If

                Next iCounter

                'alte Seiten-Objekte abräumen
                zgc_CalibrationZedGraphControl.GraphPane.CurveList.Clear()
                ' Clearing curves and text objects prevents bars and labels from stacking up over
                ' repeated calls.
                zgc_CalibrationZedGraphControl.GraphPane.GraphObjList.Clear()
                lst_pplGraphHistogramPointPair.Clear()

                'Punkte den Listen hinzufügen
                For iCounter As Integer = 0 To lst_tmpMyCount.Count - 1
                    ' Bars whose count is below the threshold box are hidden, but their values
                    ' still count toward min, max and average.
                    If lst_tmpMyCount.Item(iCounter).iNmbOfItems >= mod_Convert_StringToInteger(tbo_DontShowBarsWithLessThanXValues.Text) Then
                        lst_pplGraphHistogramPointPair.Add(lst_tmpMyCount.Item(iCounter).dItem, lst_tmpMyCount.Item(iCounter).iNmbOfItems)
                    End If
                Next iCounter

                With zgc_CalibrationZedGraphControl.GraphPane
                    clThisBar = .AddBar("Number Of values", lst_pplGraphHistogramPointPair, Color.Red)

                    Select Case HistogramType
                        Case CInt(enum_DisplayHistogramIndex.Offset_BEFORE_calibration)
                            .Title.Text = "Offset BEFORE calibration"

                        Case CInt(enum_DisplayHistogramIndex.Gain_BEFORE_calibration)
                            .Title.Text = "Gain BEFORE calibration"

                        Case CInt(enum_DisplayHistogramIndex.Offset_AFTER_calibration)
                            .Title.Text = "Offset AFTER calibration"

                        Case CInt(enum_DisplayHistogramIndex.Gain_AFTER_calibration)
                            .Title.Text = "Gain AFTER calibration"

                        Case CInt(enum_DisplayHistogramIndex.Measured_Values)
                            .Title.Text = "Measured values"
                    End Select

                    .XAxis.Title.Text = "Meassured voltage"
                    .YAxis.Title.Text = "Number Of values"
                    .Chart.Fill = New Fill(Color.White)
                    .YAxis.MajorGrid.IsZeroLine = True
                    .XAxis.MajorGrid.IsZeroLine = True

                    .XAxis.MajorGrid.IsVisible = True
                    .YAxis.MajorGrid.IsVisible = True

                    .XAxis.MajorGrid.Color = Color.White
                    .YAxis.MajorGrid.Color = Color.White

                    ' Pads the X axis by 50 µV on each side so the outermost bars are not cut off.
                    .XAxis.Scale.Max = cdADCCalibration_dDefaultMax + 0.00005
                    .XAxis.Scale.Min = cdADCCalibration_dDefaultMin - 0.00005

                    ' Writes each bar's count above it as a whole number.
                    BarItem.CreateBarLabels(zgc_CalibrationZedGraphControl.GraphPane, False, "f0")

                    For iCounter As Integer = 0 To lst_dBinValuesInDouble.Count - 1
                        dMean_Value = dMean_Value + lst_dBinValuesInDouble.Item(iCounter)
                    Next iCounter

                    ' The divisor equals the number of values summed, because one value is added
                    ' per loop pass whenever HistogramType matches a case.
                    dMean_Value = dMean_Value / CDbl(iExpectedDataFromDataStorageModul)

                    'Labels einbauen
                    ' Einen Textr1 ins Diagramm setzen
                    Dim txtMeanValue As New TextObj("Average value: " & dMean_Value.ToString("00.000000") & "V", 0.01, 0.05, CoordType.ChartFraction)
                    ' Die Position des Textr1 festlegen
                    txtMeanValue.Location.AlignH = AlignH.Left
                    txtMeanValue.Location.AlignV = AlignV.Bottom
                    txtMeanValue.FontSpec.Border.IsVisible = False
                    txtMeanValue.FontSpec.Fill = New Fill(Color.White)
                    .GraphObjList.Add(txtMeanValue)

                    ' The four labels are stacked 0.04 chart fraction apart from 0.05 upward,
                    ' left-aligned in the chart's bottom-left corner.
                    Dim txtMinValue As New TextObj("Min. value: " & cdADCCalibration_dDefaultMin.ToString("00.000000") & "V", 0.01, 0.09, CoordType.ChartFraction)
                    ' Die Position des Textr1 festlegen
                    txtMinValue.Location.AlignH = AlignH.Left
                    txtMinValue.Location.AlignV = AlignV.Bottom
                    txtMinValue.FontSpec.Border.IsVisible = False
                    txtMinValue.FontSpec.Fill = New Fill(Color.White)
                    .GraphObjList.Add(txtMinValue)

                    Dim txtMaxValue As New TextObj("Max. value: " & cdADCCalibration_dDefaultMax.ToString("00.000000") & "V", 0.01, 0.13, CoordType.ChartFraction)
                    ' Die Position des Textr1 festlegen
                    txtMaxValue.Location.AlignH = AlignH.Left
                    txtMaxValue.Location.AlignV = AlignV.Bottom
                    txtMaxValue.FontSpec.Border.IsVisible = False
                    txtMaxValue.FontSpec.Fill = New Fill(Color.White)
                    .GraphObjList.Add(txtMaxValue)

                    ' Shows the spread between max and min in microvolts and as a count of LSB
                    ' steps.
                    Dim txtDifference As New TextObj("Difference: " & ((cdADCCalibration_dDefaultMax - cdADCCalibration_dDefaultMin) * 1000000).ToString("00") & "µV " & ((cdADCCalibration_dDefaultMax - cdADCCalibration_dDefaultMin) / cdADC_LSB).ToString("0.0") & " 24 bits lsb", 0.01, 0.17, CoordType.ChartFraction)
                    ' Die Position des Textr1 festlegen
                    txtDifference.Location.AlignH = AlignH.Left
                    txtDifference.Location.AlignV = AlignV.Bottom
                    txtDifference.FontSpec.Border.IsVisible = False
                    txtDifference.FontSpec.Fill = New Fill(Color.White)
                    .GraphObjList.Add(txtDifference)

                    ' AxisChange recalculates the axis layout and Invalidate repaints the control
                    ' with the new objects.
                    zgc_CalibrationZedGraphControl.AxisChange()
                    zgc_CalibrationZedGraphControl.Invalidate()

                    ' Keeps the combo box in step with the histogram actually drawn, including
                    ' when the call did not come from the combo box.
                    cbo_SelectDisplayedHistogramType.SelectedIndex = HistogramType
                End With
            End If

        Catch ex As Exception
            ' Every exception in this method gives the same message, including the index error
            ' from a list shorter than expected.
            ShowMessage.ShowMessage.ShowMsg("No measurement has yet been carried out for the selection made.", ShowMessage.ShowMsgImage.Information)

        End Try
    End Sub

#End Region

#Region "own procedures - Average Register"

    ''' <summary>
    ''' Bit 0 is set when 16-times firmware averaging is checked; the result is formatted as a
    ''' two-digit hex string for the configuration register.
    ''' </summary>
    Private Function ADCConfiguration_GetAverageDetermination() As String
        Dim lADCConfiguration As Int64

        lADCConfiguration = 0
        If chk_Use16TimesFirmwareAveraging.Checked = True Then
            lADCConfiguration = lADCConfiguration + 1 'GDU_003_Average_00
        End If

        Return (mod_Convert_LongToHexString(lADCConfiguration, 2))

    End Function

    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        Dim iFSPValue As Integer

        Try
            ' Accepts responses addressed to this control's USI and module, plus FSP 1 and FSP 225
            ' when they arrive with USI and module 0; nothing is done while the control has no
            ' parent.
            If (Me.Parent IsNot Nothing And e.iUSINr = iParentUSINr And e.iModuleNr = iParentModuleNr) Or _
                (Me.Parent IsNot Nothing And e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 1) Or _
                (Me.Parent IsNot Nothing And e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 225) Then

                iFSPValue = e.iFSP

                ' Case expressions are checked in order and the first match wins, so the fixed
                ' numbers 1, 17 and 18 are tested before the computed FSP numbers.
                Select Case iFSPValue
                    Case 1
                        sMFU_FSP001_ModuleStatus_Data = e.sData

                    Case 17
                        sFSP017_DataStorageStatus_Data = e.sData

                    Case 18
                        sFSP018_DataStorageCfg_Data = e.sData

                    Case mod_Convert_FSPStringIntoInteger(sFSPxxx_ADCConfiguration)
                        ' Hex data is parsed as unsigned and only bit 0 drives the averaging
                        ' checkbox, which mirrors ADCConfiguration_GetAverageDetermination.
                        chk_Use16TimesFirmwareAveraging.Checked = mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(e.sData, 16), 0)

                    Case mod_Convert_FSPStringIntoInteger(sFSPxxx_ADCCalibrationGAIN_OFFSET)
                        Dim dTmpGain As Double

                        ' The first four hex digits are the unsigned gain, divided by
                        ' iGainResolution to reverse the scaling used when writing.
                        dTmpGain = Convert.ToInt64(e.sData.Substring(0, 4), 16) / iGainResolution
                        tbo_CurrentGain.Text = dTmpGain.ToString("00.000000")
                        tbo_CurrentGain.BackColor = ProjectWideConstants.cColorBackUnchanged

                        ' ToInt16 reads the last four hex digits as signed, so FFFF becomes -1 LSB
                        ' before scaling to volts.
                        dTmpGain = Convert.ToInt16(e.sData.Substring(4, 4), 16) * cdADC_LSB
                        tbo_CurrentOffset.Text = dTmpGain.ToString("00.000000")
                        tbo_CurrentOffset.BackColor = ProjectWideConstants.cColorBackUnchanged

                    Case mod_Convert_FSPStringIntoInteger(sFSPxxx_ADCFAVResult)

                        If chk_ADCCalibrationLiveView.Checked = True Then
                            'Achtung - ADCValue ist in Binär
                            dMainADCValue = (Convert.ToInt64(e.sData.Substring(8, 4) + "000000000000", 16) >> 48) * cdADC_LSB

                            ' The sample counter goes back to 0 when it reaches Integer.MaxValue,
                            ' which restarts the min/max tracking below.
                            If iCalcAverageADCValueCounter < Integer.MaxValue Then
                                iCalcAverageADCValueCounter += 1
                            Else
                                iCalcAverageADCValueCounter = 0
                            End If

                            ' For the first four samples, min and max are reset to the current
                            ' value; tracking starts from the fifth sample on.
                            If iCalcAverageADCValueCounter < 5 Then
                                dCalcAverageADCValueMaxValue = dMainADCValue
                                dCalcAverageADCValueMinValue = dMainADCValue

                            Else
                                If dCalcAverageADCValueMaxValue < dMainADCValue Then dCalcAverageADCValueMaxValue = dMainADCValue
                                If dCalcAverageADCValueMinValue > dMainADCValue Then dCalcAverageADCValueMinValue = dMainADCValue

                            End If

                            mod_Functions_FormatAndColorLabel(lbl_CalCurrentADCValue, dMainADCValue, Color.Black, Color.Blue, "00.000000", "V")
                            mod_Functions_FormatAndColorLabel(lbl_CalADCMaxValue, dCalcAverageADCValueMaxValue, Color.Black, Color.Blue, "00.000000", "V")
                            mod_Functions_FormatAndColorLabel(lbl_CalADCMinValue, dCalcAverageADCValueMinValue, Color.Black, Color.Blue, "00.000000", "V")

                            dCalcAverageADCValueDifference = dCalcAverageADCValueMaxValue - dCalcAverageADCValueMinValue
                            ' The live accuracy label shows the max-min spread in microvolts
                            ' (three digits) and in LSB steps.
                            lbl_CalAccuracy.Text = (dCalcAverageADCValueDifference * 1000000).ToString("000") & "µV " & (dCalcAverageADCValueDifference / cdADC_LSB).ToString("0.0") & " lsb"

                            lbl_CalNmbOfMeasValues.Text = iCalcAverageADCValueCounter.ToString("0")

                        End If

                    ' FSP 225 matches the number taken from this fixed name string rather than
                    ' from a variable.
                    Case mod_Convert_FSPStringIntoInteger("FSP225_SW_HighSpeedStream_Synchronized")
                        sMFU_FSP225_SWHighSpeedStreamSynchronized_Data = e.sData


                End Select

            End If

        Catch ex As Exception
            ' Any parsing error, such as response data too short for Substring, is shown as a
            ' critical message naming this handler.
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_ADCCalibration_16(13)Bits - EvaluateResponseOfReadFSPxx_Event", ShowMessage.ShowMsgImage.Critical)

        End Try

    End Sub

#End Region

End Class
End Namespace
