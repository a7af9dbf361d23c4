' Runs the channels and recording tab of the data logger form. A one-second timer labels each
' logger channel and reads its current value. It appends the values as points to per-channel
' ZedGraph point lists for live view and, while recording, writes them as semicolon-separated rows
' to a CSV file. The shared per-channel table FriendGlobal_strctDataLogger decides which channels
' are in use, and in-use channels map in channel order onto the graph's curves, which is how the
' visibility checkboxes and the Y-axis binding find their curve. The live view and record
' checkboxes together set ProjectWideVariables.bDataLoggerCapturesData, which gates sampling, and
' recording starts only through the record handler, which creates the file header and resets the
' counters first.
Imports System.Data.SqlClient
Imports System.Threading
Imports ZedGraph
Imports System.IO
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Imaging
Imports itextsharp.text
Imports itextsharp.text.pdf

Namespace Power_Config_Advanced
Partial Class frm_DataLogger
    Inherits System.Windows.Forms.Form

#Region "Private constants and variables"

    ''' <summary>
    ''' One sample of all channels: dData holds one value per channel at index channel minus one,
    ''' and dtLogTime is when the timer took the values.
    ''' </summary>
    Friend Structure strct_DataLogger
        Friend dData() As Double
        Friend dtLogTime As Date
    End Structure

#End Region

