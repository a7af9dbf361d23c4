' Sets up the data logger form and builds its ZedGraph chart, one curve per logger channel that is
' in use. On load, the form subscribes AddRecordsToGraph to a module-level selection event, sizes
' the data array, creates and clears the 20 point lists and starts a one-second timer. Each graph
' rebuild clears the pane's curve list and calls CreateGraph, which adds curves, configures the X,
' Y and Y2 axes and recomputes the scales. The user's Y-axis format strings are applied again
' after every rebuild and after context-menu zoom resets; the bContextMenuUsed flag links those
' two steps.
Imports ShowMessage.ShowMessage
Imports ZedGraph

Namespace Power_Config_Advanced
Partial Class frm_DataLogger
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------------------------------
    ' Form Subs
    '----------
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' From here on, any change to the channel selection rebuilds the curves. The matching
        ' RemoveHandler runs when the user closes the form, so the module event stops reaching
        ' this form.
        AddHandler mod_Events.evt_modEvents_To_frmDataLogger_ucDataLoggerMuxControlSelectionChanged, AddressOf AddRecordsToGraph
        ' ReDim without Preserve discards any earlier values and gives indices 0 to
        ' iNmbOfDataLoggerChannels - 1.
        ReDim strctDataLoggerData.dData(iNmbOfDataLoggerChannels - 1)

        lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Visible = False

        ' Creates the point lists. It must run before anything that reads zg_PointPairList, and it
        ' also builds the first graph.
        DataLogger_Init()

        ToolTip_Init()

        tssl.Text = "Currently recording to (CSV): None"

        ' CheckedChanged only fires when the value actually changes. The handler is therefore
        ' called directly, so the recording UI reaches its unchecked state even if the box was
        ' already False.
        chk_RecordDataIntoFile.Checked = False
        chk_RecordDataIntoLogFile_CheckedChanged(chk_RecordDataIntoFile, EventArgs.Empty)
        ProjectWideVariables.bDataLoggerCapturesData = False
        ' The live-view handler is called with a Nothing sender, so it must not depend on its
        ' sender argument.
        chk_LiveView_CheckedChanged(chk_LiveView, Nothing)

        ' Defaults the time between saved records to one second.
        tbo_TimeSpanBetweenSavedRecordsInSeconds.Text = CStr(1)

        ' The timer starts last, so its ticks only find fully initialised controls and point
        ' lists.
        Timer1000ms.Enabled = True
    End Sub

    ''' <summary>
    ''' Shown fires once, when the form is first displayed, so the read-me message appears only on
    ''' first display.
    ''' </summary>
    Private Sub FormShownForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim sMsg As String
        Dim sHeadline As String
        Dim MsgType As ShowMessage.ShowMsgImage
        Dim ButtonType As ShowMessage.ShowMsgButtons
        Dim DefaultButton As ShowMessage.ShowMsgDefaultButton
        Dim sMsgIdentifier As String
        Dim sFontName As String
        Dim sFontSize As Integer

        sMsg = "In order to correctly bind and scale the DataLogger sources to the Y-axes, measured values ​​must be recorded at least once." & vbCrLf & _
               "Until then, the DataLogger only knows which sources should be used, but nothing about their physical unit."
        sHeadline = "Therefore, please start the DataLogger ([Live view]) and then press the [Reset graph] button subsequently." & vbCrLf & _
                    "The correct binding of the sources to the Y-axes is then displayed to the right of the measurement channels."
        MsgType = ShowMessage.ShowMsgImage.IMG_None
        ButtonType = ShowMessage.ShowMsgButtons.Ok
        DefaultButton = ShowMessage.ShowMsgDefaultButton.Btn1
        sMsgIdentifier = "ReadMe"
        sFontName = "Microsoft Sans Serif"
        sFontSize = 8

        ' The last two arguments set the message font to Microsoft Sans Serif at size 8.
        ShowMsg(sMsg, sHeadline, MsgType, ButtonType, DefaultButton, sMsgIdentifier, sFontName, sFontSize)

        ' The flag is set only after ShowMsg returns, so code that checks it sees False during
        ' loading and while the message call is in progress.
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ShowMsgResult As System.Windows.Forms.DialogResult

        ' Only UserClosing has any effect. For other close reasons the form closes without a
        ' prompt and without removing the event handler.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing

                ' The user may only keep the form open when recording to a file. Cancel sets
                ' e.Cancel and leaves everything running.
                If bDataLoggerIsRecordingDataIntoFile = True Then
                    ShowMsgResult = ShowMessage.ShowMessage.ShowMsg("Data is being recorded to a file." & vbCrLf & "Quit anyway?" & vbCrLf & "The recording is then stopped automatically.", _
                                            ShowMessage.ShowMsgButtons.OK_Cancel, "Quit anyway", ShowMessage.ShowMsgImage.IMG_Warning)
                    If ShowMsgResult = Windows.Forms.DialogResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    Else
                        ' On OK, the record box is unchecked before the form is disposed, so its
                        ' CheckedChanged handler runs while the controls still exist.
                        chk_RecordDataIntoFile.Checked = False
                    End If
                End If

                RemoveHandler mod_Events.evt_modEvents_To_frmDataLogger_ucDataLoggerMuxControlSelectionChanged, AddressOf AddRecordsToGraph
                Dispose()


            Case CloseReason.WindowsShutDown

        End Select
    End Sub

    ''' <summary>
    ''' Attaches help text to the formatting, zoom, pan, scroll, normalize, live-view and duration
    ''' controls. It only sets display text and has no effect on graph behaviour.
    ''' </summary>
    Private Sub ToolTip_Init()
        ToolTip.SetToolTip(tbo_Yaxis1Formatting, "Scaling of the values ​​of the Y1 axis" & vbCrLf & _
                                                 "Empty: auto" & vbCrLf & _
                                                 "Otherwise the Dot.Net ""Standard number format strings"" can be used." & vbCrLf & _
                                                 "Example: [#0.00;-#0.00]")
        ToolTip.SetToolTip(tbo_Yaxis2Formatting, "Scaling of the values ​​of the Y2 axis" & vbCrLf & _
                                                 "Empty: auto" & vbCrLf & _
                                                 "Otherwise the Dot.Net ""Standard number format strings"" can be used." & vbCrLf & _
                                                 "Example: [#0.000 000 000;-#0.000 000 000]")
        ToolTip.SetToolTip(chk_IsEnableHZoom, "Determines whether or not zooming is allowed within the graph in the HORIZONTAL direction." & vbCrLf & _
                                              "Zooming is done by left-clicking inside the graph pane to drag out a rectangle," & vbCrLf & _
                                              "indicating the new scale ranges that will be part of the graph.")
        ToolTip.SetToolTip(chk_IsEnableVZoom, "Determines whether or not zooming is within the graph in the VERTICAL direction." & vbCrLf & _
                                              "Zooming Is done by left-clicking inside the graph pane to drag out a rectangle," & vbCrLf & _
                                              "indicating the new scale ranges that will be part of the graph.")
        ToolTip.SetToolTip(chk_IsEnableHPan, "Determines whether or not panning is allowed for the control in the HORIZONTAL direction. " & vbCrLf & _
                                             "Panning is done by clicking the middle mouse button (or holding down the <Strg> key" & vbCrLf & _
                                             "while clicking the left mouse button) inside the [Chart.Rect] and" & vbCrLf & _
                                             "dragging the mouse around to shift the scale ranges as desired.")
        ToolTip.SetToolTip(chk_IsEnableVPan, "Determines whether or not panning is allowed for the control in the VERTICAL direction. " & vbCrLf & _
                                             "Panning is done by clicking the middle mouse button (or holding down the <Strg> key" & vbCrLf & _
                                             "while clicking the left mouse button) inside the [Chart.Rect] and" & vbCrLf & _
                                             "dragging the mouse around to shift the scale ranges as desired.")
        ToolTip.SetToolTip(chk_IsScrollY2, "Determines if the VERTICAL scroll bar will affect the Y2 axis." & vbCrLf & _
                                           "The VERTICAL scroll bar is automatically associated with the Y axis. With this value, you" & vbCrLf & _
                                           "can choose to include or exclude the Y2 axis with the scrolling. Note that the Y2 axis" & vbCrLf & _
                                           "scrolling is handled as a secondary. The VERTICAL scroll bar position always reflects" & vbCrLf & _
                                           "the status of the Y axis. This can cause the Y2 axis to ""jump"" when first scrolled if" & vbCrLf & _
                                           "the [ScrollMinY2] and [ScrollMaxY2] values are not set to the" & vbCrLf & _
                                           "same proportions as [ScrollMinY] and [ScrollMaxY] with respect" & vbCrLf & _
                                           "to the actual [Scale.Min] and [Scale.Max]. Also note that" & vbCrLf & _
                                           "this property Is actually just an alias to the [ScrollRange.IsScrollable]" & vbCrLf & _
                                           "property of the first element of [YScrollRangeList].")
        ToolTip.SetToolTip(chk_IsShowHScrollBar, "Determines if the HORIZONTAL scroll bar will be visible." & vbCrLf & _
                                                 "This scroll bar allows the display to be scrolled in the HORIZONTAL direction." & vbCrLf & _
                                                 "Another option is display panning, in which the user can move the display around by" & vbCrLf & _
                                                 "clicking directly on it and dragging [IsEnableHPan] and [IsEnableVPan]." & vbCrLf & _
                                                 "You can control the available range of scrolling with the [ScrollMinX] and " & vbCrLf & _
                                                 "[ScrollMaxX]. Note that the scroll range can be set automatically by [IsAutoScrollRange]." & vbCrLf & _
                                                 "In most cases, you will probably want to disable" & vbCrLf & _
                                                 "[ZedGraph.GraphPane.IsBoundedRanges] before activating this option.")
        ToolTip.SetToolTip(chk_IsShowVScrollBar, "Determines if the VERTICAL scroll bar will affect the Y2 axis." & vbCrLf & _
                                                "The VERTICAL scroll bar is automatically associated with the Y axis. With this value, you" & vbCrLf & _
                                                "can choose to include or exclude the Y2 axis with the scrolling. Note that the Y2 axis" & vbCrLf & _
                                                "scrolling is handled as a secondary. The VERTICAL scroll bar position always reflects" & vbCrLf & _
                                                "the status of the Y axis. This can cause the Y2 axis to ""jump"" when first scrolled if" & vbCrLf & _
                                                "the [ScrollMinY2] and [ScrollMaxY2] values are not set to the" & vbCrLf & _
                                                "same proportions as [ScrollMinY] and [ScrollMaxY] with respect" & vbCrLf & _
                                                "to the actual [Scale.Min] and [Scale.Max]. Also note that" & vbCrLf & _
                                                "this property is actually just an alias to the [ScrollRange.IsScrollable]" & vbCrLf & _
                                                "property of the first element of [YScrollRangeList]")
        ToolTip.SetToolTip(chk_IsZoomOnMouseCenter, "Determines if zooming with the wheel mouse is centered on the mouse location, or centered on the existing graph.")
        ToolTip.SetToolTip(btn_ShowDataOfCurrentGraphNormalized, "This opens or updates the ""Normalize tool""." & vbCrLf & _
                                                                 "All measured values ​​currently displayed in the chart above are normalized to the value '1' and" & vbCrLf & _
                                                                 "displayed graphically and also in a data grid table.")
        ToolTip.SetToolTip(chk_SynchronizeLiveViewWithRecordedData, "Normally the LiveView is updated every second." & vbCrLf & _
                                                                    "If this box is checked, the LiveView will be updated according to" & vbCrLf & _
                                                                    "the value [Time span between saved records].")
        ToolTip.SetToolTip(tbo_RecordingDuration, "Specifies the amount of time in minutes for how long data should be written to the file." & vbCrLf & _
                                                  "0 = unlimited, until manual cancellation")
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    ' DataLogger Subs
    '----------------
    Private Sub DataLogger_Init()
        ' A duration of 0 means unlimited recording, as the tooltip explains. Y1 starts with nine
        ' decimal places and Y2 with two.
        tbo_RecordingDuration.Text = CStr(0)
        tbo_Yaxis1Formatting.Text = "#0.000 000 000;-#0.000 000 000"
        tbo_Yaxis2Formatting.Text = "#0.00;-#0.00"
        chk_IsEnableHPan.Checked = True
        chk_IsEnableVPan.Checked = True
        chk_IsEnableVZoom.Checked = True

        ' Exactly 20 lists, indices 0 to 19, are created. AddCurvesToGraph indexes both these
        ' lists and its 20 colours with iCounter - 1, so iNmbOfDataLoggerChannels must not exceed
        ' 20.
        For iChCounter As Integer = 0 To 19
            zg_PointPairList(iChCounter) = New PointPairList
        Next

        ' Clears the new lists and, through AddRecordsToGraph, builds the first version of the
        ' graph.
        RemoveAllRecordsFromGraph()
    End Sub

    ''' <summary>
    ''' ZedGraph raises ContextMenuBuilder every time it builds the menu. The flag makes sure the
    ''' ItemClicked handler is attached only on the first build, so later builds do not add
    ''' duplicate subscriptions.
    ''' </summary>
    Private Sub zgc_DataLogger_ContextMenuBuilder(ByVal _sender As ZedGraph.ZedGraphControl, ByVal _ContextMenuStrip As System.Windows.Forms.ContextMenuStrip, ByVal _MousePt As System.Drawing.Point, ByVal _objState As ZedGraph.ZedGraphControl.ContextMenuObjectState) Handles zgc_DataLogger.ContextMenuBuilder
        If bZedGraphContextMenuStripAlreadyModified = False Then
            AddHandler _ContextMenuStrip.ItemClicked, AddressOf ContextMenuStrip_ItemClicked
            bZedGraphContextMenuStripAlreadyModified = True
        End If
    End Sub

    Private Sub ContextMenuStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        ' Items are matched by their displayed text, so these strings must match ZedGraph's menu
        ' captions exactly. Otherwise the flag is never set and the formats are not applied again
        ' after a reset.
        If e.ClickedItem.ToString = "Un-Zoom" Or e.ClickedItem.ToString = "Undo All Zoom/Pan" Or e.ClickedItem.ToString = "Set Scale to Default" Then
            bContextMenuUsed = True
        End If
    End Sub

    Private Sub zgc_DataLogger_ZoomEvent(ByVal sender As ZedGraph.ZedGraphControl, ByVal oldState As ZedGraph.ZoomState, ByVal newState As ZedGraph.ZoomState) Handles zgc_DataLogger.ZoomEvent
        ' The formats are applied again only when a zoom change comes from one of those three menu
        ' items. Ordinary drag-zooms leave the current format untouched.
        If bContextMenuUsed = True Then
            ' Since if unZoom or Undo all pan/zoom or scale to default are made, all Y axis are changing their Text. In order to have the self entered format, call the following subs again.
            Call tbo_Yaxis1Formatting_TextChanged(Nothing, EventArgs.Empty)
            Call tbo_Yaxis2Formatting_TextChanged(Nothing, EventArgs.Empty)
        End If
        ' The flag is cleared after every zoom event, so one menu click triggers at most one
        ' reapplication.
        bContextMenuUsed = False
    End Sub

    ''' <summary>
    ''' The signature matches EventHandler so that this method can be subscribed to the module
    ''' event.
    ''' </summary>
    Private Sub AddRecordsToGraph(ByVal sender As Object, ByVal e As System.EventArgs)
        ' AddCurvesToGraph appends curves, so without this Clear every rebuild would duplicate all
        ' curves.
        zgc_DataLogger.GraphPane.CurveList.Clear()
        CreateGraph()
        ' Invalidate forces a repaint so the rebuilt curves show immediately.
        zgc_DataLogger.Invalidate()
    End Sub

    Private Sub RemoveAllRecordsFromGraph()
        ' Clearing empties the lists that the curves reference. All 20 lists must exist, which
        ' DataLogger_Init ensures.
        For iChCounter As Integer = 0 To 19
            zg_PointPairList(iChCounter).Clear()
        Next

        lbl_MaxNumberOfDataPointInsideGraphHasBeenReached.Visible = False

        ' Both labels are computed from iNmbOfRecordsInsideGraph. "Left" shows
        ' ciMaxiNmbOfRecordsInsideGraph minus that count.
        lbl_NmbOfRecordsInsideGraph.Text = CStr(iNmbOfRecordsInsideGraph)
        lbl_NmbOfRecordsLeft.Text = CStr(ciMaxiNmbOfRecordsInsideGraph - iNmbOfRecordsInsideGraph)

        ' The rebuild runs first, and then the user's format strings are applied to the new axes.
        AddRecordsToGraph(Me, EventArgs.Empty)
        Call tbo_Yaxis1Formatting_TextChanged(Nothing, EventArgs.Empty)
        Call tbo_Yaxis2Formatting_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Curves are added before the axes are configured, and AxisChange runs last. That way ZedGraph
    ''' computes the scale ranges from the final curves and axis settings.
    ''' </summary>
    Private Sub CreateGraph()
        Dim myPane As GraphPane = zgc_DataLogger.GraphPane

        AddCurvesToGraph()

        XAxisConfiguration("Time")
        YAxisBindingOfData()
        YAxisConfiguration("Voltage/Ampere")
        Y2AxisConfiguration("Temperature/Liter")

        myPane.Title.Text = "Data logger"
        myPane.Chart.Fill = New ZedGraph.Fill(System.Drawing.Color.White)
        myPane.Legend.FontSpec.Size = 6

        ' Called with a Nothing sender so that the pan, zoom and scroll checkbox settings are
        ' applied again to the rebuilt pane.
        chk_IsProperties_CheckedChanged(Nothing, EventArgs.Empty)

        ' Because of IsAutoScrollRange, the scroll range follows the data. AxisChange then
        ' recalculates the scales after all the preceding property changes.
        zgc_DataLogger.IsAutoScrollRange = True
        zgc_DataLogger.AxisChange()

    End Sub

    Private Sub AddCurvesToGraph()
        Dim myPane As GraphPane = zgc_DataLogger.GraphPane
        Dim sTemp As String
        Dim MyColor() As Color

        ' Receive Color
        MyColor = {Color.Red, Color.Green, Color.Blue, Color.BlueViolet, Color.Brown, Color.Coral, Color.Yellow, Color.Turquoise, Color.YellowGreen, _
                   Color.DarkGreen, Color.DarkKhaki, Color.DarkMagenta, Color.DarkRed, Color.DeepPink, Color.Fuchsia, Color.LavenderBlush, Color.Silver, Color.SeaGreen, Color.Salmon, Color.Pink}

        ' Channels are numbered from 1, while the point lists and colours are 0-based, so channel
        ' 1 uses index 0 and Color.Red.
        For iCounter As Integer = 1 To iNmbOfDataLoggerChannels
            If FriendGlobal_strctDataLogger(iCounter).bDLChannelInUse = True Then
                ' The marker and the single character just before it are removed. For example,
                ' with "Form A Module No.: 2", IndexOf returns 7 and Substring(0, 6) gives "Form
                ' A". The marker must not stand at index 0, because the length would then be -1
                ' and Substring would throw.
                If FriendGlobal_strctDataLogger(iCounter).sDLChannelInUseByThisForm.Contains("Module No.:") = True Then
                    sTemp = FriendGlobal_strctDataLogger(iCounter).sDLChannelInUseByThisForm.Substring(0, FriendGlobal_strctDataLogger(iCounter).sDLChannelInUseByThisForm.IndexOf("Module No.:") - 1)
                Else
                    sTemp = FriendGlobal_strctDataLogger(iCounter).sDLChannelInUseByThisForm
                End If

                ' The curve is labelled with the prefix and the channel name, and it shares the
                ' channel's point list. Points added to that list later appear on the next redraw.
                ' SymbolType.None draws lines without markers.
                myPane.AddCurve(sTemp & " " & FriendGlobal_strctDataLogger(iCounter).sDLCurrentChannelName, zg_PointPairList(iCounter - 1), MyColor(iCounter - 1), ZedGraph.SymbolType.None)
                ' The checkbox name is built from a two-digit channel number, so channel 3 finds
                ' "chk_DataLoggerChannelSelectCH03". The checkboxes mirror the in-use state and
                ' are not read here.
                CType(Me.Controls("chk_DataLoggerChannelSelectCH" & iCounter.ToString("00")), CheckBox).Checked = True
            Else
                CType(Me.Controls("chk_DataLoggerChannelSelectCH" & iCounter.ToString("00")), CheckBox).Checked = False
            End If
        Next iCounter

    End Sub

    ''' <summary>
    ''' Only the minimum of the X axis is fixed, at 0. The maximum is left to AxisChange.
    ''' </summary>
    Private Sub XAxisConfiguration(ByVal sText As String)
        Dim myPane As GraphPane = zgc_DataLogger.GraphPane

        myPane.XAxis.Title.Text = sText
        myPane.XAxis.Scale.Min = 0
        myPane.XAxis.MajorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.Color = Color.White
    End Sub

    ''' <summary>
    ''' The primary Y axis has fixed limits of -11 to 11 with a black title and labels. Values
    ''' outside that range only become visible through panning or zooming.
    ''' </summary>
    Private Sub YAxisConfiguration(ByVal sText As String)
        Dim myPane As GraphPane = zgc_DataLogger.GraphPane

        myPane.YAxis.Title.Text = sText
        myPane.YAxis.Title.FontSpec.Size = 8
        myPane.YAxis.Title.FontSpec.FontColor = Color.Black
        myPane.YAxis.Scale.FontSpec.FontColor = Color.Black

        myPane.YAxis.IsVisible = True
        myPane.YAxis.MajorTic.IsOpposite = False
        myPane.YAxis.MinorTic.IsOpposite = False
        ' A zero line is drawn on the primary axis only; Y2 disables it.
        myPane.YAxis.MajorGrid.IsZeroLine = True
        myPane.YAxis.MajorGrid.IsVisible = True
        myPane.YAxis.MajorGrid.Color = Color.White

        myPane.YAxis.Scale.Align = ZedGraph.AlignP.Inside
        myPane.YAxis.Scale.Min = -11
        myPane.YAxis.Scale.Max = 11
    End Sub

    ''' <summary>
    ''' Y2 is drawn in red so it can be told apart from the black Y axis. Its limits are automatic
    ''' and are set from the data by AxisChange.
    ''' </summary>
    Private Sub Y2AxisConfiguration(ByVal sText As String)
        Dim myPane As GraphPane = zgc_DataLogger.GraphPane

        myPane.Y2Axis.Title.Text = sText
        myPane.Y2Axis.Title.FontSpec.Size = 8
        myPane.Y2Axis.Title.FontSpec.FontColor = Color.Red
        myPane.Y2Axis.Scale.FontSpec.FontColor = Color.Red

        myPane.Y2Axis.IsVisible = True
        myPane.Y2Axis.MajorTic.IsOpposite = False
        myPane.Y2Axis.MinorTic.IsOpposite = False
        myPane.Y2Axis.MajorGrid.IsZeroLine = False
        myPane.Y2Axis.MajorGrid.IsVisible = True
        myPane.Y2Axis.MajorGrid.Color = Color.Black

        myPane.Y2Axis.Scale.Align = ZedGraph.AlignP.Inside
        myPane.Y2Axis.Scale.MinAuto = True
        myPane.Y2Axis.Scale.MaxAuto = True
    End Sub

    ''' <summary>
    ''' The text box content is copied straight into the scale format without any validation. The
    ''' method is also called directly with a Nothing sender after rebuilds and menu resets.
    ''' </summary>
    Private Sub tbo_Yaxis1Formatting_TextChanged(sender As Object, e As EventArgs) Handles tbo_Yaxis1Formatting.TextChanged
        Dim myPane As GraphPane = zgc_DataLogger.GraphPane

        myPane.YAxis.Scale.Format = tbo_Yaxis1Formatting.Text
    End Sub

End Class
End Namespace
