' Turns the 24-bit ADC calibration control's clicks and text box edits into register requests
' raised through evt_WriteIntoUSBSendBuffer. Each request is a USICommunication with "RD" or "WR",
' the parent USI and module numbers, a register name and a hex payload. Calibration, measuring and
' saving to flash are not run here: the handlers only move iADCCalibrationState or
' iProgramFlashState to a requested state. The time base period and chip averaging text boxes are
' range checked when focus leaves them, then cross-checked by
' CheckRatioOfExtTimeBasePeriodToChipAveragingDetermination. The sMem_ fields keep the last
' accepted text so a refused edit can be restored. Measured value lists are exported to CSV
' according to the histogram type selected in the combo box.
Option Explicit On
Option Strict On

Imports System.IO
Imports ACU_Controls
Imports ShowMessage
Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl
#Region "Declares"
#End Region

#Region "Procedures & Functions"
#Region "General Stuff"

    ''' <summary>
    ''' Sets Enabled on every control in lst except the one whose Name equals sIgnore, which keeps
    ''' whatever state it had. The names are compared as exact strings.
    ''' </summary>
    Private Sub EnableDisableAllControlsExceptOne(ByVal bEnable As Boolean, ByVal lst As List(Of Control), ByVal sIgnore As String)
        Dim lstNames As List(Of Control) = New List(Of Control)
        For Each ctrl As Control In lst
            If ctrl.Name <> sIgnore Then ctrl.Enabled = bEnable
        Next
    End Sub

    ''' <summary>
    ''' Zeroes the running maximum, minimum, difference and counter of the averaged ADC values so
    ''' the next accumulation starts fresh. Both the minimum and the maximum start again from 0.
    ''' </summary>
    Private Sub btn_Reset_Click(sender As Object, e As EventArgs) Handles btn_Reset.Click
        dCalcAverageADCValueMaxValue = 0
        dCalcAverageADCValueMinValue = 0
        dCalcAverageADCValueDifference = 0
        iCalcAverageADCValueCounter = 0
    End Sub

    ''' <summary>
    ''' Only changes the look: the colour and caption follow Checked. Other handlers set Checked to
    ''' False and then call this directly, because setting Checked raises CheckedChanged only when
    ''' the value actually changes. Running it twice does no harm, since the result depends only on
    ''' Checked.
    ''' </summary>
    Private Sub chk_ADCCalibrationLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ADCCalibrationLiveView.CheckedChanged
        If chk_ADCCalibrationLiveView.Checked = True Then
            chk_ADCCalibrationLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ADCCalibrationLiveView.Text = "Live View Enabled"
        Else
            chk_ADCCalibrationLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_ADCCalibrationLiveView.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' The clipboard text holds the offset and gain label texts, a dashed separator, and then the
    ''' module information string for the parent USI and module.
    ''' </summary>
    Private Sub btn_CopyCalibrationResultsToClipboard_Click() Handles btn_CopyCalibrationResultsToClipboard.Click
        My.Computer.Clipboard.SetText("Offset          : " & lbl_ADCCalibrationOffset.Text & vbNewLine & _
                                      "Gain            : " & lbl_ADCCalibrationGain.Text & vbNewLine & _
                                      "------------------------------------------------------------------" & vbNewLine & _
                                      mod_Functions_GenerateStringFromMDSInfo(iParentUSINr, iParentModuleNr, False))
    End Sub

    ''' <summary>
    ''' Queues reads of gain, offset and ADC configuration, in that order. Nothing here updates the
    ''' labels: this handler only puts the requests into the send buffer.
    ''' </summary>
    Private Sub btn_LoadCalibrationValuesFromModuleFSPs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadCalibrationValuesFromModuleFSPs.Click
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN, ""))
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationOFFSET, ""))
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCConfiguration, ""))
    End Sub

    ''' <summary>
    ''' The confirmation defaults to the second button, so pressing Enter does not trigger the load.
    ''' </summary>
    Private Sub btn_LoadCalibrationValuesFromModuleFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadCalibrationValuesFromModuleFlash.Click
        Dim sText As String
        Dim sTitle As String
        sText = "This loads the correction values ​​for offset and gain stored in flash and then uses them to correct the measured ADC values." & vbNewLine & _
                "Different values ​​for offset and gain that may have been created in the meantime will be overwritten."
        sTitle = "Click YES to reset offset and gain to their defaults"
        If ShowMsg(sText, sTitle, ShowMessage.ShowMsgImage.Information, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button2, "Load ADC's offset and gain from flash", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
            ' The image generator register is written 000000, 000001, 000000 so its lowest bit
            ' goes low, high and low again. The three writes must stay in this order. Gain and
            ' offset are then read back so the control sees the loaded values.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "000000"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "000001"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_FSPImageGenerator, "000000"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN, ""))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationOFFSET, ""))
        End If
    End Sub

    ''' <summary>
    ''' objResult starts as Yes. While calibration is idle, the user is asked first. In any other
    ''' calibration state the dialog is skipped and the reset is sent straight away.
    ''' </summary>
    Private Sub btn_ResetOffsetAndGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ResetOffsetAndGain.Click
        Dim sText As String
        Dim sTitle As String
        Dim objResult As DialogResult = Windows.Forms.DialogResult.Yes
        If iADCCalibrationState = enumADCCalibrationState.CalibrationIsIdle Then
            sText = "This resets the ADC's offset and gain corrections to their default values ​​of 0 and 1." & vbNewLine & _
                                "This does not change the correction values ​​(calibration results) stored in the flash."
            sTitle = "Click YES to reset offset and gain to their defaults"
            objResult = ShowMsg(sText, sTitle, ShowMessage.ShowMsgImage.Information, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button2, "Reset ADC's offset and gain to their defaults", "Microsoft Sans Serif", 8)
        End If
        If objResult = Windows.Forms.DialogResult.Yes Then
            ' The neutral gain is iGainResolution written as six uppercase hex digits, and the
            ' neutral offset is zero. For example, an iGainResolution of 1048576 would be sent as
            ' 100000. Both registers are then read back.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN, iGainResolution.ToString("X6")))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationOFFSET, "000000"))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationGAIN, ""))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPxxx_ADCCalibrationOFFSET, ""))
        End If
    End Sub

    ''' <summary>
    ''' A save is only requested when both the flash state and the calibration state are idle.
    ''' Otherwise the current write-content state and flash state are copied into the
    ''' iSomethingWentWrong fields, and the flash state is set to SomethingGotWrong.
    ''' </summary>
    Private Sub btn_SaveCalibrationResultsInModuleFlash_Click(sender As Object, e As EventArgs) Handles btn_SaveCalibrationResultsInModuleFlash.Click
        If iProgramFlashState = enumProgramFlashState.ProgramFlashIsIdle And iADCCalibrationState = enumADCCalibrationState.CalibrationIsIdle Then
            iADCCalibrationState = enumADCCalibrationState.SaveFlashIsRequested
        Else
            iSomethingWentWrongInProgramFlashWriteContentState = iProgramFlashWriteContentState
            iSomethingWentWrongInProgFlashState = iProgramFlashState
            iProgramFlashState = enumProgramFlashState.SomethingGotWrong
        End If
    End Sub

    ''' <summary>
    ''' Validation is skipped until both the parent form and this control report that loading is
    ''' complete. This keeps Leave events raised during setup from showing messages.
    ''' </summary>
    Private Sub tbo_DontShowBarsWithLessThanXValues_Leave(sender As Object, e As EventArgs) Handles tbo_DontShowBarsWithLessThanXValues.Leave
        If bParentFormCompletelyLoaded = True And bUserControlCompletelyLoaded = True Then
            ' The allowed range is 0 up to iExpectedDataFromDataStorageModul, with format "0". The
            ' last argument is built from the text box name with four characters removed.
            tbo_DontShowBarsWithLessThanXValues.Text = mod_Strings_CheckAndFormatValue(tbo_DontShowBarsWithLessThanXValues.Text, CDbl(iExpectedDataFromDataStorageModul), 0, _
                                                              "The number of values must not", "", "0", mod_Functions_StringRight(tbo_DontShowBarsWithLessThanXValues.Name, tbo_DontShowBarsWithLessThanXValues.Name.Length - 4), False)
        End If
    End Sub

    ''' <summary>
    ''' Redraws the histogram for whichever type index is selected in the combo box.
    ''' </summary>
    Private Sub btn_ShowHistogram_Click(sender As Object, e As EventArgs) Handles btn_UpdateHistogram.Click
        GenerateADCCalibrationResultGraph(cbo_SelectDisplayedHistogramType.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The period text box and its three labels are usable only while an external time base is
    ''' selected. DirectCast requires that the sender is a CheckBox.
    ''' </summary>
    Private Sub chk_UseExtTimeBaseEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chk_UseExtTimeBaseEnabled.CheckedChanged
        tbo_ExtTimeBasePeriod.Enabled = DirectCast(sender, CheckBox).Checked
        lbl_ExtTimeBasePeriod10ns.Enabled = DirectCast(sender, CheckBox).Checked
        lbl_ExtTimeBasePeriod.Enabled = DirectCast(sender, CheckBox).Checked
        lbl_ExtTimeBasePeriodUnit.Enabled = DirectCast(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Both texts are remembered when either box is clicked with the mouse, so the Leave handlers
    ''' can restore them if the ratio check is refused. Moving in with the keyboard does not refresh
    ''' the remembered values.
    ''' </summary>
    Private Sub tbo_xxx_MouseClick(sender As Object, e As MouseEventArgs) Handles tbo_ExtTimeBasePeriod.MouseClick, _
                                                                                  tbo_ChipAveragingDetermination.MouseClick
        sMem_tbo_ExtTimeBasePeriod = tbo_ExtTimeBasePeriod.Text
        sMem_tbo_ChipAveragingDetermination = tbo_ChipAveragingDetermination.Text
    End Sub

    Private Sub tbo_ExtTimeBasePeriod_Leave(sender As Object, e As EventArgs) Handles tbo_ExtTimeBasePeriod.Leave
        ' The period must lie between 100 and 65535 and is formatted as a whole number.
        tbo_ExtTimeBasePeriod.Text = mod_Strings_CheckAndFormatValue(tbo_ExtTimeBasePeriod.Text, 65535, 100, _
                                                                     "The integer for the period must not", "", "0", mod_Functions_StringRight(tbo_ExtTimeBasePeriod.Name, tbo_ExtTimeBasePeriod.Name.Length - 4), False)
        ' An accepted value updates the microsecond label and becomes the new remembered value. A
        ' refused one puts the remembered text back.
        If CheckRatioOfExtTimeBasePeriodToChipAveragingDetermination(tbo_ExtTimeBasePeriod) Then
            CalcTimeBaseInuSec()
            sMem_tbo_ExtTimeBasePeriod = tbo_ExtTimeBasePeriod.Text
        Else
            tbo_ExtTimeBasePeriod.Text = sMem_tbo_ExtTimeBasePeriod
        End If
    End Sub

    Private Sub CalcTimeBaseInuSec()
        Dim dTimebase As Double = Convert.ToDouble(tbo_ExtTimeBasePeriod.Text) * 0.00000001
        lbl_ExtTimeBasePeriod.Text = (dTimebase * 1000000).ToString("0.00")
    End Sub

    Private Sub tbo_ChipAveragingDetermination_Leave(sender As Object, e As EventArgs) Handles tbo_ChipAveragingDetermination.Leave
        ' Chip averaging must lie between 1 and 65535 and is formatted as a whole number.
        tbo_ChipAveragingDetermination.Text = mod_Strings_CheckAndFormatValue(tbo_ChipAveragingDetermination.Text, 65535, 1, _
                                                                             "The chip averaging must not", "", "0", mod_Functions_StringRight(tbo_ChipAveragingDetermination.Name, tbo_ChipAveragingDetermination.Name.Length - 4), False)
        Dim d As Double = Convert.ToDouble(tbo_ChipAveragingDetermination.Text)

        If CheckRatioOfExtTimeBasePeriodToChipAveragingDetermination(tbo_ChipAveragingDetermination) Then
            sMem_tbo_ChipAveragingDetermination = tbo_ChipAveragingDetermination.Text
        Else
            tbo_ChipAveragingDetermination.Text = sMem_tbo_ChipAveragingDetermination
        End If
        ' Runs after both the accept and the restore branch, so the N/M label always matches the
        ' text now in the box. The returned scale is not used here.
        FSPxxx_OnChipADCScale_Calc()
    End Sub

    ''' <summary>
    ''' Rounds the averaging count d up to the next power of two and divides that by d, giving a
    ''' factor of at least 1 and below 2. For d = 3: log2(3) = 1.585, which rounds up to 2, so the
    ''' power is 4 and the factor is 1.3333. A power of two such as 4 gives exactly 1. The returned
    ''' scale is this factor times iGainResolution, rounded by CLng.
    ''' </summary>
    Private Function FSPxxx_OnChipADCScale_Calc() As Long
        Dim d As Double = Convert.ToDouble(tbo_ChipAveragingDetermination.Text)
        Dim dPow As Double = 2 ^ Math.Ceiling(Math.Log(d, 2))
        Dim lScale As Long = 0
        ' Math.Log returns negative infinity for 0 and NaN for negative values, so the division is
        ' done only for d greater than 0. Otherwise the label shows "0" and the scale stays 0.
        If d > 0 Then
            Dim dValue As Double = dPow / d
            Dim s As String = dValue.ToString()
            ' The label is cut, not rounded, to seven characters. For example, 1.3333333333333333
            ' is shown as "1.33333".
            If s.Length > 7 Then s = s.Substring(0, 7)
            lbl_N_M.Text = s
            lScale = CLng(dValue * iGainResolution)
        Else
            lbl_N_M.Text = "0"
        End If
        Return lScale
    End Function

    ''' <summary>
    ''' Flushing the FIFO is offered only while 16-fold firmware averaging is selected.
    ''' </summary>
    Private Sub chk_Use16TimesFirmwareAveraging_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Use16TimesFirmwareAveraging.CheckedChanged
        btn_FlushFifo.Enabled = DirectCast(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Bit 4 of the ADC configuration register is cleared, set and cleared again, which gives a
    ''' single pulse. The three calls must stay in this order.
    ''' </summary>
    Private Sub btn_FlushFifo_Click(sender As Object, e As EventArgs) Handles btn_FlushFifo.Click
        mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, psFSPxxx_ADCConfiguration, 4, False)
        mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, psFSPxxx_ADCConfiguration, 4, True)
        mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, psFSPxxx_ADCConfiguration, 4, False)
    End Sub

    ''' <summary>
    ''' Has an event handler signature, so it can be attached to an event or called with Nothing as
    ''' here. It writes the configuration word first and then the on-chip scale as six hex digits,
    ''' taken from the current chip averaging text.
    ''' </summary>
    Friend Sub f_SetTimeBaseANDAverageDetermination(sender As Object, e As EventArgs)
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_ADCConfiguration, ADCConfiguration_SetGet_TimeBaseANDAverageDetermination()))
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPxxx_OnChipADCScale, mod_Convert_LongToHexString(FSPxxx_OnChipADCScale_Calc(), 6)))
    End Sub

    ''' <summary>
    ''' Any text other than exactly "0", including an empty one, enables the histogram and CSV
    ''' buttons.
    ''' </summary>
    Private Sub lbl_NumberOfMeasuredValues_TextChanged(sender As Object, e As EventArgs) Handles lbl_NumberOfMeasuredValues.TextChanged
        If lbl_NumberOfMeasuredValues.Text <> "0" Then
            btn_UpdateHistogram.Enabled = True
            btn_WriteMeasuredValuesIntoCSVFile.Enabled = True
        Else
            btn_UpdateHistogram.Enabled = False
            btn_WriteMeasuredValuesIntoCSVFile.Enabled = False
        End If
    End Sub

    Private Sub tbo_ReferenceVoltage_Leave(sender As Object, e As EventArgs) Handles tbo_ReferenceVoltage.Leave
        If bParentFormCompletelyLoaded = True And bUserControlCompletelyLoaded = True Then
            ' The reference voltage is limited to -10.5 to 10.5 and shown with two decimals and
            ' the unit "V". The message key is this control's name, a hyphen, and the shortened
            ' text box name.
            tbo_ReferenceVoltage.Text = mod_Strings_CheckAndFormatValue(tbo_ReferenceVoltage.Text, 10.5, -10.5, _
                                                              "The ""Reference voltage"" must not", "V", "0.00", Me.Name & "-" & mod_Functions_StringRight(tbo_ReferenceVoltage.Name, tbo_ReferenceVoltage.Name.Length - 4), False)
        End If
    End Sub

    ''' <summary>
    ''' Live view is switched off and the start-of-measurement event is raised with True before the
    ''' state becomes MeasuringValues.
    ''' </summary>
    Private Sub btn_MeasureValues_Click(sender As Object, e As EventArgs) Handles btn_MeasureValues.Click
        chk_ADCCalibrationLiveView.Checked = False
        chk_ADCCalibrationLiveView_CheckedChanged(chk_ADCCalibrationLiveView, Nothing)
        RaiseEvent evt_uc_StartOrEndOfDataMeasurementDetected(Me, New MyGenericEventArgs(True, 0, String.Empty, Nothing))
        iADCCalibrationState = enumADCCalibrationState.MeasuringValues
    End Sub

    Private Sub btn_WriteMeasuredValuesIntoCSVFile_Click(sender As Object, e As EventArgs) Handles btn_WriteMeasuredValuesIntoCSVFile.Click
        Dim objSaveDialog As New SaveFileDialog
        Dim sWriter As StreamWriter
        Dim lst As New List(Of Long)

        ' On first use, the default folder is PowerConfigAdvanced\ADCCalibration under My
        ' Documents, and it is created if it is missing. After each save, the folder the user
        ' chose is remembered instead.
        If sMeasuredADCValuesFile_Path = String.Empty Then
            sMeasuredADCValuesFile_Path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            sMeasuredADCValuesFile_Path = Path.Combine(sMeasuredADCValuesFile_Path, "PowerConfigAdvanced\ADCCalibration")
            If Not Directory.Exists(sMeasuredADCValuesFile_Path) Then
                Directory.CreateDirectory(sMeasuredADCValuesFile_Path)
            End If
        End If
        objSaveDialog.InitialDirectory = sMeasuredADCValuesFile_Path
        objSaveDialog.FileName = "ReadADCValues_" & mod_Functions_SuggestionForFileName() & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"
        objSaveDialog.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
        If objSaveDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' An existing file is copied to a backup with a timestamp and the .xbak extension
            ' before being deleted. The last four characters removed from the name are the ".csv"
            ' extension when the suggested name is kept.
            If File.Exists(objSaveDialog.FileName) Then
                File.Copy(objSaveDialog.FileName, objSaveDialog.FileName.Substring(0, objSaveDialog.FileName.Length - 4) & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xbak")
                File.Delete(objSaveDialog.FileName)
            End If
            ' Indexes 0 to 4 pick the offset or gain list from before or after calibration, or the
            ' raw measured values. Any other index leaves lst empty, so only the header lines are
            ' written.
            Select Case cbo_SelectDisplayedHistogramType.SelectedIndex
                Case 0
                    lst = lst_lADCOffsetBEFORECalibration
                Case 1
                    lst = lst_lADCGainBEFORECalibration
                Case 2
                    lst = lst_lADCOffsetAFTERCalibration
                Case 3
                    lst = lst_lADCGainAFTERCalibration
                Case 4
                    lst = lst_lADCMeassuredValues
            End Select
            sWriter = File.CreateText(objSaveDialog.FileName)
            ' The first line is the enum name for the selected index. GetName returns Nothing for
            ' an index with no name, which leaves that line empty.
            sWriter.Write([Enum].GetName(GetType(enum_DisplayHistogramIndex), cbo_SelectDisplayedHistogramType.SelectedIndex) & vbNewLine)
            sWriter.Write("ValueNo;")
            sWriter.Write("ValueInHex ;")
            sWriter.Write("ValueInV" & vbNewLine)
            ' Each row has the value number as six digits, the value as eight hex digits followed
            ' by H, and the value times cdLTC2380LSB_24Bits22V with six decimals, separated by
            ' semicolons.
            For i As Integer = 0 To lst.Count - 1
                sWriter.Write(i.ToString("000000") & ";")
                sWriter.Write(mod_Convert_LongToHexString(lst(i), 8) & "H;")
                sWriter.Write((lst(i) * cdLTC2380LSB_24Bits22V).ToString("00.000000") & vbNewLine)
            Next
            sWriter.Flush()
            sWriter.Close()
            sMeasuredADCValuesFile_Path = Path.GetDirectoryName(objSaveDialog.FileName)
            ShowMsg("The data has been saved successfully.", ShowMessage.ShowMsgImage.Warning, "Data saved in file")
        End If
    End Sub

    ''' <summary>
    ''' For X1 and X2, the invert and state check boxes are found by name in Me.Controls, which
    ''' searches only the direct children of this control. Each state box is made to follow its
    ''' invert box.
    ''' </summary>
    Private Sub chk_X1X2Handling_CheckedChanged(sender As Object, e As EventArgs) Handles chk_InvertMFUOutputX1.CheckedChanged, _
                                                                                          chk_InvertMFUOutputX2.CheckedChanged
        Dim lData As Long = 0
        For i As Integer = 1 To 2
            Dim chkInvertOutput As CheckBox = CType(Me.Controls("chk_InvertMFUOutputX" & i.ToString("0")), CheckBox)
            Dim chkOutputState As CheckBox = CType(Me.Controls("chk_MFUOutputCurrentStateX" & i.ToString("0")), CheckBox)
            If chkInvertOutput.Checked <> chkOutputState.Checked Then chkOutputState.Checked = chkInvertOutput.Checked
            If chkOutputState.Checked = True Then
                chkOutputState.Text = "high"
                ' Each output fills one byte of lData: X1 goes in bits 0 to 7 and X2 in bits 8 to
                ' 15, shifted by (i - 1) * 8. A high X1 and a low X2 therefore give ciMFUXnHigh Or
                ' (ciMFUXnLow << 8).
                lData = lData Or (ciMFUXnHigh << ((i - 1) * 8))
            Else
                chkOutputState.Text = "low"
                lData = lData Or (ciMFUXnLow << ((i - 1) * 8))
            End If
        Next
        ' The word is sent as four hex digits with USI 0 and module 0, not the parent numbers.
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(lData, 4)))
    End Sub

    ''' <summary>
    ''' The invert box flips the meaning of bSwitchON. Switching on gives high when not inverted and
    ''' low when inverted, and switching off gives the reverse. The state boxes are overwritten to
    ''' match, and the same two-byte word as in the check box handler is sent.
    ''' </summary>
    Private Sub SwitchRelais(bSwitchON As Boolean)
        Dim lData As Long = 0

        For i As Integer = 1 To 2
            Dim chkInvertOutput As CheckBox = CType(Me.Controls("chk_InvertMFUOutputX" & i.ToString("0")), CheckBox)
            Dim chkOutputState As CheckBox = CType(Me.Controls("chk_MFUOutputCurrentStateX" & i.ToString("0")), CheckBox)
            ' With bSwitchON False and no inversion, or bSwitchON True with inversion, the output
            ' goes low. The other two combinations set it high.
            If (bSwitchON = False And chkInvertOutput.Checked = False) Or (bSwitchON = True And chkInvertOutput.Checked = True) Then
                chkOutputState.Text = "low"
                chkOutputState.Checked = False
                lData = lData Or (ciMFUXnLow << ((i - 1) * 8))
            Else
                chkOutputState.Text = "high"
                chkOutputState.Checked = True
                lData = lData Or (ciMFUXnHigh << ((i - 1) * 8))
            End If
        Next
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP065_MFUFrontLemoMultiplexer", mod_Convert_LongToHexString(lData, 4)))
    End Sub

    ''' <summary>
    ''' Only the caption and whether the X1 invert box is visible depend on the manual mode.
    ''' </summary>
    Private Sub chk_CalibrateManually_CheckedChanged(sender As Object, e As EventArgs) Handles chk_CalibrateManually.CheckedChanged
        If chk_CalibrateManually.Checked Then
            chk_CalibrateManually.Text = "Calibrate manually"
            chk_InvertMFUOutputX1.Visible = False
        Else
            chk_CalibrateManually.Text = "Calibrate automatically"
            chk_InvertMFUOutputX1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The rule is that the period divided by 100 must be at least the chip averaging, which means
    ''' 100 steps of 10 ns, or 1 µs, for each averaging. The result is True when no external time
    ''' base is used, when there is no conflict, or when the user accepts the adjusted value. It is
    ''' False only when the user aborts, and the caller then restores the remembered text.
    ''' </summary>
    Private Function CheckRatioOfExtTimeBasePeriodToChipAveragingDetermination(tbo As TextBox) As Boolean
        If chk_UseExtTimeBaseEnabled.Checked Then
            Dim d As Double = Convert.ToDouble(tbo.Text)
            ' The branch depends on which box was edited. Changing the averaging raises the
            ' period, and changing the period lowers the averaging.
            If tbo.Name = "tbo_ChipAveragingDetermination" Then
                If Convert.ToDouble(tbo_ExtTimeBasePeriod.Text) / 100 < d Then
                    ' For example, an averaging of 5 with a period of 350 fails because 3.5 is
                    ' less than 5. The target becomes 500, which is 5 µs.
                    Dim dTarget As Integer = CInt(d) * 100
                    ' When hosted on a TabPage, that page is selected and the module form is
                    ' opened before the message appears, so the user sees the affected values. The
                    ' TabPage's parent is assumed to be a TabControl.
                    If Not Parent Is Nothing Then
                        If TypeOf Parent Is TabPage Then
                            Dim sParent As String = Parent.Name
                            Dim tp As TabPage = CType(Parent, TabPage)
                            Dim tbc As TabControl = CType(tp.Parent, TabControl)
                            Dim index As Integer = tbc.TabPages.IndexOfKey(sParent)
                            tbc.SelectedIndex = index
                        End If
                        mod_Functions_OpenSlaveModuleForm(iParentUSINr, iParentModuleNr, True)
                    End If
                    If ShowMsg("The selected external time base period is too small for the current chip average." & vbNewLine & _
                               "One chip averaging takes 1us, so the time base must be at least " & tbo_ChipAveragingDetermination.Text & "us." & vbNewLine & _
                               "The timebase is therefore increased to " & (dTarget / 100).ToString() & "us.", "Click CONTINUE to confirm." & vbNewLine & "Click CANCLE to abort.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.OKAbort, ShowMessage.ShowMsgDefaultButton.Button2, "Current time base too small", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.OK Then
                        ' The raised period is written and its microsecond label refreshed. The
                        ' averaging the user typed is kept and is remembered by the caller.
                        tbo_ExtTimeBasePeriod.Text = dTarget.ToString()
                        CalcTimeBaseInuSec()
                    Else
                        Return False
                    End If
                End If
            ElseIf tbo.Name = "tbo_ExtTimeBasePeriod" Then
                If d < Convert.ToInt32(tbo_ChipAveragingDetermination.Text) * 100 Then
                    ' Integer division truncates, so the result is the largest averaging that
                    ' fits the period. A period of 350 gives 3, 500 gives 5 and 100 gives 1.
                    Dim dTarget As Integer = (CInt(d) \ 100)
                    If Not Parent Is Nothing Then
                        If TypeOf Parent Is TabPage Then
                            Dim sParent As String = Parent.Name
                            Dim tp As TabPage = CType(Parent, TabPage)
                            Dim tbc As TabControl = CType(tp.Parent, TabControl)
                            Dim index As Integer = tbc.TabPages.IndexOfKey(sParent)
                            tbc.SelectedIndex = index
                        End If
                        mod_Functions_OpenSlaveModuleForm(iParentUSINr, iParentModuleNr, True)
                    End If
                    If ShowMsg("The selected current chip average is too high for the external time base period." & vbNewLine & _
                             "One chip averaging takes 1us, so the time base must be at least " & tbo_ChipAveragingDetermination.Text & "us." & vbNewLine & _
                             "The chip averaging is therefore decreased to " & dTarget.ToString() & "-fold.", "Click CONTINUE to confirm." & vbNewLine & "Click CANCLE to abort.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.OKAbort, ShowMessage.ShowMsgDefaultButton.Button2, "Current time base too small", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.OK Then
                        ' Because the period is at least 100, the lowered averaging is at least 1.
                        ' The N/M label is recomputed for the new value.
                        tbo_ChipAveragingDetermination.Text = dTarget.ToString()
                        FSPxxx_OnChipADCScale_Calc()
                    Else
                        Return False
                    End If
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Before sending, the same period-to-averaging rule is checked again. This covers values that
    ''' are in the boxes without having gone through a Leave check. If the user aborts, nothing is
    ''' sent.
    ''' </summary>
    Private Sub btn_SendTabParametersToRAM_Click(sender As Object, e As EventArgs) Handles btn_SendTabParametersToRAM.Click
        If chk_UseExtTimeBaseEnabled.Checked Then
            If Convert.ToDouble(tbo_ExtTimeBasePeriod.Text) / 100 < Convert.ToInt32(tbo_ChipAveragingDetermination.Text) Then
                Dim dTarget As Integer = Convert.ToInt32(tbo_ChipAveragingDetermination.Text) * 100
                If ShowMsg("The selected external time base period is too small for the current chip average." & vbNewLine & _
                           "One chip averaging takes 1us, so the time base must be at least " & tbo_ChipAveragingDetermination.Text & "us." & vbNewLine & _
                           "The timebase is therefore increased to " & (dTarget / 100).ToString() & "us.", "Click CONTINUE to confirm." & vbNewLine & "Click CANCLE to abort.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.OKAbort, ShowMessage.ShowMsgDefaultButton.Button2, "Current time base too small", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.OK Then
                    tbo_ExtTimeBasePeriod.Text = dTarget.ToString()
                    ' Calling the Leave handler reuses its range check, ratio check, microsecond
                    ' label update and remembering of the new period.
                    tbo_ExtTimeBasePeriod_Leave(Nothing, EventArgs.Empty)
                Else
                    Exit Sub
                End If
            End If
        End If
        f_SetTimeBaseANDAverageDetermination(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' When idle, automatic mode asks for confirmation, while manual mode goes ahead because
    ''' authorized starts as OK. If confirmed, the start-of-calibration event is raised, live view
    ''' is turned off and saving to flash is disabled before the state becomes StartingNewIteration.
    ''' </summary>
    Private Sub btn_StartStopCalibration_Click(sender As Object, e As EventArgs) Handles btn_StartStopCalibration.Click
        If iADCCalibrationState = enumADCCalibrationState.CalibrationIsIdle Then
            Dim authorized As DialogResult = Windows.Forms.DialogResult.OK
            If chk_CalibrateManually.Checked = False Then
                authorized = ShowMsg("Automatic calibration is selected. Is everything prepared for this?", "Click CONTINUE to continue." & vbNewLine & "Click CANCLE to abort.", _
                           ShowMessage.ShowMsgImage.Exclamation, ShowMessage.ShowMsgButtons.OKAbort, _
                           ShowMessage.ShowMsgDefaultButton.Button2, "Automatic calibration", "Microsoft Sans Serif", 8)

            End If
            If authorized = Windows.Forms.DialogResult.OK Then
                RaiseEvent evt_uc_StartOrEndOfCalibrationDetected(Me, New MyGenericEventArgs(True, 0, String.Empty, Nothing))
                chk_ADCCalibrationLiveView.Checked = False
                chk_ADCCalibrationLiveView_CheckedChanged(chk_ADCCalibrationLiveView, Nothing)
                btn_SaveCalibrationResultsInModuleFlash.Enabled = False

                iADCCalibrationState = enumADCCalibrationState.StartingNewIteration
            End If
        Else
            ' A click in any calibration state other than idle copies that state into
            ' iSomethingWentWrongInADCCalibrationState and sets SomethingGotWrong.
            iSomethingWentWrongInADCCalibrationState = iADCCalibrationState
            iADCCalibrationState = enumADCCalibrationState.SomethingGotWrong
        End If
    End Sub
#End Region
#End Region
End Class
End Namespace
