' Wires the oscilloscope settings controls of uc_MFUintScope to two kinds of work: rebuilding the
' ZedGraph scope pane and sending settings to the device through FSP114_WriteTFTSettings,
' FSP115_WriteChannelSourceSelectionMultiplexers and FSP116_WriteConfiguration. Most handlers act
' only when both bParentFormCompletelyLoaded and bUserControlCompletelyLoaded are set, and the
' trigger handlers also need bFT_DeviceOpen before they write, though several handlers write with
' no check at all. Redrawing is always the pair ZGC_Generate then ZGC_FillMeasurementTraces. The
' first empties every point list and curve, and the second refills the pane.
' EnterAllMuxComboBoxItems fills and resets the selection lists, and the sample time handler turns
' the chosen time per division into iUserDefinedTimeBaseScalingUnit and
' lUserDefinedTimeBaseScalingTime before its device write and redraw run.
Imports System.Text.RegularExpressions
Imports ZedGraph
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables

Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl

    'ZedGraphScope

#Region "Private Subs"

    ''' <summary>
    ''' Fills the sample-time list, the analog channel 5–8 lists and the digital lists. It then
    ''' selects a default in each and resets each background to cColorBackUnchanged. Setting
    ''' SelectedIndex after Items.Clear raises SelectedIndexChanged, so
    ''' cbo_SampleTime_SelectedIndexChanged and the channel 5–8 mux handler run during this fill.
    ''' The mux handler has no loaded check and calls FSP115_WriteChannelSourceSelectionMultiplexers
    ''' each time. Defaults are chosen by index, so reordering or inserting entries changes which
    ''' name each index selects.
    ''' </summary>
    Private Sub EnterAllMuxComboBoxItems()
        cbo_SampleTime.Items.Clear()
        ' cbo_SampleTime_SelectedIndexChanged parses these texts: the digits give the number, and
        ' the "us", "ms" or "s" in the text picks the branch. New entries must keep the same
        ' number-then-unit form.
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
        ' Index 0 is "1us/DIV", the smallest setting.
        cbo_SampleTime.SelectedIndex = 0
        cbo_SampleTime.BackColor = cColorBackUnchanged

        ' Each of the four analog mux lists holds 16 entries with "Disabled" first. They are not
        ' identical: channel 6 has SetValue_B in position 1 and Slope_Limiter_C2_OUT in position
        ' 4, and channel 8 has Slope_Limiter_C2_OUT in position 4 and Controller_Status_Bits in
        ' its last slot.
        cbo_ScopeAnalogChannel_5_Mux.Items.Clear()
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Disabled")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Controller_2_SetValue")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("SetValue_C")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("SetValue_D")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Slope_Limiter_C1_OUT")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Controller_2_Difference")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("FunctionGenerator")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Scope_1_USIMUX")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Scope_2_USIMUX")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Controller_1_P_Part")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Controller_1_I_Part")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("ERL_Control_Out")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("U_Static_Out")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Controller_2_P_Part")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Controller_2_I_Part")
        cbo_ScopeAnalogChannel_5_Mux.Items.Add("Controller_2_PI_Part")
        ' Index 0 selects "Disabled", which again raises the mux handler and its write.
        cbo_ScopeAnalogChannel_5_Mux.SelectedIndex = 0
        cbo_ScopeAnalogChannel_5_Mux.BackColor = cColorBackUnchanged

        cbo_ScopeAnalogChannel_6_Mux.Items.Clear()
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Disabled")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("SetValue_B")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("SetValue_C")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("SetValue_D")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Slope_Limiter_C2_OUT")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Controller_2_Difference")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("FunctionGenerator")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Scope_1_USIMUX")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Scope_2_USIMUX")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Controller_1_P_Part")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Controller_1_I_Part")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("ERL_Control_Out")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("U_Static_Out")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Controller_2_P_Part")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Controller_2_I_Part")
        cbo_ScopeAnalogChannel_6_Mux.Items.Add("Controller_2_PI_Part")
        cbo_ScopeAnalogChannel_6_Mux.SelectedIndex = 0
        cbo_ScopeAnalogChannel_6_Mux.BackColor = cColorBackUnchanged

        cbo_ScopeAnalogChannel_7_Mux.Items.Clear()
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Disabled")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Controller_2_SetValue")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("SetValue_C")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("SetValue_D")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Slope_Limiter_C1_OUT")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Controller_2_Difference")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("FunctionGenerator")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Scope_1_USIMUX")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Scope_2_USIMUX")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Controller_1_P_Part")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Controller_1_I_Part")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("ERL_Control_Out")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("U_Static_Out")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Controller_2_P_Part")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Controller_2_I_Part")
        cbo_ScopeAnalogChannel_7_Mux.Items.Add("Controller_2_PI_Part")
        cbo_ScopeAnalogChannel_7_Mux.SelectedIndex = 0
        cbo_ScopeAnalogChannel_7_Mux.BackColor = cColorBackUnchanged

        cbo_ScopeAnalogChannel_8_Mux.Items.Clear()
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Disabled")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Controller_2_SetValue")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("SetSetValue_C")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("SetValue_D")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Slope_Limiter_C2_OUT")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Controller_2_Difference")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("FunctionGenerator")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Scope_1_USIMUX")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Scope_2_USIMUX")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Controller_1_P_Part")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Controller_1_I_Part")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("ERL_Control_Out")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("U_Static_Out")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Controller_2_P_Part")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Controller_2_I_Part")
        cbo_ScopeAnalogChannel_8_Mux.Items.Add("Controller_Status_Bits")
        cbo_ScopeAnalogChannel_8_Mux.SelectedIndex = 0
        cbo_ScopeAnalogChannel_8_Mux.BackColor = cColorBackUnchanged

        ' All four digital lists hold the same 13 entries, and each starts on index 0,
        ' Controller1_I_Part_Disable.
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
        cbo_ScopeDigitalChannel_1_Mux.BackColor = cColorBackUnchanged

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
        cbo_ScopeDigitalChannel_2_Mux.BackColor = cColorBackUnchanged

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
        cbo_ScopeDigitalChannel_3_Mux.BackColor = cColorBackUnchanged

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
        cbo_ScopeDigitalChannel_4_Mux.BackColor = cColorBackUnchanged

        ' The TFT channel lists and the Y scaling list are not filled here, so they must already
        ' hold at least three and one entries; otherwise these assignments throw. The three TFT
        ' channels start on distinct indices 0, 1 and 2.
        cbo_ScopeTFTChannel_1_Mux.SelectedIndex = 0
        cbo_ScopeTFTChannel_1_Mux.BackColor = cColorBackUnchanged
        cbo_ScopeTFTChannel_2_Mux.SelectedIndex = 1
        cbo_ScopeTFTChannel_2_Mux.BackColor = cColorBackUnchanged
        cbo_ScopeTFTChannel_3_Mux.SelectedIndex = 2
        cbo_ScopeTFTChannel_3_Mux.BackColor = cColorBackUnchanged
        cbo_ScopeTFT_Y_Scaling.SelectedIndex = 0
        cbo_ScopeTFT_Y_Scaling.BackColor = cColorBackUnchanged

    End Sub

    ''' <summary>
    ''' Channels 1–4 have no mux list to enable, so toggling them only rebuilds the graph and writes
    ''' nothing to the device.
    ''' </summary>
    Private Sub chk_ScopeAnalogChannel_1to4_Active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ScopeAnalogChannel_1_Active.CheckedChanged, chk_ScopeAnalogChannel_2_Active.CheckedChanged _
        , chk_ScopeAnalogChannel_3_Active.CheckedChanged, chk_ScopeAnalogChannel_4_Active.CheckedChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ZGC_Generate()
            ZGC_FillMeasurementTraces()
        End If
    End Sub

    Private Sub tba_Delta_I_AverrageValueSlider_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tba_Delta_I_AverrageValueSlider.ValueChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' The caption shows the slider value with no decimals; a value of 8 reads "Averrage:
            ' x8". The graph is then rebuilt with the new setting.
            chk_Delta_I_AverrageActive.Text = "Averrage: x" & tba_Delta_I_AverrageValueSlider.Value.ToString("0")
            ZGC_Generate()
            ZGC_FillMeasurementTraces()
        End If
    End Sub

    Private Sub tbo_ScopeChannel_Offset_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ScopeAnalogChannel_1_Offset.Leave, tbo_ScopeAnalogChannel_2_Offset.Leave, tbo_ScopeAnalogChannel_3_Offset.Leave _
        , tbo_ScopeAnalogChannel_4_Offset.Leave, tbo_ScopeAnalogChannel_5_Offset.Leave, tbo_ScopeAnalogChannel_6_Offset.Leave, tbo_ScopeAnalogChannel_7_Offset.Leave _
        , tbo_ScopeAnalogChannel_8_Offset.Leave, tbo_ScopeDigitalChannel_1_Offset.Leave, tbo_ScopeDigitalChannel_2_Offset.Leave, tbo_ScopeDigitalChannel_3_Offset.Leave _
        , tbo_ScopeDigitalChannel_4_Offset.Leave
        ' One handler serves all twelve offset boxes, because it works only on the sender cast to
        ' TextBox.
        Dim tb_Offset As TextBox = DirectCast(sender, TextBox)
        Dim sChannelName As String
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Drops the four-character "tbo_" prefix, so tbo_ScopeAnalogChannel_3_Offset gives
            ' ScopeAnalogChannel_3_Offset. That name goes to the formatter twice: inside the
            ' message text and as its own argument.
            sChannelName = mod_Functions_StringRight(tb_Offset.Name, tb_Offset.Name.Length - 4)
            ' The formatter's return value replaces the box text, with 11 and -11 as the limits
            ' passed in. This handler neither redraws the graph nor writes to the device.
            tb_Offset.Text = mod_Strings_CheckAndFormatValue(tb_Offset.Text, 11, -11, "The """ & sChannelName & """ value may not", "V", "0.00", sChannelName, False)
        End If
    End Sub

    Private Sub chk_ScopeAnalogChannel_5to7_Active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ScopeAnalogChannel_5_Active.CheckedChanged, chk_ScopeAnalogChannel_6_Active.CheckedChanged _
        , chk_ScopeAnalogChannel_7_Active.CheckedChanged
        Dim SenderCheckBox As CheckBox
        Dim iCbo5to7Number As Integer
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Only channels 5–7 reach here; channel 8 has its own handler because it also depends
            ' on the digital-channel flag.
            SenderCheckBox = CType(sender, CheckBox)
            ' An unnamed sender is skipped, since the Substring call below needs the full control
            ' name.
            If SenderCheckBox.Name <> "" Then
                ' "chk_ScopeAnalogChannel_X".Length - 1 is 23, the index of the channel digit. For
                ' chk_ScopeAnalogChannel_6_Active this gives 6. Only one character is read, so the
                ' scheme holds only for single-digit channels.
                iCbo5to7Number = Convert.ToInt32(SenderCheckBox.Name.Substring("chk_ScopeAnalogChannel_X".Length - 1, 1))
                ' Builds the matching combo name, such as cbo_ScopeAnalogChannel_6_Mux, and looks
                ' it up in this control's Controls collection. The combo's Enabled then follows
                ' the check box.
                CType(Me.Controls("cbo_ScopeAnalogChannel_" & iCbo5to7Number.ToString("0") & "_Mux"), ComboBox).Enabled = SenderCheckBox.Checked
                ' CheckIfDigitalChannelsAreActive runs before the rebuild, so the graph is
                ' regenerated after that check has run.
                CheckIfDigitalChannelsAreActive()
                ZGC_Generate()
                ZGC_FillMeasurementTraces()
            End If
        End If
    End Sub

    Private Sub chk_ScopeAnalogChannel_8_Active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ScopeAnalogChannel_8_Active.CheckedChanged
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' Channel 8 reacts only while bAtLeastOneDigitalChannelIsActive is False. Otherwise,
            ' checking or clearing its box changes neither the mux combo's Enabled state nor the
            ' graph.
            If Not bAtLeastOneDigitalChannelIsActive Then
                ' Enabled simply ends up equal to Checked.
                If Not chk_ScopeAnalogChannel_8_Active.Checked Then cbo_ScopeAnalogChannel_8_Mux.Enabled = False Else cbo_ScopeAnalogChannel_8_Mux.Enabled = True
                ZGC_Generate()
                ZGC_FillMeasurementTraces()
            End If
        End If
    End Sub

    Private Sub cbo_ScopeAnalogChannel_5to8_Mux_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ScopeAnalogChannel_5_Mux.SelectedIndexChanged, cbo_ScopeAnalogChannel_6_Mux.SelectedIndexChanged, cbo_ScopeAnalogChannel_7_Mux.SelectedIndexChanged, cbo_ScopeAnalogChannel_8_Mux.SelectedIndexChanged
        ' Every index change on the channel 5–8 lists sends the multiplexer selection at once,
        ' including the changes made by EnterAllMuxComboBoxItems. There is no loaded or
        ' device-open check here.
        FSP115_WriteChannelSourceSelectionMultiplexers()
    End Sub

    Private Sub chk_ScopeDigitalChannel_X_Active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ScopeDigitalChannel_1_Active.CheckedChanged, chk_ScopeDigitalChannel_2_Active.CheckedChanged _
        , chk_ScopeDigitalChannel_3_Active.CheckedChanged, chk_ScopeDigitalChannel_4_Active.CheckedChanged
        Dim SenderCheckBox As CheckBox
        Dim icboAND4Number As Integer
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            SenderCheckBox = CType(sender, CheckBox)
            If SenderCheckBox.Name <> "" Then
                ' "chk_ScopeDigitalChannel_X".Length - 1 is 24, the index of the digit. For
                ' chk_ScopeDigitalChannel_2_Active this gives 2, so cbo_ScopeDigitalChannel_2_Mux
                ' follows the box.
                icboAND4Number = Convert.ToInt32(SenderCheckBox.Name.Substring("chk_ScopeDigitalChannel_X".Length - 1, 1))
                CType(Me.Controls("cbo_ScopeDigitalChannel_" & icboAND4Number.ToString("0") & "_Mux"), ComboBox).Enabled = SenderCheckBox.Checked
                ' Runs after the combo's Enabled state is updated and before the graph rebuild, as
                ' in the analog 5–7 handler.
                CheckIfDigitalChannelsAreActive()
                ZGC_Generate()
                ZGC_FillMeasurementTraces()
            End If
        End If
    End Sub

    Private Sub cbo_ScopeTriggerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ScopeTriggerType.SelectedIndexChanged
        ' Trigger type changes go to the device only while it is open, and nothing is redrawn.
        ' Every handler here that calls both writes sends FSP114_WriteTFTSettings before
        ' FSP116_WriteConfiguration.
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded And bFT_DeviceOpen Then
            FSP114_WriteTFTSettings()
            FSP116_WriteConfiguration()
        End If
    End Sub

    Private Sub cbo_ScopeTriggerChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ScopeTriggerChannel.SelectedIndexChanged
        ' Same gating and write order as the trigger type handler.
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded And bFT_DeviceOpen Then
            FSP114_WriteTFTSettings()
            FSP116_WriteConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' Handles Leave, not each keystroke, so the value is checked once when the field loses focus.
    ''' Like the offset boxes, it is checked and formatted while the device is closed too; only the
    ''' writes need the device. The text is formatted first so the graph and the device both get the
    ''' formatted value.
    ''' </summary>
    Private Sub tbo_ScopeTriggerLevel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ScopeTriggerLevel.Leave
        ' Removing four characters from tbo_ScopeTriggerLevel leaves ScopeTriggerLevel for the
        ' formatter's message.
        Dim sChannelName As String = mod_Functions_StringRight(tbo_ScopeTriggerLevel.Name, tbo_ScopeTriggerLevel.Name.Length - 4)
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            tbo_ScopeTriggerLevel.Text = mod_Strings_CheckAndFormatValue(tbo_ScopeTriggerLevel.Text, 11, -11, "The """ & sChannelName & """ value may not", "V", "0.00", sChannelName, False)
            ZGC_Generate()
            ZGC_FillMeasurementTraces()
            ' The device check sits inside the loaded check, so the writes happen only after the
            ' value is formatted and the graph rebuilt.
            If bFT_DeviceOpen Then
                FSP114_WriteTFTSettings()
                FSP116_WriteConfiguration()
            End If
        End If
    End Sub

    Private Sub tba_ScopeTriggerPositionSlider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tba_ScopeTriggerPositionSlider.Scroll
        ' Scroll fires on each step while dragging, so the graph follows the slider live. The
        ' device writes wait for MouseUp.
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ZGC_Generate()
            ZGC_FillMeasurementTraces()
        End If
    End Sub

    Private Sub tba_ScopeTriggerPositionSlider_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tba_ScopeTriggerPositionSlider.MouseUp
        ' Writes once when any mouse button is released over the slider, with no loaded or
        ' device-open check.
        FSP114_WriteTFTSettings()
        FSP116_WriteConfiguration()
    End Sub

    Private Sub tba_ScopeTriggerPositionSlider_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tba_ScopeTriggerPositionSlider.MouseDown
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' A right click resets the trigger position to 100, then rebuilds the graph and writes
            ' at once. The MouseUp that follows the release writes the same settings again.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                tba_ScopeTriggerPositionSlider.Value = 100
                ZGC_Generate()
                ZGC_FillMeasurementTraces()
                FSP114_WriteTFTSettings()
                FSP116_WriteConfiguration()
            End If
        End If
    End Sub

    Private Sub cbo_SampleTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_SampleTime.SelectedIndexChanged
        ' SelectedItem is read before the loaded check, so this parse runs on every selection
        ' change.
        Dim sSampleTime As String = cbo_SampleTime.SelectedItem
        ' Stripping everything but digits leaves the number: "200us/DIV" gives 200 and "1s/DIV"
        ' gives 1.
        Dim iSampleTimeVal As Integer = Convert.ToInt32(Regex.Replace(sSampleTime, "[^0-9]+", ""))
        Dim iSampleTimeInUs As Integer = 0
        If bParentFormCompletelyLoaded And bUserControlCompletelyLoaded Then
            ' "us" is tested before "ms", and both before "s", because every entry contains an
            ' "s". Moving the "s" test first would send every entry into that branch.
            If sSampleTime.Contains("us") Then
                ' In each unit, entries below 50 and from 50 up take different scaling units. Unit
                ' 0 covers 1–20us, unit 1 covers 50us–20ms, unit 2 covers 50ms–20s and unit 3
                ' covers 50s and up.
                If iSampleTimeVal < 50 Then
                    iSampleTimeInUs = iSampleTimeVal * 100
                    iUserDefinedTimeBaseScalingUnit = 0
                    ' Worked values: 1us gives 100/100000000/0.000005 = 0.2, 5us gives 1 and 20us
                    ' gives 4.
                    lUserDefinedTimeBaseScalingTime = iSampleTimeInUs / (100000000) / (0.000005)
                    ' Only this branch replaces a zero scaling time with 1. The two smallest
                    ' settings give quotients below 1: 0.2 for 1us and 0.4 for 2us.
                    If lUserDefinedTimeBaseScalingTime = 0 Then lUserDefinedTimeBaseScalingTime = 1
                Else
                    iSampleTimeInUs = iSampleTimeVal * 10
                    iUserDefinedTimeBaseScalingUnit = 1
                    ' 50us gives 500/1000000/0.0005 = 1 and 500us gives 5000, so 10. Within unit 1
                    ' the value grows in proportion to the time per division.
                    lUserDefinedTimeBaseScalingTime = iSampleTimeInUs / (1000000) / (0.0005)
                End If
            ElseIf sSampleTime.Contains("ms") Then
                If iSampleTimeVal < 50 Then
                    iSampleTimeInUs = iSampleTimeVal * 1000
                    iUserDefinedTimeBaseScalingUnit = 1
                    ' 1ms gives 1000/100000/0.0005 = 20 and 20ms gives 400. This continues unit 1
                    ' from 10 at 500us.
                    lUserDefinedTimeBaseScalingTime = iSampleTimeInUs / (100000) / (0.0005)
                Else
                    iSampleTimeInUs = iSampleTimeVal * 10
                    iUserDefinedTimeBaseScalingUnit = 2
                    ' 50ms gives 500/1000/0.5 = 1 and 500ms gives 10, starting unit 2.
                    lUserDefinedTimeBaseScalingTime = iSampleTimeInUs / (1000) / (0.5)
                End If
            ElseIf sSampleTime.Contains("s") Then
                If iSampleTimeVal < 50 Then
                    iSampleTimeInUs = iSampleTimeVal * 1000
                    iUserDefinedTimeBaseScalingUnit = 2
                    ' 1s gives 1000/100/0.5 = 20 and 20s gives 400. This continues unit 2 from 10
                    ' at 500ms.
                    lUserDefinedTimeBaseScalingTime = iSampleTimeInUs / (100) / (0.5)
                Else
                    iSampleTimeInUs = iSampleTimeVal * 10
                    iUserDefinedTimeBaseScalingUnit = 3
                    ' 50s gives 500/500 = 1, 100s gives 2 and 200s gives 4, in unit 3.
                    lUserDefinedTimeBaseScalingTime = iSampleTimeInUs / (500)
                End If
            End If
        End If
        ' The device write and the redraw sit outside the loaded check, so they also run for the
        ' change raised while the list is filled. In that case the two scaling variables keep
        ' their earlier values.
        If bFT_DeviceOpen Then
            FSP114_WriteTFTSettings()
            FSP116_WriteConfiguration()
        End If
        ZGC_Generate()
        ZGC_FillMeasurementTraces()
    End Sub

    Private Sub chk_Scope_ShowScopeOnTFT_Active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Scope_ShowScopeOnTFT_Active.CheckedChanged
        ' Only the TFT settings are written, with no loaded or device-open check, so a Checked
        ' change during loading also writes.
        FSP114_WriteTFTSettings()
    End Sub

    Private Sub cbo_ScopeTFTChannel_1_Mux_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ScopeTFTChannel_1_Mux.SelectedIndexChanged, cbo_ScopeTFTChannel_2_Mux.SelectedIndexChanged _
        , cbo_ScopeTFTChannel_3_Mux.SelectedIndexChanged, cbo_ScopeTFT_Y_Scaling.SelectedIndexChanged
        ' All three TFT channel lists and the Y scaling list share this handler. Like the display
        ' toggle, it writes only the TFT settings and has no checks, so the defaults set in
        ' EnterAllMuxComboBoxItems trigger writes.
        FSP114_WriteTFTSettings()
    End Sub

    Private Sub chk_StartStopInternalScope_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_StartStopInternalScope.CheckedChanged
        ' Checking writes the full configuration and sets the progress bar text to "Scope
        ' started". Clearing calls EnableDisableTrigger(False) and writes nothing from here.
        ' Neither path checks the loaded or device flags.
        If chk_StartStopInternalScope.Checked Then
            chk_StartStopInternalScope.BackColor = Color.LightGreen
            chk_StartStopInternalScope.Text = "Oscilloscope capturing enabled"
            MyOwnProgressBar.Text = "Scope started"
            FSP116_WriteConfiguration()
        Else
            chk_StartStopInternalScope.BackColor = Color.LightCoral
            chk_StartStopInternalScope.Text = "Oscilloscope capturing disabled"
            EnableDisableTrigger(False)
        End If
    End Sub

    ''' <summary>
    ''' Empties the eight analog, four digital, average and two delta-I point lists, plus the pane's
    ''' curve and graph-object lists. It then calls ZGC_DrawGraphic on the scope control and
    ''' Invalidate to queue a repaint. The pane has no traces until ZGC_FillMeasurementTraces runs,
    ''' and every caller in this file calls it right after.
    ''' </summary>
    Private Sub ZGC_Generate()
        ScopeList1.Clear()
        ScopeList2.Clear()
        ScopeList3.Clear()
        ScopeList4.Clear()
        ScopeList5.Clear()
        ScopeList6.Clear()
        ScopeList7.Clear()
        ScopeList8.Clear()
        ScopeListDigital1.Clear()
        ScopeListDigital2.Clear()
        ScopeListDigital3.Clear()
        ScopeListDigital4.Clear()
        ScopeListAverage.Clear()
        ScopeListDeltaIPos.Clear()
        ScopeListDeltaINeg.Clear()

        ' Clearing curves and graph objects as well as the point lists leaves nothing from the
        ' previous settings drawn.
        zgc_ScopeWindow.GraphPane.CurveList.Clear()
        zgc_ScopeWindow.GraphPane.GraphObjList.Clear()
        ZGC_DrawGraphic(zgc_ScopeWindow)
        zgc_ScopeWindow.Invalidate()
    End Sub

#End Region

End Class
End Namespace
