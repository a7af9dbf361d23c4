' Adapts a remote-control panel for one power-supply module to its host form and keeps its
' buttons, set-value fields and remote-access checkbox in step with the USB link and module state.
' Designer properties pass straight through to child labels or to the parent USI and module
' numbers held in fields. Load resets the set-value text boxes and subscribes to forwarded FSP
' read data, and Dispose unsubscribes again. The parent must set piParentUSINr and
' piParentModuleNr before calling uc_RemoteControl_Shown, which starts the one-second timer.
' Checkbox clicks request a change of FSP013 bit0, and ChangeControlsVisibiliyAndText redraws the
' controls from the USB, file-loading, bit0 and remote/local flags.
Option Explicit On
Option Strict On

Imports ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class uc_MFURemoteControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These label properties have no backing field: they read and write the child label directly,
    ''' so a value set before the label text changes elsewhere is simply overwritten.
    ''' </summary>
    <System.ComponentModel.DefaultValue("Slope limiter C1 enable")> _
    <System.ComponentModel.Description("Beschriftungstext des Labels zur Darstellung der Steilheitbegrenzer 1 Aktivität")> _
    Public Property plbl_RemoteControl_SlopeLimiterEnable_C1_Text() As String
        Get
            Return Me.lbl_RemoteControl_SlopeLimiterEnable_C1.Text
        End Get
        Set(ByVal value As String)
            Me.lbl_RemoteControl_SlopeLimiterEnable_C1.Text = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("True")> _
    <System.ComponentModel.Description("Sichtbarkeit des Labels zur Darstellung der Steilheitbegrenzer 2 Aktivität")> _
    Public Property plbl_RemoteControl_SlopeLimiterEnable_C2_Visible() As Boolean
        Get
            Return Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Visible = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("Slope limiter C2 enable")> _
    <System.ComponentModel.Description("Beschriftungstext des Labels zur Darstellung der Steilheitbegrenzer 2 Aktivität")> _
    Public Property plbl_RemoteControl_SlopeLimiterEnable_C2_Text() As String
        Get
            Return Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Text
        End Get
        Set(ByVal value As String)
            Me.lbl_RemoteControl_SlopeLimiterEnable_C2.Text = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("True")> _
    <System.ComponentModel.Description("Sichtbarkeit des Labels zur Darstellung des 'Current Equal' Komparators")> _
    Public Property plbl_RemoteControl_CurrentEqual_Visible() As Boolean
        Get
            Return Me.lbl_RemoteControl_CurrentEqual.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lbl_RemoteControl_CurrentEqual.Visible = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("True")> _
    <System.ComponentModel.Description("Sichtbarkeit des Labels zur Darstellung der 'Current Equal Switch Out' Info")> _
    Public Property plbl_RemoteControl_CurrentEqualSwitchOut_Visible() As Boolean
        Get
            Return Me.lbl_RemoteControl_CurrentEqualSwitchOut.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lbl_RemoteControl_CurrentEqualSwitchOut.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' A negative number here makes uc_RemoteControl_Shown show a debug warning instead of starting
    ''' the timer, so it must be set before that call.
    ''' </summary>
    <System.ComponentModel.DefaultValue("-1")> _
    <System.ComponentModel.Description("USI-Nummer des Parent-Moduls")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return Me.iParentUSINr
        End Get
        Set(ByVal value As Integer)
            Me.iParentUSINr = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("-1")> _
    <System.ComponentModel.Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return Me.iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            Me.iParentModuleNr = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("")> _
    Friend Property pdPSUActualValueA() As Double
        Get
            Return Me.dPSUActualValueA
        End Get
        Set(ByVal value As Double)
            Me.dPSUActualValueA = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("")> _
    Friend Property pdPSUActualValueB() As Double
        Get
            Return Me.dPSUActualValueB
        End Get
        Set(ByVal value As Double)
            Me.dPSUActualValueB = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("")> _
    Friend Property pdPSUSetValueA() As Double
        Get
            Return Me.dPSUSetValueA
        End Get
        Set(ByVal value As Double)
            Me.dPSUSetValueA = value
        End Set
    End Property


    ''' <summary>
    ''' Both fonts belong to this control and are disposed in Dispose;
    ''' ChangeControlsVisibiliyAndText switches the checkbox between the same two instances instead
    ''' of creating new fonts on every refresh.
    ''' </summary>
    Private ReadOnly fntRemoteAccessRegular As New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
    Private ReadOnly fntRemoteAccessLocalWarning As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Adds one extended window style bit to those the base class already set; the Or keeps
            ' the base styles intact, and the value only takes effect when a window handle is
            ' created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Sub LoadThisUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The flag is raised before and cleared after the text box resets below, so anything that
        ' checks it can tell these writes from user edits.
        ProjectWideVariables.bDoNotSetAsterisk = True

        ' sParentName stays as it was if the control has no parent at load time, and
        ' uc_RemoteControl_Shown then refuses to start when it is empty.
        If Me.Parent IsNot Nothing Then sParentName = Me.Parent.Name

        ' Only direct children are visited, so a set-value text box placed inside a panel or group
        ' box would not be reset; Contains matches all of the _A to _D suffixes.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                If ctl.Name.Contains("tbo_RemoteControlSetValue") Then
                    ' Formats zero with two decimals in the current culture, e.g. "0.00", or
                    ' "0,00" under a German culture.
                    ctl.Text = 0.0.ToString("0.00")
                    ctl.BackColor = ProjectWideConstants.cColorBackUnchanged
                End If
            End If
        Next

        ' mod_Events outlives this control, so the subscription holds a reference to it until the
        ' matching RemoveHandler in Dispose runs.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ProjectWideVariables.bDoNotSetAsterisk = False
    End Sub

    Friend Sub uc_RemoteControl_Shown()

        ' Or evaluates every test; example: USI number 3 with module number -1 shows the warning,
        ' leaves Timer1s off, keeps lbl_TimerNotRuning visible and leaves
        ' bParentFormCompletelyLoaded unchanged.
        If sParentName = String.Empty Or iParentUSINr < 0 Or iParentModuleNr < 0 Then
            ShowMsg("Not all 'uc_RemoteControl.FriendClass_uC_' variables initialized - DEBUG!", ShowMsgImage.Warning, "Debug", "Microsoft Sans Serif", 8)
        Else
            Me.Timer1s.Enabled = True
            Me.lbl_TimerNotRuning.Visible = False
            bParentFormCompletelyLoaded = True
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Unsubscribing comes first and runs whether or not disposing is True, so no forwarded FSP
        ' data reaches a control being torn down.
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base class and fonts are still released if
            ' components.Dispose throws; the fonts are only touched when disposing is True,
            ' because other managed objects must not be used during finalization.
            MyBase.Dispose(disposing)
            If disposing Then
                fntRemoteAccessRegular.Dispose()
                fntRemoteAccessLocalWarning.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only direct children are affected, as in Load, but here combo boxes are reset as well as
    ''' text boxes.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        For Each ctl As Control In Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next
    End Sub

    Private Sub chk_PSURemoteControlViaPCAAndUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_PSURemoteControlViaPCAAndUSB.Click
        ' With no open USB device, or while a file is loading, the click sends nothing and
        ' ChangeControlsVisibiliyAndText keeps showing the current state.
        If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile Then
            chk_PSURemoteControlViaPCAAndUSB.BackColor = ProjectWideConstants.cColorLightYellow
            ' While this flag is True, ChangeControlsVisibiliyAndText leaves the checkbox colour,
            ' text and Checked state alone, so the yellow colour and the wait text set here
            ' persist until the flag is cleared.
            bFSP013_PeripheralConfig_Bit0ChangeInProgress = True
            If chk_PSURemoteControlViaPCAAndUSB.Checked Then
                'set/reset the bit0 in FSP013_PeripheralConfig
                Call mod_General.mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 0, True)
            Else
                ' The final True or False asks mod_General_FSP_BitManipulation to set or clear the
                ' bit, according to the checkbox state read after the click.
                Call mod_General.mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 0, False)
            End If
            chk_PSURemoteControlViaPCAAndUSB.Text = "Changing remote access - please wait."
        End If

    End Sub

    ''' <summary>
    ''' Enables the control functions only when the USB device is open, no file is loading and
    ''' FSP013 bit0 is set. Example: open, not loading, bit0 set but MFU on Local enables the four
    ''' set-value buttons and boxes, disables ON, OFF, RESET and prepare-reset, and shows the
    ''' "switched to Local" text.
    ''' </summary>
    Private Sub ChangeControlsVisibiliyAndText()

        ' Resets font and colour first so the red warning font from an earlier Local-on-backplane
        ' pass does not remain once the state changes.
        chk_PSURemoteControlViaPCAAndUSB.Font = fntRemoteAccessRegular
        chk_PSURemoteControlViaPCAAndUSB.ForeColor = System.Drawing.SystemColors.ControlText

        If ProjectWideVariables.bFT_DeviceOpen And Not ProjectWideVariables.bCurrentlyLoadingFile And bFSP013_PeripheralConfig_Bit0IsSet Then

            If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then
                ' While a change is in progress the light yellow set by the click handler stays
                ' instead of coral.
                chk_PSURemoteControlViaPCAAndUSB.BackColor = ProjectWideConstants.cColorLightCoral
                chk_PSURemoteControlViaPCAAndUSB.FlatAppearance.BorderColor = Color.Red
            End If

            ' Switching and reset commands need the MFU on Remote as well, whereas the set-value
            ' controls below are enabled in either mode.
            If ProjectWideVariables.bMFU_Remote_nLocal_Control Then
                btn_RemoteControlPSU_ON.Enabled = True
                btn_RemoteControlPSU_OFF.Enabled = True
                btn_RemoteControlPSU_RESET.Enabled = True
                btn_PrepareModuleForReset.Enabled = True

                If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then chk_PSURemoteControlViaPCAAndUSB.Text = "PSU remote control via PCA and USB."
            Else
                btn_RemoteControlPSU_ON.Enabled = False
                btn_RemoteControlPSU_OFF.Enabled = False
                btn_RemoteControlPSU_RESET.Enabled = False
                btn_PrepareModuleForReset.Enabled = False
                If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then chk_PSURemoteControlViaPCAAndUSB.Text = "PSU remote control via PCA and USB - but MFU is switched to ""Local"""
            End If

            btn_RemoteControlSetAndSendSetValueA.Enabled = True
            btn_RemoteControlSetAndSendSetValueB.Enabled = True
            btn_RemoteControlSetAndSendSetValueC.Enabled = True
            btn_RemoteControlSetAndSendSetValueD.Enabled = True
            tbo_RemoteControlSetValue_A.Enabled = True
            tbo_RemoteControlSetValue_B.Enabled = True
            tbo_RemoteControlSetValue_C.Enabled = True
            tbo_RemoteControlSetValue_D.Enabled = True

            If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then chk_PSURemoteControlViaPCAAndUSB.Checked = True
        Else
            ' Every command control is disabled in this branch; the checkbox colour then shows the
            ' reason: yellow for no USB or file loading, green for backplane control.
            btn_RemoteControlPSU_ON.Enabled = False
            btn_RemoteControlPSU_OFF.Enabled = False
            btn_RemoteControlPSU_RESET.Enabled = False
            btn_PrepareModuleForReset.Enabled = False
            btn_RemoteControlSetAndSendSetValueA.Enabled = False
            btn_RemoteControlSetAndSendSetValueB.Enabled = False
            btn_RemoteControlSetAndSendSetValueC.Enabled = False
            btn_RemoteControlSetAndSendSetValueD.Enabled = False
            tbo_RemoteControlSetValue_A.Enabled = False
            tbo_RemoteControlSetValue_B.Enabled = False
            tbo_RemoteControlSetValue_C.Enabled = False
            tbo_RemoteControlSetValue_D.Enabled = False
            If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then chk_PSURemoteControlViaPCAAndUSB.Checked = False

            If Not ProjectWideVariables.bFT_DeviceOpen Then
                If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then
                    chk_PSURemoteControlViaPCAAndUSB.BackColor = ProjectWideConstants.cColorLightYellow
                    chk_PSURemoteControlViaPCAAndUSB.FlatAppearance.BorderColor = Color.Yellow
                    chk_PSURemoteControlViaPCAAndUSB.Text = "No USB connection to MFU."
                End If
            Else
                If ProjectWideVariables.bCurrentlyLoadingFile Then
                    If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then
                        chk_PSURemoteControlViaPCAAndUSB.BackColor = ProjectWideConstants.cColorLightYellow
                        chk_PSURemoteControlViaPCAAndUSB.FlatAppearance.BorderColor = Color.Yellow
                        chk_PSURemoteControlViaPCAAndUSB.Text = "Loading new configuration files - please wait."
                    End If
                Else
                    If Not bFSP013_PeripheralConfig_Bit0ChangeInProgress Then
                        ' Reached with USB open, no file loading and bit0 clear, meaning the
                        ' backplane path; a Local MFU adds the red bold small-font warning.
                        chk_PSURemoteControlViaPCAAndUSB.BackColor = ProjectWideConstants.cColorLightGreen
                        If ProjectWideVariables.bMFU_Remote_nLocal_Control Then
                            chk_PSURemoteControlViaPCAAndUSB.FlatAppearance.BorderColor = Color.Green
                            chk_PSURemoteControlViaPCAAndUSB.Text = "PSU remote control via backplane and external control system."
                        Else
                            chk_PSURemoteControlViaPCAAndUSB.FlatAppearance.BorderColor = Color.Red
                            chk_PSURemoteControlViaPCAAndUSB.Font = fntRemoteAccessLocalWarning
                            chk_PSURemoteControlViaPCAAndUSB.ForeColor = Color.Red
                            chk_PSURemoteControlViaPCAAndUSB.Text = "PSU remote control via backplane and external control system - but MFU is switched to ""Local"""
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btn_RemoteControlPSU_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoteControlPSU_ON.Click
        ' Any entry in the interlock list blocks switching on before the confirmation is even
        ' offered.
        If Me.lb_RemoteControl_InterlockList.Items.Count <> 0 Then
            ShowMsg("There are still interlocks pending. Please reset them before switching on.", ShowMsgImage.Error, "Pending interlocks", "Microsoft Sans Serif", 8)
        Else
            ' Button_Second makes "No" the default, so pressing Enter does not switch the supply
            ' on.
            If ShowMsg("Really switching ON the power supply?", "", ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button_Second, "Switching ON?", "Microsoft Sans Serif", 8) = DialogResult.Yes Then

                ' Writes 0, then 1, then 0 to FSP010_ModuleCommands, raised in this order, so the
                ' command value is written and the register ends cleared again.
                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, "FSP010_ModuleCommands", mod_Convert.mod_Convert_LongToHexString(0, 2)))
                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, "FSP010_ModuleCommands", mod_Convert.mod_Convert_LongToHexString(1, 2)))
                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", Me.iParentUSINr, Me.iParentModuleNr, "FSP010_ModuleCommands", mod_Convert.mod_Convert_LongToHexString(0, 2)))
                ' Reloaded to ciMFUCommandNOPTimerMax each time an ON command sequence is raised.
                iMFUCommandNOPTimer = ciMFUCommandNOPTimerMax

            End If
        End If
    End Sub

End Class
End Namespace
