Imports System.Text.RegularExpressions
Imports ZedGraph

Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope_4ch
    Inherits UserControl

    ''' <summary>
    ''' Fills the time base list and the four digital mux lists, then resets every scope combo box
    ''' to a default selection with the unchanged background colour. Setting SelectedIndex raises
    ''' the matching SelectedIndexChanged handlers, and those that check the loaded flags skip their
    ''' work while the flags are still clear.
    ''' </summary>
    Private Sub EnterAllMuxComboBoxItems()
        ' The 26 entries run in 1-2-5 steps from 1us to 200s. cbo_SampleTime_SelectedIndexChanged
        ' reads the number by stripping every non-digit and finds the unit by searching for "us",
        ' then "ms", then "s". ZGC_FillMeasurementTraces also searches for "us", so any new entry
        ' must keep the number-unit-/DIV form.
        cbo_SampleTime.Items.Clear()
        cbo_SampleTime.Items.Add("1us/DIV")
        cbo_SampleTime.Items.Add("2us/DIV")
        cbo_SampleTime.Items.Add("5us/DIV")
        cbo_SampleTime.Items.Add("10us/DIV")
        cbo_SampleTime.Items.Add("20us/DIV")
        cbo_SampleTime.Items.Add("50us/DIV")
        cbo_SampleTime.Items.Add("100us/DIV")
        cbo_SampleTime.Items.Add("200us/DIV")
        cbo_SampleTime.Items.Add("500us/DIV")
        cbo_SampleTime.Items.Add("1ms/DIV")
        cbo_SampleTime.Items.Add("2ms/DIV")
        cbo_SampleTime.Items.Add("5ms/DIV")
        cbo_SampleTime.Items.Add("10ms/DIV")
        cbo_SampleTime.Items.Add("20ms/DIV")
        cbo_SampleTime.Items.Add("50ms/DIV")
        cbo_SampleTime.Items.Add("100ms/DIV")
        cbo_SampleTime.Items.Add("200ms/DIV")
        cbo_SampleTime.Items.Add("500ms/DIV")
        cbo_SampleTime.Items.Add("1s/DIV")
        cbo_SampleTime.Items.Add("2s/DIV")
        cbo_SampleTime.Items.Add("5s/DIV")
        cbo_SampleTime.Items.Add("10s/DIV")
        cbo_SampleTime.Items.Add("20s/DIV")
        cbo_SampleTime.Items.Add("50s/DIV")
        cbo_SampleTime.Items.Add("100s/DIV")
        cbo_SampleTime.Items.Add("200s/DIV")
        cbo_SampleTime.SelectedIndex = 0
        cbo_SampleTime.BackColor = ProjectWideConstants.cColorBackUnchanged

        ' The four digital mux lists hold the same 13 names in the same order.
        ' ZGC_FillMeasurementTraces turns the selected index into a bit number (11 minus index
        ' plus ciBitOffset), so reordering or inserting names changes which bit of the fourth
        ' channel word is drawn.
        cbo_ScopeDigitalChannel_1_Mux.Items.Clear()
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller1_I_Part_Disable")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller2_I_Part_Disable")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller1_P2_Part_Active")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller2_P2_Part_Active")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("DEGAUSSING_ACTIV")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller1_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller2_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("PWM_FDRIVE_Comparator_MuxOut")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller1_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("Controller2_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("ACU_Controller_Enable")
        cbo_ScopeDigitalChannel_1_Mux.Items.Add("CurrentEqual")
        cbo_ScopeDigitalChannel_1_Mux.SelectedIndex = 0
        cbo_ScopeDigitalChannel_1_Mux.BackColor = ProjectWideConstants.cColorBackUnchanged

        cbo_ScopeDigitalChannel_2_Mux.Items.Clear()
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller1_I_Part_Disable")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller2_I_Part_Disable")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller1_P2_Part_Active")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller2_P2_Part_Active")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("DEGAUSSING_ACTIV")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller1_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller2_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("PWM_FDRIVE_Comparator_MuxOut")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller1_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("Controller2_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("ACU_Controller_Enable")
        cbo_ScopeDigitalChannel_2_Mux.Items.Add("CurrentEqual")
        cbo_ScopeDigitalChannel_2_Mux.SelectedIndex = 0
        cbo_ScopeDigitalChannel_2_Mux.BackColor = ProjectWideConstants.cColorBackUnchanged

        cbo_ScopeDigitalChannel_3_Mux.Items.Clear()
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller1_I_Part_Disable")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller2_I_Part_Disable")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller1_P2_Part_Active")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller2_P2_Part_Active")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("DEGAUSSING_ACTIV")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller1_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller2_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("PWM_FDRIVE_Comparator_MuxOut")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller1_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("Controller2_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("ACU_Controller_Enable")
        cbo_ScopeDigitalChannel_3_Mux.Items.Add("CurrentEqual")
        cbo_ScopeDigitalChannel_3_Mux.SelectedIndex = 0
        cbo_ScopeDigitalChannel_3_Mux.BackColor = ProjectWideConstants.cColorBackUnchanged

        cbo_ScopeDigitalChannel_4_Mux.Items.Clear()
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller1_I_Part_Disable")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller2_I_Part_Disable")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller1_P2_Part_Active")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller2_P2_Part_Active")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("DEGAUSSING_ACTIV")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller1_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller2_PWM_FDRIVE_Comparator")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("PWM_FDRIVE_Comparator_MuxOut")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller1_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("Controller2_IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("IGBT_V5_Activ")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("ACU_Controller_Enable")
        cbo_ScopeDigitalChannel_4_Mux.Items.Add("CurrentEqual")
        cbo_ScopeDigitalChannel_4_Mux.SelectedIndex = 0
        cbo_ScopeDigitalChannel_4_Mux.BackColor = ProjectWideConstants.cColorBackUnchanged

        ' The TFT combo boxes are not filled here, so their items must already exist when these
        ' indexes are set; TFT channels 1 to 3 default to items 0, 1 and 2.
        cbo_ScopeTFTChannel_1_Mux.SelectedIndex = 0
        cbo_ScopeTFTChannel_1_Mux.BackColor = ProjectWideConstants.cColorBackUnchanged
        cbo_ScopeTFTChannel_2_Mux.SelectedIndex = 1
        cbo_ScopeTFTChannel_2_Mux.BackColor = ProjectWideConstants.cColorBackUnchanged
        cbo_ScopeTFTChannel_3_Mux.SelectedIndex = 2
        cbo_ScopeTFTChannel_3_Mux.BackColor = ProjectWideConstants.cColorBackUnchanged
        cbo_ScopeTFT_Y_Scaling.SelectedIndex = 0
        cbo_ScopeTFT_Y_Scaling.BackColor = ProjectWideConstants.cColorBackUnchanged
    End Sub

    ''' <summary>
    ''' Any of the four analog channel checkboxes forces a full rebuild, so its trace appears or
    ''' disappears.
    ''' </summary>
    Private Sub chk_ScopeAnalogChannel_1to4_Active_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ScopeAnalogChannel_1_Active.CheckedChanged, chk_ScopeAnalogChannel_2_Active.CheckedChanged, chk_ScopeAnalogChannel_3_Active.CheckedChanged, chk_ScopeAnalogChannel_4_Active.CheckedChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            GenerateGraph()
            ZGC_FillMeasurementTraces()
        End If
    End Sub

    ''' <summary>
    ''' The slider value is the number of following samples averaged per point for channel 3's
    ''' average trace. The checkbox label shows it, e.g. value 4 gives "Averrage: x4", and then the
    ''' chart is recomputed.
    ''' </summary>
    Private Sub tba_Delta_I_AverrageValueSlider_ValueChanged(sender As Object, e As EventArgs) Handles tba_Delta_I_AverrageValueSlider.ValueChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            chk_Delta_I_AverrageActive.Text = "Averrage: x" & tba_Delta_I_AverrageValueSlider.Value.ToString("0")
            GenerateGraph()
            ZGC_FillMeasurementTraces()
        End If
    End Sub

    ''' <summary>
    ''' Shared by all eight offset boxes. Nothing is redrawn here, so a changed offset shows only on
    ''' the next redraw.
    ''' </summary>
    Private Sub tbo_ScopeChannel_Offset_Leave(sender As Object, e As EventArgs) Handles tbo_ScopeAnalogChannel_1_Offset.Leave, tbo_ScopeAnalogChannel_2_Offset.Leave, tbo_ScopeAnalogChannel_3_Offset.Leave, tbo_ScopeAnalogChannel_4_Offset.Leave, tbo_ScopeDigitalChannel_1_Offset.Leave, tbo_ScopeDigitalChannel_2_Offset.Leave, tbo_ScopeDigitalChannel_3_Offset.Leave, tbo_ScopeDigitalChannel_4_Offset.Leave
        Dim tbo_Name As TextBox = DirectCast(sender, TextBox)
        Dim tbo_Name_Text As String

        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Strips the "tbo_" prefix so the message and label name the setting, e.g.
            ' "tbo_ScopeDigitalChannel_2_Offset" becomes "ScopeDigitalChannel_2_Offset".
            tbo_Name_Text = mod_Functions_StringRight(tbo_Name.Name, tbo_Name.Name.Length - "tbo_".Length)
            ' The text is replaced by what mod_Strings_CheckAndFormatValue returns for the limits
            ' 11.0 and -11.0, unit "V" and format "0.00".
            tbo_Name.Text = mod_Strings_CheckAndFormatValue(tbo_Name.Text, 11.0, -11.0, "The """ + tbo_Name_Text + """ value may not", "V", "0.00", tbo_Name_Text, False)
        End If
    End Sub

    Private Sub chk_ScopeDigitalChannel_X_Active_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ScopeDigitalChannel_1_Active.CheckedChanged, chk_ScopeDigitalChannel_2_Active.CheckedChanged, chk_ScopeDigitalChannel_3_Active.CheckedChanged, chk_ScopeDigitalChannel_4_Active.CheckedChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            Dim chk_Name As CheckBox = DirectCast(sender, CheckBox)

            If chk_Name.Name <> "" Then
                ' The length of "chk_ScopeDigitalChannel_X" minus one is the position of the X,
                ' which in the real names holds the channel digit, e.g.
                ' "chk_ScopeDigitalChannel_3_Active" yields 3.
                Dim iDigChNo As Integer = Convert.ToInt32(chk_Name.Name.Substring("chk_ScopeDigitalChannel_X".Length() - 1, 1))            'Get Changed Channel No in string and convert to int
                ' The mux combo box is looked up by the same digit in this control's Controls
                ' collection, so the checkbox and combo box names must keep matching patterns.
                Dim cbo_DigChMux As ComboBox = DirectCast(Controls("cbo_ScopeDigitalChannel_" & iDigChNo.ToString("0") & "_Mux"), ComboBox)

                cbo_DigChMux.Enabled = chk_Name.Checked
                ' Called before the redraw, so anything it updates is current when the traces are
                ' filled.
                CheckIfDigitalChannelsAreActive()
                GenerateGraph()
                ZGC_FillMeasurementTraces()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Trigger type is a device setting only. The chart is not redrawn, and nothing is sent unless
    ''' the device is open.
    ''' </summary>
    Private Sub cbo_ScopeTriggerType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ScopeTriggerType.SelectedIndexChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded And ProjectWideVariables.bFT_DeviceOpen Then
            fFSP114_WriteTFTSettings()
            fFSP116_WriteConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' Same as the trigger type handler: written to the device, TFT settings first and then the
    ''' configuration.
    ''' </summary>
    Private Sub cbo_ScopeTriggerChannel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ScopeTriggerChannel.SelectedIndexChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded And ProjectWideVariables.bFT_DeviceOpen Then
            fFSP114_WriteTFTSettings()
            fFSP116_WriteConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the channel offsets, the trigger level redraws the chart after formatting and is then
    ''' written to the device if it is open. The same 11.0 to -11.0 limits and "0.00" format apply.
    ''' </summary>
    Private Sub tbo_ScopeTriggerLevel_Leave(sender As Object, e As EventArgs) Handles tbo_ScopeTriggerLevel.Leave
        Dim tbo_Name_Text As String = mod_Functions_StringRight(tbo_ScopeTriggerLevel.Name, tbo_ScopeTriggerLevel.Name.Length - "tbo_".Length)
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            tbo_ScopeTriggerLevel.Text = mod_Strings_CheckAndFormatValue(tbo_ScopeTriggerLevel.Text, 11.0, -11.0, "The """ + tbo_Name_Text + """ value may not", "V", "0.00", tbo_Name_Text, False)
            GenerateGraph()
            ZGC_FillMeasurementTraces()
            If ProjectWideVariables.bFT_DeviceOpen Then
                fFSP114_WriteTFTSettings()
                fFSP116_WriteConfiguration()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scroll only redraws while the slider is dragged; the device write happens in MouseUp, once
    ''' per release rather than on every scroll step.
    ''' </summary>
    Private Sub tba_ScopeTriggerPositionSlider_Scroll(sender As Object, e As EventArgs) Handles tba_ScopeTriggerPositionSlider.Scroll
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            GenerateGraph()
            ZGC_FillMeasurementTraces()
        End If
    End Sub

    ''' <summary>
    ''' Writes on every mouse release, without the loaded or device-open checks used elsewhere.
    ''' </summary>
    Private Sub tba_ScopeTriggerPositionSlider_MouseUp(sender As Object, e As EventArgs) Handles tba_ScopeTriggerPositionSlider.MouseUp
        fFSP114_WriteTFTSettings()
        fFSP116_WriteConfiguration()
    End Sub

    Private Sub tba_ScopeTriggerPositionSlider_MouseDown(sender As Object, e As MouseEventArgs) Handles tba_ScopeTriggerPositionSlider.MouseDown
        'RightClick on Scope Slider to set Position to 100
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' A right click sets the slider to 100. Assigning Value does not raise Scroll, so the
            ' redraw and device write are called here directly.
            If e.Button = MouseButtons.Right Then
                tba_ScopeTriggerPositionSlider.Value = 100
                GenerateGraph()
                ZGC_FillMeasurementTraces()
                fFSP114_WriteTFTSettings()
                fFSP116_WriteConfiguration()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts the chosen time base into iUserDefinedTimeBaseScalingUnit and
    ''' lUserDefinedTimeBaseScalingTime. It then writes the settings if the device is open and
    ''' always redraws.
    ''' </summary>
    Private Sub cbo_SampleTime_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_SampleTime.SelectedIndexChanged
        Dim SampleTimeString As String = CStr(cbo_SampleTime.SelectedItem)
        ' Keeps only the digits, e.g. "200us/DIV" gives 200.
        Dim SampleTimeUnit As Integer = Convert.ToInt32(Regex.Replace(SampleTimeString, "[^0-9]+", ""))
        Dim SampleTimeDivision As Integer = 0

        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' The tests run "us", then "ms", then "s", because the "us" and "ms" entries also
            ' contain "s".
            If SampleTimeString.Contains("us") Then
                ' Unit 0 covers 1us to 20us. For example, 20us gives division 2000 and time
                ' 2000/10^8/0.000005 = 4. 1us and 2us give 0.2 and 0.4, which CLng rounds to 0, so
                ' they are raised to 1.
                If SampleTimeUnit < 50 Then
                    SampleTimeDivision = SampleTimeUnit * 100
                    iUserDefinedTimeBaseScalingUnit = 0
                    lUserDefinedTimeBaseScalingTime = CLng(SampleTimeDivision / 10 ^ 8 / 0.000005)
                    If lUserDefinedTimeBaseScalingTime = 0 Then
                        lUserDefinedTimeBaseScalingTime = 1
                    End If
                Else
                    ' Unit 1 starts at 50us: 50us gives 500/10^6/0.0005 = 1, and 500us gives 10.
                    SampleTimeDivision = SampleTimeUnit * 10
                    iUserDefinedTimeBaseScalingUnit = 1
                    lUserDefinedTimeBaseScalingTime = CLng(SampleTimeDivision / 10 ^ 6 / 0.0005)
                End If
            ElseIf SampleTimeString.Contains("ms") Then
                If SampleTimeUnit < 50 Then
                    ' Still unit 1: 1ms gives 1000/10^5/0.0005 = 20 and 20ms gives 400, continuing
                    ' the 50us-to-500us steps.
                    SampleTimeDivision = SampleTimeUnit * 1000
                    iUserDefinedTimeBaseScalingUnit = 1
                    lUserDefinedTimeBaseScalingTime = CLng(SampleTimeDivision / 10 ^ 5 / 0.0005)
                Else
                    ' Unit 2 starts at 50ms: 50ms gives 500/10^3/0.5 = 1, and 500ms gives 10.
                    SampleTimeDivision = SampleTimeUnit * 10
                    iUserDefinedTimeBaseScalingUnit = 2
                    lUserDefinedTimeBaseScalingTime = CLng(SampleTimeDivision / 10 ^ 3 / 0.5)
                End If
            ElseIf SampleTimeString.Contains("s") Then
                If SampleTimeUnit < 50 Then
                    ' Still unit 2: 1s gives 1000/10^2/0.5 = 20, and 20s gives 400.
                    SampleTimeDivision = SampleTimeUnit * 1000
                    iUserDefinedTimeBaseScalingUnit = 2
                    lUserDefinedTimeBaseScalingTime = CLng(SampleTimeDivision / 10 ^ 2 / 0.5)
                Else
                    ' Unit 3 covers 50s to 200s: 50s gives 500/500 = 1, and 200s gives 4.
                    SampleTimeDivision = SampleTimeUnit * 10
                    iUserDefinedTimeBaseScalingUnit = 3
                    lUserDefinedTimeBaseScalingTime = CLng(SampleTimeDivision / 500)
                End If
            End If
        End If

        ' This write and the redraw run outside the loaded check, so they also run when the list
        ' is filled during setup.
        If ProjectWideVariables.bFT_DeviceOpen Then     'In Read only Mode connected?
            fFSP114_WriteTFTSettings()
            fFSP116_WriteConfiguration()
        End If

        GenerateGraph()                 'Calculates graph surface and traces for VB.Net graph
        ZGC_FillMeasurementTraces()     'Calculates values to be shown on graph and puts them in PointPairLists
    End Sub

    ''' <summary>
    ''' The TFT checkbox and TFT combo boxes write only the TFT settings. They run without loaded or
    ''' device-open checks and without a redraw.
    ''' </summary>
    Private Sub chk_Scope_ShowScopeOnTFT_Active_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Scope_ShowScopeOnTFT_Active.CheckedChanged
        fFSP114_WriteTFTSettings()
    End Sub

    Private Sub cbo_ScopeTFTChannel_1_Mux_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ScopeTFTChannel_1_Mux.SelectedIndexChanged, cbo_ScopeTFTChannel_3_Mux.SelectedIndexChanged, cbo_ScopeTFTChannel_2_Mux.SelectedIndexChanged, cbo_ScopeTFT_Y_Scaling.SelectedIndexChanged
        fFSP114_WriteTFTSettings()
    End Sub

    ''' <summary>
    ''' Checking writes the configuration. Unchecking only calls EnableDisableTrigger(False) and
    ''' sends no configuration.
    ''' </summary>
    Private Sub chk_StartStopInternalScope_CheckedChanged(sender As Object, e As EventArgs) Handles chk_StartStopInternalScope.CheckedChanged
        If chk_StartStopInternalScope.Checked = True Then                   'Config Running
            chk_StartStopInternalScope.BackColor = Color.LightGreen
            chk_StartStopInternalScope.Text = "Oscilloscope capturing enabled"
            MyOwnProgressBar.Text = "Scope started"

            fFSP116_WriteConfiguration()
        Else                                                                'Config Stopped
            chk_StartStopInternalScope.BackColor = Color.LightCoral
            chk_StartStopInternalScope.Text = "Oscilloscope capturing disabled"

            EnableDisableTrigger(False)
        End If
    End Sub

    ''' <summary>
    ''' Empties all eleven point lists and the pane's curves and graph objects, then hands the pane
    ''' to DrawGraph and invalidates it. Every caller here follows it with
    ''' ZGC_FillMeasurementTraces, which refills the lists.
    ''' </summary>
    Private Sub GenerateGraph()                 'Calculates graph surface and traces (ppl = Pointpairlist)
        ppl_AnalogCh1.Clear()
        ppl_AnalogCh2.Clear()
        ppl_AnalogCh3.Clear()
        ppl_AnalogCh4.Clear()
        ppl_DigitalCh1.Clear()
        ppl_DigitalCh2.Clear()
        ppl_DigitalCh3.Clear()
        ppl_DigitalCh4.Clear()
        ppl_Average.Clear()
        ppl_DeltaIpos.Clear()
        ppl_DeltaIneg.Clear()

        zgc.GraphPane.CurveList.Clear()
        zgc.GraphPane.GraphObjList.Clear()

        DrawGraph(zgc)
        zgc.Invalidate()
    End Sub

    ''' <summary>
    ''' Rebuilds the 500 points of each enabled trace from lChannelData. The lists are cleared
    ''' first, so repeated calls never append to old data.
    ''' </summary>
    Private Sub ZGC_FillMeasurementTraces()         'Is called when a setting is changed aswell as when new measured values are available
        'Fill PointPairLists
        ppl_AnalogCh1.Clear()
        ppl_AnalogCh2.Clear()
        ppl_AnalogCh3.Clear()
        ppl_AnalogCh4.Clear()
        ppl_DigitalCh1.Clear()
        ppl_DigitalCh2.Clear()
        ppl_DigitalCh3.Clear()
        ppl_DigitalCh4.Clear()
        ppl_Average.Clear()
        ppl_DeltaIpos.Clear()
        ppl_DeltaIneg.Clear()

        Dim Index As Integer
        Dim scopevalue As Double
        Dim countervalue As Integer
        Dim masterindex As Integer
        Dim averagedvalue As Double = Nothing
        Dim sum As Double = Nothing
        Dim CalculateX As Double = Nothing

        Dim SampleTimeString As String = CStr(cbo_SampleTime.SelectedItem)
        Dim SampleTime As Integer = Convert.ToInt32(Regex.Replace(SampleTimeString, "[^0-9]+", ""))
        Dim SampleTimeDivisions As Integer = (SampleTime * 10)                                            'To get the results in ns.
        masterindex = tba_Delta_I_AverrageValueSlider.Value

        ' Sets the x step per sample. 1us and 2us give divisions 10 and 20, so steps of 0.2 and
        ' 0.4 over 50. Every other entry divides by 500, e.g. 5us gives 0.1 and 1ms gives 0.02.
        ' Only the digits and the "us" test are used, so 10us, 10ms and 10s all give step 0.2.
        If SampleTimeString.Contains("us") And SampleTimeDivisions < 50 Then                              'The multiplicator is used so that the X-Value is in the right scale
            CalculateX = SampleTimeDivisions / 50
        Else
            CalculateX = SampleTimeDivisions / 500
        End If
        ' Index runs over 500 samples, so the last point sits at 499 times the step, e.g. 99.8 for
        ' 1us.
        For Index = 0 To 499
            scopevalue = Index * CalculateX
            'Channel_1
            If (chk_ScopeAnalogChannel_1_Active.Checked) Then
                ' Each analog value is the raw sample times a fixed scale factor plus the offset
                ' text parsed by mod_Convert_StringToDouble. Channels 1 to 4 use rows 0 to 3 of
                ' lChannelData.
                ppl_AnalogCh1.Add(scopevalue, lChannelData(0, Index) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_1_Offset.Text))
            End If
            'Channel_2
            If (chk_ScopeAnalogChannel_2_Active.Checked) Then
                ppl_AnalogCh2.Add(scopevalue, lChannelData(1, Index) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_2_Offset.Text))
            End If
            'Channel_3
            If (chk_ScopeAnalogChannel_3_Active.Checked) Then
                ppl_AnalogCh3.Add(scopevalue, lChannelData(2, Index) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text))
                'Max value for masteraveraged value
                If chk_Delta_I_AverrageActive.Checked = True Then
                    ' Averages the masterindex samples after the current one, not including it; a
                    ' sample past clNmbOfValues is replaced by the current sample. For example,
                    ' masterindex 3 at Index 10 uses samples 11, 12 and 13.
                    For countervalue = 1 To masterindex
                        If (Index + countervalue) <= (clNmbOfValues) Then
                            sum = sum + CDbl(lChannelData(2, Index + countervalue) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text))
                        Else
                            sum = sum + CDbl(lChannelData(2, Index) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text))
                        End If
                    Next
                    averagedvalue = sum / masterindex
                    ' Resets the running sum to 0 before the next point.
                    sum = CDbl(Nothing)
                    ppl_Average.Add(scopevalue, averagedvalue)
                End If

                'Tolerance Band (Delta I) channel 3
                If chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Checked Then
                    ' With a nonzero offset while bDeltaOnCh3 is set, the band is not drawn.
                    ' Instead, a message is shown and the offset text is set to "0,00", written
                    ' with a comma as the decimal separator.
                    If Not (mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text) = 0) And bDeltaOnCh3 Then      'No offset!!!
                        ShowMessage.ShowMessage.ShowMsg("The tolerance ""Delta I"" can only be displayed with 0,00V Offset.", ShowMessage.ShowMsgImage.Information, "Delta I", "Microsoft Sans Serif", 8)
                        tbo_ScopeAnalogChannel_3_Offset.Text = "0.00".Replace(".", ",")
                    Else
                        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
                            ' The band settings come from other tabs of the parent form, looked up
                            ' by tab and control name, so those names must stay in step with that
                            ' form.
                            Dim tmp_MdiForm As Form = ParentForm
                            Dim DifferenceMultiplierStep As Integer = mod_Functions_FindDifferenceMultiplierControlComboBoxAndReturnItsSelectedValue(tmp_MdiForm, "TabControllerConfiguration", "DifferenceMultiplierControl1")
                            Dim strAccuracyBase As String = mod_Functions_FindTextBoxAndReturnItsValue(tmp_MdiForm, "TabPSUData", "tbo_AccuracyBase")
                            Dim strAccuracyExponent As String = mod_Functions_FindTextBoxAndReturnItsValue(tmp_MdiForm, "TabPSUData", "tbo_AccuracyExponent")
                            Dim strImaxPositive As String = mod_Functions_FindTextBoxAndReturnItsValue(tmp_MdiForm, "TabPSUData", "tbo_ImaxPositive")
                            Dim iIndexAccuracyType As Integer = mod_Functions_FindComboBoxAndReturnItsIndex(tmp_MdiForm, "TabPSUData", "cbo_AccuracyCalculation")

                            ' Accuracy type 1 scales the band with channel 1's sample at the same
                            ' index (row 0), divided by 10. Any other type gives a flat band from
                            ' tbo_ImaxPositive; for example, step 1, base 2, exponent -3 and Imax
                            ' 100 give ±0.2 with zero offset.
                            If iIndexAccuracyType = 1 Then
                                Dim ValPos As Double = DifferenceMultiplierStep * mod_Convert_StringToDouble(strAccuracyBase) * 10.0 ^ mod_Convert_StringToDouble(strAccuracyExponent) * lChannelData(0, Index) * 5.122274161577754E-09 / 10.0 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text)

                                ppl_DeltaIpos.Add(scopevalue, ValPos)
                                ' The lower edge is the exact negative of ValPos, offset included.
                                ppl_DeltaIneg.Add(scopevalue, (-1 * ValPos))
                            Else
                                Dim ValPos As Double = DifferenceMultiplierStep * mod_Convert_StringToDouble(strAccuracyBase) * 10.0 ^ mod_Convert_StringToDouble(strAccuracyExponent) * mod_Convert_StringToDouble(strImaxPositive) + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_3_Offset.Text)

                                ppl_DeltaIpos.Add(scopevalue, ValPos)
                                ppl_DeltaIneg.Add(scopevalue, (-1 * ValPos))
                            End If
                        End If
                    End If
                End If
            End If
            'Channel_4
            If (chk_ScopeAnalogChannel_4_Active.Checked) Then
                ' When analog channel 4 is enabled and a digital channel is active, row 3 is read
                ' as a bit word instead of an analog trace. The digital traces are drawn only
                ' while the channel 4 checkbox is checked.
                If (bAtLeastOneDigitalChannelIsActive) Then
                    'collecting digital data into 16bit word (manually moved during simulink programming)
                    If chk_ScopeDigitalChannel_1_Active.Checked Then
                        ' The mux index selects bit 11 minus index plus ciBitOffset, e.g. index 0
                        ' gives bit 11 + ciBitOffset and index 12 gives bit ciBitOffset - 1. A set
                        ' bit draws the offset plus 0.5; a clear bit draws the offset alone.
                        If (lChannelData(3, Index) And CLng(2 ^ (11 - (cbo_ScopeDigitalChannel_1_Mux.SelectedIndex) + ciBitOffset))) = (2 ^ (11 - (cbo_ScopeDigitalChannel_1_Mux.SelectedIndex) + ciBitOffset)) Then
                            ppl_DigitalCh1.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_1_Offset.Text) + 0.5)
                        Else
                            ppl_DigitalCh1.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_1_Offset.Text))
                        End If
                    End If
                    If chk_ScopeDigitalChannel_2_Active.Checked Then
                        If (lChannelData(3, Index) And CLng(2 ^ (11 - (cbo_ScopeDigitalChannel_2_Mux.SelectedIndex) + ciBitOffset))) = (2 ^ (11 - (cbo_ScopeDigitalChannel_2_Mux.SelectedIndex) + ciBitOffset)) Then
                            ppl_DigitalCh2.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_2_Offset.Text) + 0.5)
                        Else
                            ppl_DigitalCh2.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_2_Offset.Text))
                        End If
                    End If
                    If chk_ScopeDigitalChannel_3_Active.Checked Then
                        If (lChannelData(3, Index) And CLng(2 ^ (11 - (cbo_ScopeDigitalChannel_3_Mux.SelectedIndex) + ciBitOffset))) = (2 ^ (11 - (cbo_ScopeDigitalChannel_3_Mux.SelectedIndex) + ciBitOffset)) Then
                            ppl_DigitalCh3.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_3_Offset.Text) + 0.5)
                        Else
                            ppl_DigitalCh3.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_3_Offset.Text))
                        End If
                    End If
                    If chk_ScopeDigitalChannel_4_Active.Checked Then
                        If (lChannelData(3, Index) And CLng(2 ^ (11 - (cbo_ScopeDigitalChannel_4_Mux.SelectedIndex) + ciBitOffset))) = (2 ^ (11 - (cbo_ScopeDigitalChannel_4_Mux.SelectedIndex) + ciBitOffset)) Then
                            ppl_DigitalCh4.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_4_Offset.Text) + 0.5)
                        Else
                            ppl_DigitalCh4.Add(scopevalue, mod_Convert_StringToDouble(tbo_ScopeDigitalChannel_4_Offset.Text))
                        End If
                    End If
                Else
                    ' Without active digital channels, row 3 is plotted as analog, like channels 1
                    ' to 3.
                    ppl_AnalogCh4.Add(scopevalue, lChannelData(3, Index) * 5.122274161577754E-09 + mod_Convert_StringToDouble(tbo_ScopeAnalogChannel_4_Offset.Text))
                End If
            End If
        Next

        zgc.AxisChange()                'Is being called to adapt Axis when ScopeTimeBase is changed
        zgc.Invalidate()
    End Sub
End Class
End Namespace
