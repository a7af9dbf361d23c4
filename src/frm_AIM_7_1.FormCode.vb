Imports System.Math

Namespace Power_Config_Advanced
Partial Friend Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

#Region "Interfaces, form events, interlock list, comparators, DAC and live view (after frm_AIM_7_0)"
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) _
        Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get

            Dim lst_AllCurrentlyPendingOrMemorizedInterlocks As New List(Of String)

            ' Writes a read request for FSP004_ModuleInterlocks, addressed to this form's USI and
            ' module, into the USB send buffer before the 16 entries are read back from
            ' InterlocklistControl.
            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                              strctModulePosition.iUSINr, _
                                              strctModulePosition.iModuleNr, _
                                              "FSP004_ModuleInterlocks", _
                                              "")


            ' Interlock bits run from 0 to 15. Each index is the bit number passed to the
            ' interlock list.
            For i As Integer = 0 To 15

                Call InterlocklistControl.ReadInterlockDataFromInterlockList(i)

                ' Or evaluates both flags. An entry is added when the interlock is pending,
                ' memorized, or both. Inactive interlocks are left out, so the list can be empty.
                If ((Not InterlocklistControl.pbInterlockNotPending) Or _
                    (Not InterlocklistControl.pbInterlockNotMemorized)) Then

                    ' The Pending and Memorized fields hold the NotPending and NotMemorized flags,
                    ' so 0 means active. Convert.ToInt32 maps True to 1. For example, pending bit
                    ' 3 on USI 2, module 5, type 12, not memorized gives
                    ' "Interlock003USI02Module05Type012Pending0Memorized1Name…".
                    lst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & i.ToString("000") & _
                                                            "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                                            "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                                            "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                                            "Pending" & Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                                            "Memorized" & Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                                            "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If


            Next

            Return lst_AllCurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property

    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean _
        Implements IInterlockNotPending.InterlockNotPending

        If InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit) Then
            'Interlock is not pending
            Return True
        Else
            Return False
        End If

    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean _
        Implements IInterlockNotMemorized.InterlockNotMemorized
        If InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit) Then
            'Interlock is not memorized
            Return True
        Else
            Return False
        End If
    End Function

    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) _
    Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get

            Dim lst_AllInterlockTexts As New List(Of String)

            ' All 16 texts are returned whatever their state, so the list index equals the
            ' interlock bit.
            For i As Integer = 0 To 15

                lst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(i))

            Next

            Return lst_AllInterlockTexts
        End Get
    End Property

    Public ReadOnly Property psModuleName As String _
        Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean _
        Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) _
        Implements ISendModuleConfiguration.SendModuleParameters

        ' Parameter groups are sent in this fixed order: interlock masks, temperature thresholds,
        ' DAC settings, then comparator settings into RAM.
        WriteFSP011_InterlockMasksConfiguration()

        WriteTemperaturesThresholdSetValue()

        WriteDACSettingsIntoModule()
        WriteComparatorSettingsIntoModuleRAM()
    End Sub

    Private Sub LoadThisForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Combined Sub for Form Controls Initialization

        'Take the Form Name to extract the position of the USI and Module
        If Me.Name.Contains("USI No.:") Then

            ' Exactly two characters after each marker are parsed. A name like "AIM USI No.:03
            ' Module No.:07" yields USI 3 and module 7. Non-digit characters make Convert.ToInt32
            ' throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' Only the USI marker is tested before this line, so the module marker must also be in
            ' the name.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' Loading goes on after this message, and the module position keeps whatever value it
            ' already held.
            Call ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [AIM]", ShowMessage.ShowMsgImage.Critical)
        End If

        ' The caption shows the full name, so the decoded position stays visible.
        Me.Text = Me.Name

        'Live View Init for the Environment sensor
        chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        chk_AddConfigurationToParameters.Checked = True

        Call FillDACMuxComboBoxesControls()

        Call InitInterlockListControl()

        Call tbo_ComparatorThresholdSetValueXn_Init()

        Call cbo_ComparatorEnableDisableXn()

        'Set the Module description

        tbo_ModuleName.Text = "AIM"

        ' All three temperature limits start at 70 until the user changes them.
        tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text = "70"
        tbo_TemperaturesThresholdFPGASetValue.Text = "70"
        tbo_TemperaturesThresholdEnvironmentSetValue.Text = "70"

        chk_AddConfigurationToParameters.Checked = True

        'Init DAC Offset Limit settings
        Call mod_Functions_InitDACOffsetGainSettings(Me)

        ' Runs the name-change logic once for the default name set above.
        Call tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after every control has its initial value.
        Call AddHandlers()

        ' The timer starts last, once handlers and defaults are in place.
        Me.Timer.Enabled = True

    End Sub

    ''' <summary>
    ''' Keep this paired with RemoveHandlers. The event belongs to a module, so a handler that is
    ''' never removed keeps this form referenced and still called after it closes.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        Call mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        ' RemoveHandler only detaches when it names the same method that AddHandler attached.
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        Call mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Indicates that the Form Load has been completed
        bFormCompletelyLoaded = True

    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing is handled. Other close reasons are never cancelled and do not remove
        ' handlers.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'In the taskbar, File -> "Exit" or with ALT+F4 was clicked.
            Case CloseReason.TaskManagerClosing
                'The Windows Task Manager is closing this application.
            Case CloseReason.UserClosing
                ' Only a close by the user is turned into a minimize. The form stays alive so the
                ' other forms can keep reading its variables.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' The user is trying to close the form by using Alt-F4 or by using the Close(X) button.
                    ' Make the program minimize it instead of closing it so the other forms can always access its variables
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Handlers are removed only on a real close. A minimized form keeps receiving
                    ' events.
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so the next Close(X) or Alt+F4
                ' minimizes again unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                'Windows is shutting down.
        End Select

    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim ChkBox As CheckBox = CType(sender, CheckBox)

        ' Checking only changes the checkbox look. The labels keep their placeholders until new
        ' readings fill them.
        If ChkBox.Checked Then

            ChkBox.BackColor = ProjectWideConstants.cColorLightGreen
            ChkBox.Text = "Live View Enabled"

        Else
            'The panels displaying the power module data should be painted in grey again
            'Also, labels in other parts of the module will become:


            ChkBox.BackColor = ProjectWideConstants.cColorLightCoral
            ChkBox.Text = "Live View Disabled"
            ' When live view is off, every reading gets the "- - -" placeholder and grey, so old
            ' values cannot be taken for live ones.
            lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
            lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
            lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
            lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"
            lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
            lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V.Text = "- - -"
            lbl_ModuleDigitalPowerPos1_2V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleDigitalPowerPos2_5V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleDigitalPowerPos3_3V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleDigitalPowerPos5_0V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleAnalogPowerPos2_75V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleAnalogPowerPos12_0V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleAnalogPowerNeg12_0V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_EnvironmentTemperature.Text = "- - -"
            lbl_FPGATemperature.Text = "- - -"
            lbl_AnalogRegulatorTemperature.Text = "- - -"
            lbl_EnvironmentTemperature.BackColor = ProjectWideConstants.cColorBackGray
            lbl_FPGATemperature.BackColor = ProjectWideConstants.cColorBackGray
            lbl_AnalogRegulatorTemperature.BackColor = ProjectWideConstants.cColorBackGray
            lbl_TemperaturesThresholdAnalogRegulatorActualValue.Text = "- - -"
            lbl_TemperaturesThresholdFPGAActualValue.Text = "- - -"
            lbl_TemperaturesThresholdEnvironmentActualValue.Text = "- - -"

            ' Controls are found by name among the direct children of tab_EnvironmentData.
            ' Renaming a label, or moving it into another container, makes the lookup return
            ' Nothing, and setting Text then throws.
            For index As Integer = 1 To 4 'For comparator module bit 1-4 (CMD)
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_InterlockNameComp" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
            Next
            ' Bits 5 to 10 have ON/OFF thresholds rather than the positive/negative pairs of bits
            ' 1 to 4, so a different label set is reset.
            For index As Integer = 5 To 10 'For comparator module bit 5-6 and extension module bit 7-10 (CMD and EXT)
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_InterlockNameComp" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray

                If index < 5 Then
                    DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).Text = "- - -"
                    DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                End If
            Next
            'Extension module part:
            DirectCast(Me.tab_EnvironmentData.Controls("lbl_ExtesionReadModuleSN"), Label).Text = "- - -"
            ' The extension module has a single serial number label, so it is reset outside the
            ' loops.
            DirectCast(Me.tab_EnvironmentData.Controls("lbl_ExtesionReadModuleSN"), Label).BackColor = ProjectWideConstants.cColorBackGray

            DirectCast(Me.tab_EnvironmentData.Controls("lbl_AIMReadModuleSN"), Label).Text = "- - -"
            DirectCast(Me.tab_EnvironmentData.Controls("lbl_AIMReadModuleSN"), Label).BackColor = ProjectWideConstants.cColorBackGray

            lbl_ADT7410_ExtTempSensor_A.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_B.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_C.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_D.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_A.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ADT7410_ExtTempSensor_B.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ADT7410_ExtTempSensor_C.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ADT7410_ExtTempSensor_D.BackColor = ProjectWideConstants.cColorBackGray

            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ControllerEnable.Text = "- - -"
            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorBackGray
            lbl_USIInHighspeed.Text = "- - -"
            lbl_TripLine.BackColor = ProjectWideConstants.cColorBackGray
            lbl_TripLine.Text = "- - -"
            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleReady.Text = "- - -"
            lbl_CheckSum.BackColor = ProjectWideConstants.cColorBackGray
            lbl_CheckSum.Text = "- - -"
        End If

    End Sub

Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
    ' The prefix is the name, a space, then USI and module numbers as hex with no separator. For
    ' example, name "AIM", USI 1 and module 10 give "AIM 1A". Each number takes one digit only
    ' while it is below 16.
    InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged

        ' Paint in light gray if the ModuleQuickAccess is not going to be added to the parameters table, otherwise paint in green again.
        If chk_AddConfigurationToParameters.Checked = True Then
            ' Green means the configuration is added to the parameters, and yellow means it is
            ' left out.
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add AIM configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add AIM configuration to parameters"
        End If

        ' The main form colours this module's toolbar item by USI and module number. It is kept in
        ' step with the checkbox on every change.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click

        'Migrate Current Module Serial Number into Expected Module Serial Number
        For index As Integer = 1 To 4 'For comparator module bit 1-4 (CMD)
            ' "0" plus a one-digit index builds the same names "01" to "04" as the "00" format
            ' used elsewhere. If live view is off, the read labels hold "- - -", and that text is
            ' copied into the expected serial numbers.
            DirectCast(Me.tab_EnvironmentData.Controls("tbo_ComparatorExpectedModuleSN0" & index.ToString("0")), TextBox).Text = DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN0" & index.ToString("0")), Label).Text
        Next
        tbo_ExtesionExpectedModuleSN.Text = lbl_ExtesionReadModuleSN.Text
        tbo_AIMExpectedModuleSN.Text = lbl_AIMReadModuleSN.Text

    End Sub

    Private Sub tbo_TemperaturesThresholdSetValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_TemperaturesThresholdEnvironmentSetValue.Leave, tbo_TemperaturesThresholdFPGASetValue.Leave, tbo_TemperaturesThresholdAnalogRegulatorSetValue.Leave

        Dim tbo As TextBox = CType(sender, TextBox)
        ' Skipped during loading so the initial values are not checked or reformatted.
        If bFormCompletelyLoaded = True Then
            ' Drops the first four characters ("tbo_") for the messages. For example,
            ' "tbo_TemperaturesThresholdFPGASetValue" gives "TemperaturesThresholdFPGASetValue".
            Dim tboName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' The value is checked against 130 and -65 °C, and the box gets back the formatted
            ' text.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 130, -65, _
                                                       "The " & tboName & " value must not", "°C", "00", _
                                                       "Temperature threshold - " & tboName, False)
        End If
    End Sub

    Private Sub tbo_TemperaturesThresholdSetValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_TemperaturesThresholdEnvironmentSetValue.TextChanged, tbo_TemperaturesThresholdFPGASetValue.TextChanged, tbo_TemperaturesThresholdAnalogRegulatorSetValue.TextChanged
        Dim tbo As TextBox = CType(sender, TextBox)

        If bFormCompletelyLoaded = True Then
            ' Salmon marks a value edited since loading. Nothing in this handler clears it again.
            tbo.BackColor = Color.LightSalmon
        End If
    End Sub

    Private Sub btn_WriteTemperaturesThresholdSetValue_Click() Handles btn_WriteTemperaturesThresholdSetValue.Click
        WriteTemperaturesThresholdSetValue()
    End Sub

    ''' <summary>
    ''' Fills empty thresholds after asking the user, then queues one write of all three values. It
    ''' returns False only when Cancel is chosen, and then nothing is queued.
    ''' </summary>
    Private Function WriteTemperaturesThresholdSetValue() As Boolean


        ' Yes sets 70 and No leaves the box empty. The prompts run in the order analog regulator,
        ' FPGA, environment, so a Cancel on a later prompt keeps any 70 already filled in above.
        If tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text = "" Then
            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("The analog regulator temperature threshold set value of the AIM is empty.", "Should it set to 70°C default value? Otherwise the value will be set to 0°C.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNoCancel, ShowMessage.ShowMsgDefaultButton.Button1, "AIM - Analog regulator temperature threshold set value is empty", "Microsoft Sans Serif", 8)
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text = "70"
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        End If
        If tbo_TemperaturesThresholdFPGASetValue.Text = "" Then
            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("The FPGA temperature threshold set value of the AIM is empty.", "Should it set to 70°C default value? Otherwise the value will be set to 0°C.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNoCancel, ShowMessage.ShowMsgDefaultButton.Button1, "AIM - FPGA temperature threshold set value is empty", "Microsoft Sans Serif", 8)
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                tbo_TemperaturesThresholdFPGASetValue.Text = "70"
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        End If
        If tbo_TemperaturesThresholdEnvironmentSetValue.Text = "" Then
            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("The environment temperature threshold set value of the AIM is empty.", "Should it set to 70°C default value? Otherwise the value will be set to 0°C.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNoCancel, ShowMessage.ShowMsgDefaultButton.Button1, "AIM - Environment temperature threshold set value is empty", "Microsoft Sans Serif", 8)
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                tbo_TemperaturesThresholdEnvironmentSetValue.Text = "70"
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        End If


        ' The payload is the three converted values concatenated in the order environment, FPGA,
        ' analog regulator. This order differs from the prompt order above. With two-digit hex
        ' fields, 70, 85 and 60 °C give "46553C".
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", _
                                        mod_Convert_LongToHexString(mod_Convert_StringToLong(tbo_TemperaturesThresholdEnvironmentSetValue.Text), 2) & _
                                        mod_Convert_LongToHexString(mod_Convert_StringToLong(tbo_TemperaturesThresholdFPGASetValue.Text), 2) & _
                                        mod_Convert_LongToHexString(mod_Convert_StringToLong(tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text), 2))

        ' True means only that the write was queued, not that the module accepted it.
        Return True
    End Function

    Private Sub InitInterlockListControl()

        'This code can be put in the form load event and does not need to be edited by the user.

        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False


        InterlocklistControl.piMaxNumberOfTripLines = 1

        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Bits 0 to 7 are four positive/negative pairs of type 1, and bits 8 to 13 are type 7.
        ' InterlocklistUpdate reads these exact bit indices back, so changing this layout means
        ' changing it there too.
        For index As Integer = 0 To 13
            If index < 8 Then
                InterlocklistControl.piInterlockType = 1
            Else
                InterlocklistControl.piInterlockType = 7
            End If

            If index < 8 Then
                If index Mod 2 = 0 Then
                    InterlocklistControl.pbInterlockComparatorValuePositive = True
                    ' Even bits 0, 2, 4 and 6 divide exactly, giving "Comparator00" to
                    ' "Comparator03" positive threshold.
                    InterlocklistControl.psInterlockName = "Comparator" & (index / 2).ToString("00") & " positive threshold"
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
                Else
                    InterlocklistControl.pbInterlockComparatorValuePositive = False
                    ' Bit 1 would give 1 / 2 - 1 = -0.5, which formats with a minus sign. It is
                    ' named from index - 1 instead, so it reads "Comparator00" like bit 0.
                    If index = 1 Then
                        InterlocklistControl.psInterlockName = "Comparator" & (index - 1).ToString("00") & " negative threshold"
                        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                    Else
                        ' Integer "/" gives a Double here, so odd bits 3, 5 and 7 yield 0.5, 1.5
                        ' and 2.5, which the "00" format rounds up to "01", "02" and "03". Each
                        ' negative entry thus shares the number of the positive entry just before
                        ' it.
                        InterlocklistControl.psInterlockName = "Comparator" & (index / 2 - 1).ToString("00") & " negative threshold"
                        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                    End If
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                End If
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                ' Bits 8 to 13 are single-threshold entries named "Comparator04" to
                ' "Comparator09". Their names start at 00, but the form labels fed from them start
                ' at 05.
                InterlocklistControl.psInterlockName = "Comparator" & (index - 4).ToString("00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            End If

            InterlocklistControl.pbInterlockBitIsInUse = True

            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False

            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            ' Each call adds one entry built from the property values set just before it. Every
            ' property is therefore assigned on every pass, so nothing carries over from the
            ' previous bit.
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next

        'Add unused interlocks for the remaining bits
        For index As Integer = 14 To 23
            ' Bits 14 to 23 fill the list up to 24 bits. They are marked not in use, cannot be
            ' connected to any trip line, and are never captured as pending or memorized.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit " & index.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False

            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToInterlockList()
        Next

    End Sub

    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        'Comparator module:

        'First in list: Comparator01
        InterlocklistControl.piInterlockBitIndex = 0
        ' The bit index must be set before this read, because the read fills the name properties
        ' for that index.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp01.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator02
        InterlocklistControl.piInterlockBitIndex = 2
        ' Only the even bits are read for Comp01 to Comp04, so these labels show the
        ' positive-threshold entry of each pair.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp02.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator03
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp03.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator04
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp04.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator05
        InterlocklistControl.piInterlockBitIndex = 8
        ' From bit 8 on, each bit maps to one label, and its name also goes to the matching X
        ' panel label. Bits 8 to 13 fill Comp05 to Comp10 and X1 to X6.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp05.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator06
        InterlocklistControl.piInterlockBitIndex = 9
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp06.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator07
        InterlocklistControl.piInterlockBitIndex = 10
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp07.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator08
        InterlocklistControl.piInterlockBitIndex = 11
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp08.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        'Next in list: Comparator09
        InterlocklistControl.piInterlockBitIndex = 12
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp09.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX5.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator10
        InterlocklistControl.piInterlockBitIndex = 13
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp10.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX6.Text = InterlocklistControl.psInterlockTFTDisplayedName


    End Sub

    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' Each mask gets one bit per interlock, at the position equal to the loop index, so
        ' interlock 0 lands in bit 0 and interlock 23 in bit 23. The masks start at zero and only
        ' gain bits, so every call rebuilds them from scratch.
        Dim lInterlocksPendingMask As Long = 0
        Dim lInterlocksMemorizationMask As Long = 0
        Dim lInterlocksEnableMask As Long = 0
        Dim lIndex As Integer
        For lIndex = 0 To 23
            'for each interlock
            InterlocklistControl.piInterlockBitIndex = lIndex

            ' piInterlockBitIndex must be set before this read, because the read fills the pb
            ' properties used below for the selected interlock; swapping the two lines would mix
            ' the data of two interlocks.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)


            ' The capture flag is inverted before it goes into the pending mask, so a captured
            ' pending interlock gives a 0 bit and an uncaptured one a 1. The memorization mask
            ' below is inverted the same way, while the enable mask takes its flag as is.
            lInterlocksPendingMask = lInterlocksPendingMask + mod_Functions_GenerateBitValue(lIndex, Not (InterlocklistControl.pbCapturePendingInterlock))
            'Feedback: (RW) Interrupt sources (0 = interlock is not considered in any interrupt routine; 1 = interlock is considered in dedicated interrupt routine)
            '	Bit 15-0: TX/RX_Interlocks(15 Downto 0)

            lInterlocksMemorizationMask = lInterlocksMemorizationMask + mod_Functions_GenerateBitValue(lIndex, Not (InterlocklistControl.pbCaptureMemorizedInterlock))
            'Feedback: (RW) Interlock memorization (0 = interlock condition memorized; 1 = current interlock condition)
            '	Bit 15-0: TX/RX_Interlocks(15 Downto 0)

            lInterlocksEnableMask = lInterlocksEnableMask + mod_Functions_GenerateBitValue(lIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
            'Feedback: (RW) Interlock enabling (0 = interlock inactive; 1 = interlock active)
            '	Bit 15-0: TX/RX_Interlocks(15 Downto 0)

        Next lIndex

        ' When pbchk_NewInterlockModel_Checked is True the payload starts with the enable mask,
        ' followed by memorization and pending; otherwise the enable mask is left out and the
        ' payload is one field shorter. The field order must match the FSP011 layout the module
        ' expects in each case.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then 'IL_SCHEMATICS_MODULE_10198_100111_FSP_Interlock
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                         "FSP011_ModuleInterlocksMask_n",
                                         mod_Convert_LongToHexString(lInterlocksEnableMask, 4) &
                                         mod_Convert_LongToHexString(lInterlocksMemorizationMask, 4) &
                                         mod_Convert_LongToHexString(lInterlocksPendingMask, 4))
        Else 'ELSE_IL_SCHEMATICS_MODULE_10198_100111_FSP_Interlock
            'only the memorization and pending masks are sent

            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr,
                                             "FSP011_ModuleInterlocksMask_n",
                                             mod_Convert_LongToHexString(lInterlocksMemorizationMask, 4) &
                                             mod_Convert_LongToHexString(lInterlocksPendingMask, 4))

        End If ' END_IF_IL_SCHEMATICS_MODULE_10198_100111_FSP_Interlock


    End Sub

    ''' <summary>
    ''' Only the direct children of the comparator tab are reset: all of them to white, and the text
    ''' boxes also to zero with two decimals in the current culture format.
    ''' </summary>
    Private Sub tbo_ComparatorThresholdSetValueXn_Init()
        Dim contr As Control


        For Each contr In tab_ComparatorSettings.Controls
            If TypeOf contr Is TextBox Then
                contr.BackColor = Color.White
                contr.Text = 0.ToString("0.00")
            End If
            If TypeOf contr Is CheckBox Then
                contr.BackColor = Color.White
            End If
        Next contr
    End Sub

    Private Sub tbo_ComparatorThresholdSetValueXn_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValueX2.Leave, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX3.Leave, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX4.Leave, _
        tbo_ComparatorPosThresholdSetValueX5.Leave, tbo_ComparatorPosThresholdSetValueX6.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX2.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX3.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX4.Leave, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX5.Leave, _
        tbo_ComparatorNegThresholdSetValueX6.Leave, tbo_ComparatorPosThresholdSetValueX1.Leave, _
        tbo_ComparatorNegThresholdSetValueX1.Leave

        Dim tbo As TextBox = sender
        Dim sLimitValue As String

        ' Validation runs only after loading has finished, so values filled in by code during load
        ' are not checked.
        If bFormCompletelyLoaded = True Then
            ' Drops the first four characters of the control name, so
            ' tbo_ComparatorPosThresholdSetValueX3 yields ComparatorPosThresholdSetValueX3 for the
            ' message and the dialog title.
            sLimitValue = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' The checked and formatted text replaces the box content. When it differs from what
            ' was typed, TextChanged fires again and the box is marked light salmon.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                       dComparatorXnMaxTreshold, dComparatorXnMinTreshold, _
                                       "The " & sLimitValue & " value must not", _
                                       "V", _
                                       "0.00", _
                                       "Comparator threshold settings - " & sLimitValue, _
                                        False)
        End If



    End Sub

    Private Sub tbo_ComparatorThresholdSetValueXn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ComparatorPosThresholdSetValueX2.TextChanged, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX3.TextChanged, _
                                                                                                                    tbo_ComparatorPosThresholdSetValueX4.TextChanged, _
        tbo_ComparatorPosThresholdSetValueX5.TextChanged, tbo_ComparatorPosThresholdSetValueX6.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX2.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX3.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX4.TextChanged, _
                                                                                                                    tbo_ComparatorNegThresholdSetValueX5.TextChanged, _
        tbo_ComparatorNegThresholdSetValueX6.TextChanged, tbo_ComparatorPosThresholdSetValueX1.TextChanged, _
        tbo_ComparatorNegThresholdSetValueX1.TextChanged

        Dim tbo As TextBox = sender
        'light salmon
        If bFormCompletelyLoaded = True Then tbo.BackColor = Color.LightSalmon

    End Sub

    Private Sub chk_ComparatorEnableXn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ComparatorEnableX2.CheckedChanged, _
                                                                                                                       chk_ComparatorEnableX3.CheckedChanged, _
                                                                                                                       chk_ComparatorEnableX4.CheckedChanged, _
                                                                                                                           chk_ComparatorEnableX5.CheckedChanged, _
    chk_ComparatorEnableX6.CheckedChanged, chk_ComparatorEnableX1.CheckedChanged
        Dim chk As CheckBox = sender
        'light salmon
        If bFormCompletelyLoaded = True Then chk.BackColor = Color.LightSalmon

        ' This runs even before loading finishes, so the enabled state follows the checkboxes as
        ' they are set during load.
        cbo_ComparatorEnableDisableXn()
    End Sub

    ''' <summary>
    ''' Controls are looked up by name among the direct children of each tab page only. If a
    ''' designer control is renamed or moved into a container, the lookup returns Nothing and the
    ''' Enabled assignment throws. Every label, box and indicator of comparator Xn follows the state
    ''' of chk_ComparatorEnableXn.
    ''' </summary>
    Private Sub cbo_ComparatorEnableDisableXn()
        Dim iIndex As Integer

        For iIndex = 1 To 6
            'Comparator Xn settings
            'Threshold
            CType(tab_ComparatorSettings.Controls("lbl_ComparatorX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("lbl_ComparatorNameX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("tbo_ComparatorPosThresholdSetValueX" & iIndex), TextBox).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("tbo_ComparatorNegThresholdSetValueX" & iIndex), TextBox).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_ComparatorSettings.Controls("lbl_ComparatorPosThresholdSetValueVX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_ComparatorSettings.Controls("lbl_ComparatorNegThresholdSetValueVX" & iIndex), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked


            'environment data
            CType(tab_EnvironmentData.Controls("lbl_InterlockNameComp" & (iIndex + 4).ToString("00")), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_EnvironmentData.Controls("lbl_Comparator" & (iIndex + 4).ToString("00")), Label).Enabled = _
                                    CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

            CType(tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked
            CType(tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & (iIndex + 4).ToString("00")), Label).Enabled = _
        CType(tab_ComparatorSettings.Controls("chk_ComparatorEnableX" & iIndex), CheckBox).Checked

        Next
    End Sub

    Private Sub btn_WriteComparatorSettingsIntoModuleRAM_Click() Handles btn_WriteComparatorSettingsIntoModuleRAM.Click
        WriteComparatorSettingsIntoModuleRAM()
    End Sub

    ''' <summary>
    ''' The payload runs from comparator X6 down to X1, each as enable flag, then negative
    ''' threshold, then positive threshold. Thresholds are read from the boxes as they stand, and a
    ''' disabled comparator still sends its two values. All twelve use the same conversion
    ''' parameters as the DAC offsets, apart from the field width.
    ''' </summary>
    Private Sub WriteComparatorSettingsIntoModuleRAM()

        'FSP070_X1_to_X6_CompThr = for each comparator X6 down to X1:
        '		ComparatorEnableDisable & NegativeThresholdSetValue & PositiveThresholdSetValue

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                         "FSP070_X1_to_X6_CompThr", _
                                            mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX6.Checked), 2) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX6.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX6.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX5.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX5.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX5.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX4.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX4.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX4.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX3.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX3.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX3.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX2.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX2.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX2.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, chk_ComparatorEnableX1.Checked), 2) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorNegThresholdSetValueX1.Text), 4, 11, -11, 32, 5.122274161577754E-09) & _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ComparatorPosThresholdSetValueX1.Text), 4, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub FillDACMuxComboBoxesControls()
        'DAC1
        MuxControlDAC1.pcboMuxItems.Clear()
        ' The position of each entry is the selector code sent in FSP061, since the selected index
        ' is what gets converted to hex. Inserting or reordering entries changes the source the
        ' module uses. Index 0 is Disabled in all four lists.
        MuxControlDAC1.pcboMuxItems.Add("Disabled")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 1 (X11) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 2 (X22) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 3 (X10) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 4 (X23) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 5 (X1) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 6 (X2) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 7 (X3) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 8 (X4) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 9 (X5) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("Comparator 10 (X6) unfiltered input")
        MuxControlDAC1.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC1.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC1.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        ' The last entry differs per DAC; each one is a fixed VCC/GND pattern rather than a
        ' signal.
        MuxControlDAC1.pcboMuxItems.Add("VCC[19..10],GND[9..0]")
        ' After a refill, each selector starts on Disabled.
        MuxControlDAC1.piMuxSelectedIndex = 0
        'DAC2
        MuxControlDAC2.pcboMuxItems.Clear()
        MuxControlDAC2.pcboMuxItems.Add("Disabled")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 1 (X11) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 2 (X22) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 3 (X10) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 4 (X23) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 5 (X1) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 6 (X2) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 7 (X3) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 8 (X4) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 9 (X5) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("Comparator 10 (X6) filtered input")
        MuxControlDAC2.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC2.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC2.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        MuxControlDAC2.pcboMuxItems.Add("GND[19..10],VCC[9..0]")
        MuxControlDAC2.piMuxSelectedIndex = 0
        'DAC3
        MuxControlDAC3.pcboMuxItems.Clear()
        MuxControlDAC3.pcboMuxItems.Add("Disabled")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 1 (X11) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 2 (X22) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 3 (X10) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 4 (X23) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 5 (X1) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 6 (X2) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 7 (X3) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 8 (X4) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 9 (X5) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("Comparator 10 (X6) unfiltered input")
        MuxControlDAC3.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC3.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC3.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        MuxControlDAC3.pcboMuxItems.Add("VCC[19..15],GND[14..10],VCC[9..5]")
        MuxControlDAC3.piMuxSelectedIndex = 0
        'DAC4
        MuxControlDAC4.pcboMuxItems.Clear()
        MuxControlDAC4.pcboMuxItems.Add("Disabled")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 1 (X11) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 2 (X22) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 3 (X10) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 4 (X23) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 5 (X1) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 6 (X2) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 7 (X3) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 8 (X4) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 9 (X5) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("Comparator 10 (X6) filtered input")
        MuxControlDAC4.pcboMuxItems.Add("HighSpeed Port received[31..12]")
        MuxControlDAC4.pcboMuxItems.Add("HighSpeed Port received[31..18],GND[5..0]")
        MuxControlDAC4.pcboMuxItems.Add("HighSpeed Port received[17..4],GND[5..0]")
        MuxControlDAC4.pcboMuxItems.Add("GND[19..10],VCC[14..10],GND[9..5]")
        MuxControlDAC4.piMuxSelectedIndex = 0

        'show only input mapping and output mapping
        MuxControlDAC1.pbExpandControlButtonVisible = False
        MuxControlDAC2.pbExpandControlButtonVisible = False
        MuxControlDAC3.pbExpandControlButtonVisible = False
        MuxControlDAC4.pbExpandControlButtonVisible = False

        ' The inversion checkbox is shown because its state feeds the inversion bits of FSP061.
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True

    End Sub

    ''' <summary>
    ''' Offsets are limited to -10 to 10 V and shown with four decimals.
    ''' </summary>
    Private Sub tbo_DACOffset_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset2.Leave, _
                                                                                                tbo_DACOffset1.Leave, _
                                                                                                tbo_DACOffset3.Leave, _
                                                                                                tbo_DACOffset4.Leave

        Dim tbo As TextBox = sender
        Dim sLimitValue As String

        If bFormCompletelyLoaded = True Then
            sLimitValue = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                                10, -10, _
                                                "The " & sLimitValue & " value must not", _
                                                "V", _
                                                "0.0000", "DAC Offset settings - " & sLimitValue, _
                                                False)
        End If

    End Sub

    ''' <summary>
    ''' This also handles the four gain boxes, so gain and offset edits are marked the same way.
    ''' </summary>
    Private Sub tbo_DACOffset_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain4.TextChanged, _
        tbo_DACGain3.TextChanged, tbo_DACGain1.TextChanged, tbo_DACGain2.TextChanged, tbo_DACOffset4.TextChanged, _
        tbo_DACOffset3.TextChanged, tbo_DACOffset1.TextChanged, tbo_DACOffset2.TextChanged


        Dim tbo As TextBox = sender
        'light salmon
        If bFormCompletelyLoaded = True Then tbo.BackColor = Color.LightSalmon

    End Sub

    Private Sub btn_WriteDACSettingsIntoModuleRAM_Click() Handles btn_WriteDACSettingsIntoModuleRAM.Click

        WriteDACSettingsIntoModule()

    End Sub

    ''' <summary>
    ''' Gain is sent as a fixed-point value scaled by 4194304, so 1.0000 becomes 4194304 (hex
    ''' 400000) and 0.2500 becomes 1048576. CLng rounds the product to the nearest whole number.
    ''' Offsets use the same conversion parameters as the comparator thresholds, with a wider field.
    ''' </summary>
    Private Sub WriteDACSettingsIntoModule()

        ' The inversion flags for DAC1 to DAC4 occupy bits 0 to 3, so with DAC1 and DAC3 inverted
        ' the value is 1 + 4 = 5.
        Dim lTempLong As Long = 0
        'FSP061_DACxSourceSelectionMultiplexer    = InvertedOutput & MUX_DAC4SourceSelect & MUX_DAC3SourceSelect & MUX_DAC2SourceSelect & MUX_DAC1SourceSelect


        lTempLong = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lTempLong = lTempLong + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lTempLong = lTempLong + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lTempLong = lTempLong + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)


        ' The inversion byte comes first, then the selectors from DAC4 down to DAC1. The FSP062
        ' write below keeps the same DAC4-first order for the gain and offset pairs.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                     "FSP061_DACxSourceSelectionMultiplexer", _
                                     mod_Convert_LongToHexString(lTempLong, 2) & _
                                     MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() & _
                                     MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() & _
                                     MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() & _
                                     MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())


        'FSP062_DACGain_Offset    = DAC4_Gain & DAC4_Offset & DAC3_Gain & DAC3_Offset & DAC2_Gain & DAC2_Offset & DAC1_Gain & DAC1_Offset

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                    "FSP062_DACGain_Offset", _
                                    mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain4.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain3.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain2.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                            mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain1.Text) * 4194304.0), 6) & _
                                             mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset1.Text), 6, 11, -11, 32, 5.122274161577754E-09))


    End Sub

    ''' <summary>
    ''' Unlike the other Leave handlers, this one is not gated by bFormCompletelyLoaded. Gain has no
    ''' unit and is shown with four decimals.
    ''' </summary>
    Private Sub tbo_DAC_Gain_x_TextBoxLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain1.Leave, _
                                                                                                        tbo_DACGain2.Leave, _
                                                                                                        tbo_DACGain3.Leave, _
                                                                                                        tbo_DACGain4.Leave
        Dim tbo As TextBox = sender
        Dim sLimitValue As String

        sLimitValue = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
        tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, _
                                        dMaxDACGainValue, dMinDACGainValue, _
                                        "The " & sLimitValue & " value must not", _
                                        "", _
                                        "0.0000", _
                                        "AIM " & sLimitValue, _
                                        False)
    End Sub

    Friend Function GetSetTresholdValue(ByVal BitNr As Integer) As Double
        ' The bit index must be set before the read so that the threshold returned belongs to
        ' BitNr.
        InterlocklistControl.piInterlockBitIndex = BitNr
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        Return InterlocklistControl.pdInterlockComparatorThresholdSetValue
    End Function

    ''' <summary>
    ''' Shifts Input by the accuracy, converted from mV, upward when SmallerBigger is False and
    ''' downward when True. For example, 2.5 with 20 mV gives 2.52 or 2.48.
    ''' </summary>
    Friend Function CalcToleranceBandOfAccuracy(ByVal Input As Double, ByVal AccuracyInmV As Double, ByVal SmallerBigger As Boolean) As Double
        If Not SmallerBigger Then
            Return Input + (AccuracyInmV / 1000)
        Else
            Return Input + ((AccuracyInmV / 1000) * -1)
        End If
    End Function

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' No requests are queued while the device is closed, flash programming runs, or parameters
        ' are being written into the send buffer.
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' Throttles polling by USB send-buffer load: with the buffer 30% full, requests go out
            ' only every 31st tick; at 0% they go out on every tick.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                ' Polls only when the form is not minimized, is the active window, and bit 16 (2
                ' << 15 = 65536) of this module's iAttributes is set.
                If (Me.WindowState <> FormWindowState.Minimized) And GetActiveWindow() = Me.Handle And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And (2 << 15)) Then
                    Select Case tabctl_AnalogInterlockModule.SelectedTab.Name
                        ' The environment tab requests its readings only while its live view box
                        ' is checked.
                        Case tab_EnvironmentData.Name
                            If chk_EnvironmentLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_AIM_PowerSupplyValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_ADC_With_CompThrs", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ModuleComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_OnBoardTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ADC_WithOut_CompValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADT7410ExternalTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_X1_to_X6_CompThr", "")
                            End If
                        Case tab_InterlockConfiguration.Name
                            If (Me.WindowState <> FormWindowState.Minimized) Then
                                If InterlocklistControl.pbchk_LiveView_Checked Then
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                    mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_ADC_With_CompThrs", "")
                                End If
                            End If
                    End Select
                End If
            Else
                iSkipTimerExecutionCounter = iSkipTimerExecutionCounter + 1
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