#Region "Handels, enables and disables, checks, presets and functions for the data logger channels tab page"

    ''' <summary>
    ''' Fires on every keystroke and passes the raw text to ZedGraph as the Y2 scale format string;
    ''' nothing is invalidated here, so the new format shows on the next redraw.
    ''' </summary>
    Private Sub tbo_Yaxis2Formatting_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbo_Yaxis2Formatting.TextChanged

        Dim myPane As GraphPane = zgc_DataLogger.GraphPane

        myPane.Y2Axis.Scale.Format = tbo_Yaxis2Formatting.Text

    End Sub

    ''' <summary>
    ''' Puts voltage and current channels (unit "V" or "A") on the primary Y axis and every other
    ''' unit on Y2, writing "1", "2" or "-" into each channel's axis label. The curve index i
    ''' advances only for in-use channels, so curves must exist in channel order for in-use channels
    ''' only. With no curves at all, the labels are left untouched.
    ''' </summary>
    Private Sub YAxisBindingOfData()

        Dim zg_CurveList As CurveItem
        Dim i As Integer

        i = 0

        If zgc_DataLogger.GraphPane.CurveList.Count > 0 Then

            ' Example: channels 1 and 4 in use with units "V" and "°C" give curve 0 on Y, curve 1
            ' on Y2, and labels 2 and 3 set to "-".
            For index_DataLoggerChannels As Integer = 1 To iNmbOfDataLoggerChannels

                If FriendGlobal_strctDataLogger(index_DataLoggerChannels).bDLChannelInUse Then

                    zg_CurveList = zgc_DataLogger.GraphPane.CurveList(i)
                    i = i + 1

                    If FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelUnit = "V" Or _
                        FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelUnit = "A" Then

                        ' The label is found by name with a two-digit suffix, so channel 3 maps to
                        ' lbl_ChannelBelongsToWhichYAxisCH03.
                        CType(Me.Controls("lbl_ChannelBelongsToWhichYAxisCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = "1"

                        zg_CurveList.IsY2Axis = False

                    Else

                        CType(Me.Controls("lbl_ChannelBelongsToWhichYAxisCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = "2"

                        zg_CurveList.IsY2Axis = True

                    End If

                Else

                    CType(Me.Controls("lbl_ChannelBelongsToWhichYAxisCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = "-"

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' One handler for all eight checkboxes copies every checkbox state to the graph control each
    ''' time, so the order in which they change does not matter.
    ''' </summary>
    Private Sub chk_IsProperties_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_IsEnableHZoom.CheckedChanged, _
                                                                                                            chk_IsScrollY2.CheckedChanged, _
                                                                                                            chk_IsShowHScrollBar.CheckedChanged, _
                                                                                                            chk_IsShowVScrollBar.CheckedChanged, _
                                                                                                            chk_IsZoomOnMouseCenter.CheckedChanged, _
                                                                                                            chk_IsEnableHPan.CheckedChanged, _
                                                                                                            chk_IsEnableVPan.CheckedChanged, _
                                                                                                            chk_IsEnableVZoom.CheckedChanged

        ' Set some general properties
        zgc_DataLogger.IsEnableHZoom = chk_IsEnableHZoom.Checked
        zgc_DataLogger.IsScrollY2 = chk_IsScrollY2.Checked
        zgc_DataLogger.IsShowHScrollBar = chk_IsShowHScrollBar.Checked
        zgc_DataLogger.IsShowVScrollBar = chk_IsShowVScrollBar.Checked
        zgc_DataLogger.IsZoomOnMouseCenter = chk_IsZoomOnMouseCenter.Checked
        zgc_DataLogger.IsEnableHPan = chk_IsEnableHPan.Checked
        zgc_DataLogger.IsEnableVPan = chk_IsEnableVPan.Checked
        zgc_DataLogger.IsEnableVZoom = chk_IsEnableVZoom.Checked
        ' Forces a redraw so the new zoom, pan and scroll settings take effect at once.
        zgc_DataLogger.Invalidate()

    End Sub

    ''' <summary>
    ''' Validates the seconds between saved records and stores them as the write interval that
    ''' WriteIntoFile counts against.
    ''' </summary>
    Private Sub tbo_TimeSpanBetweenSavedRecordsInSeconds_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_TimeSpanBetweenSavedRecordsInSeconds.Leave

        Dim tbo_sender As TextBox
        Dim sMinMaxValue As String

        tbo_sender = sender

        ' The length passed is the name length minus four, the length of the "tbo_" prefix, and
        ' the result is used as the field name in the message.
        sMinMaxValue = mod_Functions_StringRight(tbo_sender.Name, tbo_sender.Name.Length - 4)

        If bFormCompletelyLoaded Then

            ' The check runs only after the form is fully loaded; 600 and 1 are passed as the
            ' limits in seconds.
            tbo_sender.Text = mod_Strings_CheckAndFormatValue(tbo_sender.Text, _
                                                              600.0, 1.0, _
                                                              "The """ & sMinMaxValue & """ must not", _
                                                              "seconds", _
                                                              "0", _
                                                              sMinMaxValue, _
                                                              False)

        End If

        ' Runs on every Leave, even before the form is loaded, when the text has not gone through
        ' the check above.
        iTimeSpanBetweenSavedRecordsInSecondsCounterMax = Convert.ToInt32(tbo_sender.Text)

    End Sub

    ''' <summary>
    ''' Validates the recording duration in minutes, with 2880 and 0 passed as the limits, and
    ''' stores it in timer ticks.
    ''' </summary>
    Private Sub tbo_RecordingDuration_Leave(sender As System.Object, e As System.EventArgs) Handles tbo_RecordingDuration.Leave

        Dim tbo_sender As TextBox
        Dim sMinMaxValue As String

        tbo_sender = sender

        sMinMaxValue = mod_Functions_StringRight(tbo_sender.Name, tbo_sender.Name.Length - 4)

        If bFormCompletelyLoaded Then

            tbo_sender.Text = mod_Strings_CheckAndFormatValue(tbo_sender.Text, _
                                                              2880.0, 0.0, _
                                                              "The """ & sMinMaxValue & """ must not", _
                                                              "V", _
                                                              "0", _
                                                              sMinMaxValue, _
                                                              False)

        End If

        ' Minutes become seconds, one per timer tick, so 90 minutes gives 5400. A value of 0 means
        ' unlimited recording in the timer handler.
        iRecordingDurationMax = CType(Convert.ToInt32(tbo_sender.Text) * 60, Integer)

    End Sub

    ''' <summary>
    ''' Shows or hides the curve of one channel when its select checkbox changes.
    ''' </summary>
    Private Sub chk_DataLoggerChannelSelectCHxx_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_DataLoggerChannelSelectCH01.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH02.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH03.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH04.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH05.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH06.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH07.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH08.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH09.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH10.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH11.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH12.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH13.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH14.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH15.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH16.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH17.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH18.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH19.CheckedChanged, _
                                                                                                                      chk_DataLoggerChannelSelectCH20.CheckedChanged

        Dim chk_sender As CheckBox
        Dim iDataLoggerChannel As Integer
        Dim iCurveID_DataLoggerChannel As Integer
        Dim myPane As GraphPane

        chk_sender = sender

        ' The channel number comes from the last two characters of the checkbox name, so
        ' chk_DataLoggerChannelSelectCH07 gives 7.
        iDataLoggerChannel = Convert.ToInt32(chk_sender.Name.Substring(chk_sender.Name.Length - 2, 2))

        myPane = zgc_DataLogger.GraphPane

        If bFormCompletelyLoaded Then

            ' Curves exist only for in-use channels, so the curve index is the count of in-use
            ' channels before this one. Example: with channels 1, 3 and 7 in use, CH07 maps to
            ' curve 2.
            iCurveID_DataLoggerChannel = 0

            For index_DataLoggerChannels As Integer = 1 To iDataLoggerChannel - 1

                If FriendGlobal_strctDataLogger(index_DataLoggerChannels).bDLChannelInUse Then

                    iCurveID_DataLoggerChannel = iCurveID_DataLoggerChannel + 1

                End If

            Next

            ' Skips channels whose computed index lies beyond the curve list, as happens for a
            ' channel that has no curve.
            If iCurveID_DataLoggerChannel <= (myPane.CurveList.Count - 1) Then

                myPane.CurveList(iCurveID_DataLoggerChannel).IsVisible = (CType(sender, CheckBox)).Checked
                myPane.CurveList(iCurveID_DataLoggerChannel).Label.IsVisible = (CType(sender, CheckBox)).Checked

                ' Restores the scale so the axes refit to the curves that remain visible.
                zgc_DataLogger.RestoreScale(zgc_DataLogger.GraphPane)
                zgc_DataLogger.Invalidate()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns capturing off from outside this form. Live view alone is stopped by unchecking live
    ''' view; during file recording the record checkbox is unchecked first, then live view. Trace:
    ''' the record handler leaves capture on while live view is still checked, and the live view
    ''' handler then clears it because recording is now unchecked. When nothing is capturing, it
    ''' does nothing.
    ''' </summary>
    Friend Sub DeactivateDataLogger(sender As Object, e As EventArgs)

        If ProjectWideVariables.bDataLoggerCapturesData And bDataLoggerIsRecordingDataIntoFile = False Then

            ShowMessage.ShowMessage.ShowMsg("The data logger is in operation in live view and will now be switched off.", ShowMessage.ShowMsgImage.Info, "Data logger in operation", "Microsoft Sans Serif", 8)

            chk_LiveView.Checked = False

        ElseIf ProjectWideVariables.bDataLoggerCapturesData And bDataLoggerIsRecordingDataIntoFile = True Then

            ShowMessage.ShowMessage.ShowMsg("The data logger is in operation and recording data into file. This will now be switched off.", ShowMessage.ShowMsgImage.Info, "Data logger in operation", "Microsoft Sans Serif", 8)

            chk_RecordDataIntoFile.Checked = False

            chk_LiveView.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Live view only colours the checkbox, binds curves to axes and, when switched off, blanks the
    ''' value labels. It drives the capture flag only while file recording is off, so stopping live
    ''' view never stops a running recording.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_LiveView.CheckedChanged

        If chk_LiveView.Checked Then

            chk_LiveView.Text = "Live view enabled"

            chk_LiveView.BackColor = ProjectWideConstants.cColorLightGreen

            YAxisBindingOfData()

        Else

            chk_LiveView.Text = "Live view disabled"
            chk_LiveView.BackColor = ProjectWideConstants.cColorLightCoral

            SetAlllbl_DataLoggerCurrentValueCHxxToUndefined()

        End If

        If Not CType(Me.chk_RecordDataIntoFile, CheckBox).Checked Then

            ProjectWideVariables.bDataLoggerCapturesData = chk_LiveView.Checked

        End If

    End Sub

    ''' <summary>
    ''' Resets every channel's value label to the placeholder text, including labels of channels not
    ''' in use.
    ''' </summary>
    Private Sub SetAlllbl_DataLoggerCurrentValueCHxxToUndefined()

        For index_DataLoggerChannels As Integer = 1 To iNmbOfDataLoggerChannels

            CType(Me.Controls("lbl_DataLoggerCurrentValueCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = " - - - "

        Next

    End Sub

    ''' <summary>
    ''' Clears the full-graph flag and the point counter before removing the points, so the timer
    ''' starts adding points again from X = 0.
    ''' </summary>
    Private Sub bnt_ResetGraph_Click(sender As System.Object, e As System.EventArgs) Handles bnt_ResetGraph.Click

        bMaxNumberOfDataPointsInsideGraphReached = False
        iNmbOfRecordsInsideGraph = 0

        RemoveAllRecordsFromGraph()

    End Sub

    ''' <summary>
    ''' Starts or stops recording into a CSV file. When code unchecks the box itself after a
    ''' cancelled dialog or a failed file creation, the flag
    ''' bIgnoreChkRecordDataIntoLogFileCheckedChanged is set around the change so the nested event
    ''' does not run this logic again.
    ''' </summary>
    Private Sub chk_RecordDataIntoLogFile_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_RecordDataIntoFile.CheckedChanged

        Dim SaveFileDialog_CreateDataLoggerFile As New SaveFileDialog
        Dim sFolderPath As String = String.Empty

        If bIgnoreChkRecordDataIntoLogFileCheckedChanged = False Then

            If chk_RecordDataIntoFile.Checked Then

                ' With no stored location, the dialog opens in PowerConfigAdvanced\DataLogger
                ' under the user's documents folder, which is created if missing; otherwise it
                ' uses the directory part of the stored value.
                If ProjectWideVariables.sDataLoggerLogFile_PathAndName = String.Empty Then

                    sFolderPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

                    sFolderPath = Path.Combine(sFolderPath, "PowerConfigAdvanced\DataLogger")

                    If Not Directory.Exists(sFolderPath) Then

                        Directory.CreateDirectory(sFolderPath)

                    End If

                Else

                    sFolderPath = Path.GetDirectoryName(ProjectWideVariables.sDataLoggerLogFile_PathAndName)

                End If

                With SaveFileDialog_CreateDataLoggerFile

                    .InitialDirectory = sFolderPath
                    ' The suggested name carries a timestamp so each recording gets its own file
                    ' by default.
                    .FileName = "DataLoggerRecord_" & mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"
                    .Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

                    If .ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' An existing file is first copied as a backup and then deleted, because
                        ' CreateDataLoggerLogFile appends and would otherwise add a second header
                        ' to old data. The backup name drops the trailing "csv" and adds the
                        ' timestamp and ".BAK", so Rec.csv becomes Rec.<timestamp>.BAK.
                        If File.Exists(.FileName) Then
                            File.Copy(.FileName, .FileName.Substring(0, .FileName.Length - 3) & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".BAK")
                            File.Delete(.FileName)
                        End If

                        If CreateDataLoggerLogFile(.FileName) Then

                            sDataLoggerFile_PathAndName = .FileName
                            ' Only the directory is kept in the project-wide variable; the full
                            ' path stays in sDataLoggerFile_PathAndName for the timer writes.
                            ProjectWideVariables.sDataLoggerLogFile_PathAndName = Path.GetDirectoryName(sDataLoggerFile_PathAndName)

                            tssl.Text = "Currently recording to (CSV): " & Path.GetFileName(sDataLoggerFile_PathAndName)

                            ' Resetting the counters makes record numbering start at 1 and the
                            ' first write wait a full interval in WriteIntoFile.
                            iTimeSpanBetweenSavedRecordsInSecondsCounter = 0
                            iRecordNumber = 0
                            iRecordingDuration = 0

                            lbl_NmbOfRecordsInsideFile.Text = iRecordNumber.ToString

                            bDataLoggerIsRecordingDataIntoFile = True

                            ' Capture is switched on even if live view is off, so the timer
                            ' samples for the file alone.
                            ProjectWideVariables.bDataLoggerCapturesData = True

                            chk_RecordDataIntoFile.BackColor = ProjectWideConstants.cColorLightGreen
                            chk_RecordDataIntoFile.Text = "Recording data into file is enabled"

                        Else

                            ' A header that could not be written leaves the box unchecked without
                            ' starting recording.
                            bIgnoreChkRecordDataIntoLogFileCheckedChanged = True
                            chk_RecordDataIntoFile.Checked = False
                            bIgnoreChkRecordDataIntoLogFileCheckedChanged = False


                        End If

                    Else

                        ' A cancelled dialog also reverts the box, with the same re-entry guard.
                        bIgnoreChkRecordDataIntoLogFileCheckedChanged = True
                        chk_RecordDataIntoFile.Checked = False
                        bIgnoreChkRecordDataIntoLogFileCheckedChanged = False

                    End If

                End With

            Else

                tssl.Text = "Currently recording to (CSV): None"

                chk_RecordDataIntoFile.BackColor = ProjectWideConstants.cColorLightCoral
                chk_RecordDataIntoFile.Text = "Recording data into file is disabled"

                bDataLoggerIsRecordingDataIntoFile = False

                ' Capturing stops only if live view is not still using it.
                If Not chk_LiveView.Checked Then

                    ProjectWideVariables.bDataLoggerCapturesData = False

                End If

                SetAlllbl_DataLoggerCurrentValueCHxxToUndefined()

                lbl_RecordingDurationLeft.Text = "-"


                chk_LiveView.Enabled = True

            End If

        End If

        ' Runs on every change, including guarded ones, so the data logger user controls are
        ' disabled exactly while recording is active.
        EnableDisableAll_uc_DataLogger(bDataLoggerIsRecordingDataIntoFile)

    End Sub

    ''' <summary>
    ''' Enables or disables every uc_DataLogger in all open forms. It searches only tab controls
    ''' placed directly on a form and user controls placed directly on their tab pages, so deeper
    ''' nesting is not reached. Passing True disables them.
    ''' </summary>
    Private Sub EnableDisableAll_uc_DataLogger(ByVal bNotEnable As Boolean)

        For Each frmOpened As Form In My.Application.OpenForms

            For Each ctlTbc As Control In frmOpened.Controls.OfType(Of TabControl)

                For Each ctlTbp As TabPage In ctlTbc.Controls.OfType(Of TabPage)

                    For Each ucDataLogger As uc_DataLogger In ctlTbp.Controls.OfType(Of uc_DataLogger)

                        ucDataLogger.Enabled = Not bNotEnable

                    Next

                Next

            Next

        Next

    End Sub

    ''' <summary>
    ''' Writes the CSV header row and returns True only if the append succeeded. Any exception is
    ''' swallowed and gives False, which makes the caller revert the record checkbox.
    ''' </summary>
    Private Function CreateDataLoggerLogFile(ByVal sFilePathAndName As String) As Boolean

        Dim MessageBoxButtons As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.None
        Dim sFileContent As String
        Dim bResult As Boolean

        bResult = False

        Try

            ' Columns are separated by semicolons: record number, date, time, then one column per
            ' in-use channel in channel order, matching what AddDataToDataLoggerLogFile writes.
            sFileContent = "Record Number;Date;Time"

            For index_DataLoggerChannels As Integer = 1 To iNmbOfDataLoggerChannels

                If FriendGlobal_strctDataLogger(index_DataLoggerChannels).bDLChannelInUse Then

                    ' Owner texts containing "Module No.:" are cut two characters after that
                    ' 11-character marker. Example: "Drive Module No.: 5 rear" becomes "Drive
                    ' Module No.: 5".
                    If FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm.Contains("Module No.:") Then

                        sFileContent = sFileContent & ";" & FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm.Substring(0, FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm.IndexOf("Module No.:") + 13)

                    Else

                        sFileContent = sFileContent & ";" & FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm

                    End If

                    ' Each channel heading reads owner, channel name and unit, for example "Drive
                    ' Module No.: 5: Voltage in [V]".
                    sFileContent = sFileContent & ": " & FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLCurrentChannelName & " in [" & FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelUnit & "]"

                End If

            Next

            sFileContent = sFileContent & vbNewLine

            File.AppendAllText(sFilePathAndName, sFileContent, System.Text.Encoding.UTF8)

            bResult = True

        Catch ex As Exception

        End Try


        Return bResult

    End Function

    ''' <summary>
    ''' Appends one record under the header CreateDataLoggerLogFile wrote: record number, date and time of the
    ''' values, then the value of each in-use channel in channel order (the same columns as the header).
    ''' </summary>
    Private Sub AddDataToDataLoggerLogFile(ByVal sFilePathAndName As String)

        Dim sFileContent As String

        Try

            ' The date and time come from the sample the timer took, not from the moment of
            ' writing.
            sFileContent = iRecordNumber.ToString & ";" & strctDataLoggerData.dtLogTime.ToString("dd.MM.yyyy") & ";" & strctDataLoggerData.dtLogTime.ToString("HH:mm:ss")

            For index_DataLoggerChannels As Integer = 1 To iNmbOfDataLoggerChannels

                If FriendGlobal_strctDataLogger(index_DataLoggerChannels).bDLChannelInUse Then

                    ' dData is zero-based, so channel n is read at index n minus one, formatted
                    ' with that channel's own format string.
                    sFileContent = sFileContent & ";" & strctDataLoggerData.dData(index_DataLoggerChannels - 1).ToString(FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelValueFormat)

                End If

            Next

            File.AppendAllText(sFilePathAndName, sFileContent & vbNewLine, System.Text.Encoding.UTF8)

        Catch ex As Exception

            ' A failed write is reported but recording goes on, so a later tick can still append
            ' rows.
            ShowMessage.ShowMessage.ShowMsg(ex, "frm_DataLogger.AddDataToDataLoggerLogFile")

        End Try

    End Sub

    ''' <summary>
    ''' Collects, for each selected channel that has points, the points inside the currently visible
    ''' X range and the Y range of that curve's axis. These go into one data table per channel, and
    ''' the list is handed to the normalize tool.
    ''' </summary>
    Private Sub btn_ShowDataOfCurrentGraphNormalized_Click(sender As System.Object, e As System.EventArgs) Handles btn_ShowDataOfCurrentGraphNormalized.Click

        ' The shared list is cleared first so tables from a previous click are not mixed in.
        lst_clsDataTableForDataLoggerDataNormalization.Clear()

        Dim dt As DataTable = Nothing
        Dim iCountIDNumbers As Integer

        Dim yMinVisibleScrollRange_Axis1 As Double
        Dim yMinVisibleScrollRange_Axis2 As Double
        Dim yMaxVisibleScrollRange_Axis1 As Double
        Dim yMaxVisibleScrollRange_Axis2 As Double
        Dim xMinVisibleScrollRange As Double
        Dim xMaxVisibleScrollRange As Double
        Dim yMinVisibleScrollRangeActuallyApplied As Double
        Dim yMaxVisibleScrollRangeActuallyApplied As Double
        Dim myPane As GraphPane

        ' Scale Min and Max reflect the current zoom or pan, so only what the user sees is
        ' collected.
        xMinVisibleScrollRange = zgc_DataLogger.GraphPane.XAxis.Scale.Min
        xMaxVisibleScrollRange = zgc_DataLogger.GraphPane.XAxis.Scale.Max

        yMinVisibleScrollRangeActuallyApplied = 0
        yMaxVisibleScrollRangeActuallyApplied = 0

        yMinVisibleScrollRange_Axis1 = zgc_DataLogger.GraphPane.YAxis.Scale.Min
        yMaxVisibleScrollRange_Axis1 = zgc_DataLogger.GraphPane.YAxis.Scale.Max

        yMinVisibleScrollRange_Axis2 = zgc_DataLogger.GraphPane.Y2Axis.Scale.Min
        yMaxVisibleScrollRange_Axis2 = zgc_DataLogger.GraphPane.Y2Axis.Scale.Max

        myPane = zgc_DataLogger.GraphPane

        ' iIndex selects the channel checkbox and the point list. Only channels in use have a
        ' curve, so the curve is the one that draws that point list.
        For iIndex As Integer = 0 To zg_PointPairList.Count - 1

            If CType(Me.Controls("chk_DataLoggerChannelSelectCH" & (iIndex + 1).ToString("00")), CheckBox).Checked Then

                If zg_PointPairList(iIndex).Count > 0 Then

                    Dim crvChannel As CurveItem = myPane.CurveList.Find(Function(c) c.Points Is zg_PointPairList(iIndex))

                    ' Points are filtered against the Y2 range or the primary Y range depending on
                    ' which axis the curve is drawn on.
                    If crvChannel.IsY2Axis Then

                        yMinVisibleScrollRangeActuallyApplied = yMinVisibleScrollRange_Axis2
                        yMaxVisibleScrollRangeActuallyApplied = yMaxVisibleScrollRange_Axis2

                    Else

                        yMinVisibleScrollRangeActuallyApplied = yMinVisibleScrollRange_Axis1
                        yMaxVisibleScrollRangeActuallyApplied = yMaxVisibleScrollRange_Axis1

                    End If

                    ' No row of this loop reads the counter afterwards.
                    iCountIDNumbers = 0

                    For Each pointpair_item As PointPair In zg_PointPairList(iIndex)

                        If (pointpair_item.X >= xMinVisibleScrollRange And _
                           pointpair_item.X <= xMaxVisibleScrollRange And _
                           pointpair_item.Y >= yMinVisibleScrollRangeActuallyApplied And _
                           pointpair_item.Y <= yMaxVisibleScrollRangeActuallyApplied) Then

                            ' The table is created lazily on the first visible point, so channels
                            ' with nothing visible produce no table. Its value column is named
                            ' after the curve label.
                            If dt Is Nothing Then

                                dt = New DataTable()

                                dt.Columns.Add("Nr.", GetType(Integer))
                                dt.Columns.Add(crvChannel.Label.Text, GetType(Double))
                                dt.Columns.Add("Normalized", GetType(Double))

                            End If

                            ' The point's X value is the graph record index, so "Nr." is the
                            ' record number; Normalized starts at 0.
                            dt.Rows.Add(pointpair_item.X, Convert.ToDouble(pointpair_item.Y), 0)

                        End If

                    Next

                    If Not dt Is Nothing Then

                        If dt.Rows.Count > 0 Then

                            Dim msUnitToBeAdded As String

                            If crvChannel.IsY2Axis Then

                                msUnitToBeAdded = tbo_Yaxis2Formatting.Text

                            Else

                                msUnitToBeAdded = tbo_Yaxis1Formatting.Text

                            End If

                            ' A copy is stored and dt reset to Nothing so the next channel starts
                            ' a new table with its own column names. The unit text comes from the
                            ' format box of the curve's axis.
                            lst_clsDataTableForDataLoggerDataNormalization.Add(New cls_DataTableForDataLoggerDataNormalization(msUnitToBeAdded, dt.Copy))

                            dt = Nothing

                        End If

                    End If

                End If

            End If

        Next

        If lst_clsDataTableForDataLoggerDataNormalization.Count > 0 Then

            ' An open tool is closed first; its FormClosed handler clears the field, so
            ' Open_DataLoggerNormalizeTool creates a fresh form for the new data.
            If Not frm_DataLoggerNormalizeTool_evts Is Nothing Then

                frm_DataLoggerNormalizeTool_evts.Close()

            End If

            Open_DataLoggerNormalizeTool(Me, EventArgs.Empty)

            ' The tables are handed over after the form is shown.
            frm_DataLoggerNormalizeTool_evts.plst_clsDataTableForDataLoggerDataNormalization = lst_clsDataTableForDataLoggerDataNormalization

        End If

    End Sub

    ''' <summary>
    ''' Holds the open normalize tool so its FormClosed event can be handled here; it is Nothing
    ''' whenever no tool opened by this form is open.
    ''' </summary>
    Private WithEvents frm_DataLoggerNormalizeTool_evts As frm_DataLoggerNormalizeTool
    ''' <summary>
    ''' Creates the tool only if no open form already has the name "frm_DataLoggerNormalizeTool".
    ''' The same name is set on the new form so later checks and the bring-to-front call find it.
    ''' </summary>
    Private Sub Open_DataLoggerNormalizeTool(sender As Object, e As EventArgs)

        Dim DefDeviceIsOpenedLocal As Boolean

        If mod_Functions_FormIsOpened("frm_DataLoggerNormalizeTool") Then

            DefDeviceIsOpenedLocal = True

        Else

            DefDeviceIsOpenedLocal = False

        End If

        If Not DefDeviceIsOpenedLocal Then

            frm_DataLoggerNormalizeTool_evts = New frm_DataLoggerNormalizeTool
            frm_DataLoggerNormalizeTool_evts.Text = "Data Logger Normalize Tool"
            frm_DataLoggerNormalizeTool_evts.Name = "frm_DataLoggerNormalizeTool"
            frm_DataLoggerNormalizeTool_evts.Show()

        End If

        GenericPCAClass.Class_Forms_BringFormToFront("frm_DataLoggerNormalizeTool")

    End Sub

    ''' <summary>
    ''' Clearing the reference lets the show-data button know there is no tool to close.
    ''' </summary>
    Private Sub frm_DataLoggerNormalizeTool_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_DataLoggerNormalizeTool_evts.FormClosed

        frm_DataLoggerNormalizeTool_evts = Nothing

    End Sub

#End Region

#Region "1000ms - Timer event handler (data logger data acquisition timer)"

    ''' <summary>
    ''' Every tick refreshes the channel labels; on a sampling tick while capturing, it also fetches
    ''' values, extends the graph and hands the sample to the file writer.
    ''' </summary>
    Private Sub Timer1000ms_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1000ms.Tick

        Text = "Data logger is active"

        Dim sTextForLabel As String
        Dim bSynchonizeDataLoggerData As Boolean

        ' With synchronisation on, sampling happens only every N ticks, N being the
        ' seconds-between-records text. Example N = 5: the counter runs 0 to 3 without sampling
        ' and at 4 resets and samples, so every fifth tick samples. Without synchronisation every
        ' tick samples.
        If chk_SynchronizeLiveViewWithRecordedData.Checked Then

            If iSynchonizeTimer < Convert.ToInt32(tbo_TimeSpanBetweenSavedRecordsInSeconds.Text) - 1 Then

                iSynchonizeTimer += 1

                bSynchonizeDataLoggerData = False

            Else

                iSynchonizeTimer = 0

                bSynchonizeDataLoggerData = True

            End If

        Else

            iSynchonizeTimer = 0

            bSynchonizeDataLoggerData = True

        End If

        For index_DataLoggerChannels As Integer = 1 To iNmbOfDataLoggerChannels

            If FriendGlobal_strctDataLogger(index_DataLoggerChannels).bDLChannelInUse Then

                ' Builds the same owner-and-name text as the file header, cut after "Module No.:"
                ' plus two characters, and uses the full text as tooltip when the label is
                ' shortened.
                If FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm.Contains("Module No.:") Then

                    sTextForLabel = FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm.Substring(0, FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm.IndexOf("Module No.:") + 13)

                Else

                    sTextForLabel = FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelInUseByThisForm

                End If

                sTextForLabel = sTextForLabel & ": " & FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLCurrentChannelName

                CType(Me.Controls("lbl_DataLoggerChannel" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = mod_Functions_ShortenLabelText(CType(Me.Controls("lbl_DataLoggerChannel" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label), sTextForLabel)
                CType(Me.Controls("lbl_DataLoggerChannel" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Enabled = True

                ToolTip.SetToolTip(CType(Me.Controls("lbl_DataLoggerChannel" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label), sTextForLabel)

                ' Live values are shown only while capturing; otherwise the labels keep the
                ' placeholder set when capturing stopped.
                If ProjectWideVariables.bDataLoggerCapturesData Then

                    CType(Me.Controls("lbl_DataLoggerCurrentValueCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = FriendGlobal_strctDataLogger(index_DataLoggerChannels).dDLCurrentChannelValue.ToString(FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelValueFormat) & " " & FriendGlobal_strctDataLogger(index_DataLoggerChannels).sDLChannelUnit
                    CType(Me.Controls("lbl_DataLoggerCurrentValueCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Enabled = True

                End If

                CType(Me.Controls("chk_DataLoggerChannelSelectCH" & index_DataLoggerChannels.ToString("00")), CheckBox).Enabled = True

            Else

                ' Unused channels get greyed labels and a disabled select checkbox, so their curve
                ' visibility cannot be toggled.
                CType(Me.Controls("lbl_DataLoggerChannel" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = "unused"
                CType(Me.Controls("lbl_DataLoggerChannel" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Enabled = False

                CType(Me.Controls("lbl_DataLoggerCurrentValueCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Text = " - - - "
                CType(Me.Controls("lbl_DataLoggerCurrentValueCH" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label).Enabled = False

                CType(Me.Controls("chk_DataLoggerChannelSelectCH" & index_DataLoggerChannels.ToString("00")), CheckBox).Enabled = False

                ToolTip.SetToolTip(CType(Me.Controls("lbl_DataLoggerChannel" & index_DataLoggerChannels.ToString("00")), System.Windows.Forms.Label), "")

            End If

        Next

        If ProjectWideVariables.bDataLoggerCapturesData And bSynchonizeDataLoggerData Then

            ' The values read below are the ones present in FriendGlobal_strctDataLogger after
            ' this call returns, so it must run before the loop.
            mod_Event_Induce_frm_xxx_ToFetchDataFor_frmDataLogger(Me, EventArgs.Empty)

            For index_DataLoggerChannels As Integer = 1 To iNmbOfDataLoggerChannels

                If FriendGlobal_strctDataLogger(index_DataLoggerChannels).bDLChannelInUse Then

                    If Not bMaxNumberOfDataPointsInsideGraphReached And chk_LiveView.Checked Then

                        ' The X value is the running record count, so each tick's points share one
                        ' X across all channels. Points stop being added once the graph is full or
                        ' live view is off.
                        zg_PointPairList(index_DataLoggerChannels - 1).Add(iNmbOfRecordsInsideGraph, FriendGlobal_strctDataLogger(index_DataLoggerChannels).dDLCurrentChannelValue)

                    End If

                    ' The sample is filled even without live view, so file recording always gets
                    ' current values.
                    strctDataLoggerData.dData(index_DataLoggerChannels - 1) = FriendGlobal_strctDataLogger(index_DataLoggerChannels).dDLCurrentChannelValue
                    strctDataLoggerData.dtLogTime = Date.Now

                End If

            Next

            If CType(chk_LiveView, CheckBox).Checked Then

                ' The count grows only up to ciMaxiNmbOfRecordsInsideGraph; reaching it sets the
                ' flag once, shows the warning and stops new points until the reset button clears
                ' the flag.
                If iNmbOfRecordsInsideGraph < ciMaxiNmbOfRecordsInsideGraph Then
                    iNmbOfRecordsInsideGraph = iNmbOfRecordsInsideGraph + 1
                    lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Visible = False
                Else
                    If Not bMaxNumberOfDataPointsInsideGraphReached Then
                        bMaxNumberOfDataPointsInsideGraphReached = True
                        lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Visible = True
                    End If
                End If

            End If

            lbl_NmbOfRecordsInsideGraph.Text = iNmbOfRecordsInsideGraph.ToString
            lbl_NmbOfRecordsLeft.Text = (ciMaxiNmbOfRecordsInsideGraph - iNmbOfRecordsInsideGraph).ToString

            ' AxisChange recomputes the auto scales for the new points before the redraw.
            zgc_DataLogger.AxisChange()
            zgc_DataLogger.Invalidate()

            If bDataLoggerIsRecordingDataIntoFile Then

                ' Each sampling tick counts as one unit of duration; with a limit of 60, ticks 1
                ' to 60 are passed to WriteIntoFile and the 61st unchecks the record box, whose
                ' handler stops recording.
                If iRecordingDurationMax = 0 Then

                    'unlimited recording time
                    WriteIntoFile()

                Else

                    'limited recording time
                    If iRecordingDurationMax <> 0 And iRecordingDuration <= iRecordingDurationMax Then

                        iRecordingDuration += 1

                        If (iRecordingDuration < iRecordingDurationMax + 1) Then

                            WriteIntoFile()

                            ' The label shows the elapsed duration as a time span, so 90 gives
                            ' "00:01:30".
                            Dim t As System.TimeSpan = System.TimeSpan.FromSeconds(iRecordingDuration)

                            lbl_RecordingDurationLeft.Text = t.ToString

                        Else

                            chk_RecordDataIntoFile.Checked = False

                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes one record every iTimeSpanBetweenSavedRecordsInSecondsCounterMax calls. Example max
    ''' 10: calls 1 to 9 raise the counter from 0 to 9, call 10 writes and resets it, so the first
    ''' record appears on the tenth call; with max 1 every call writes.
    ''' </summary>
    Private Sub WriteIntoFile()

        If iTimeSpanBetweenSavedRecordsInSecondsCounter < (iTimeSpanBetweenSavedRecordsInSecondsCounterMax - 1) Then

            iTimeSpanBetweenSavedRecordsInSecondsCounter += 1

        Else

            ' The record number is raised before writing, so the first row is number 1 after the
            ' reset in the record handler.
            iRecordNumber = iRecordNumber + 1

            AddDataToDataLoggerLogFile(sDataLoggerFile_PathAndName)

            lbl_NmbOfRecordsInsideFile.Text = iRecordNumber.ToString

            iTimeSpanBetweenSavedRecordsInSecondsCounter = 0

        End If

        ' Shows how many calls remain until the next write, for example 9 right after the first
        ' call with max 10.
        lbl_TimeSpanUntilNextRecordIsSaved.Text = (iTimeSpanBetweenSavedRecordsInSecondsCounterMax - iTimeSpanBetweenSavedRecordsInSecondsCounter).ToString

    End Sub

#End Region

End Class
End Namespace
