' Settings dialog that copies the state of its option controls into program-wide variables or
' raises events so other forms can react. The constructor seeds three check boxes from the caller.
' After that, each CheckedChanged handler pushes the new state out at once, either by writing a
' shared variable or by raising one of the two declared events with the checked state in
' MyGenericEventArgs. The auto-save interval box is rewritten when focus leaves it, and its
' minutes are stored as seconds.
Namespace Power_Config_Advanced
Partial Class frm_Settings
    'EVENT DECLARATION
    '***********************************************************************************
    Friend Event evt_frmSettings_To_frmMain_To_frmSetup_CallUpdateUSIConnection(ByVal sender As Object, ByVal e As MyGenericEventArgs)
    ''' <summary>
    ''' Raised only from chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn_CheckedChanged, with
    ''' the new checked state as the payload.
    ''' </summary>
    Friend Event evt_frmSettings_TO_frmMain_bchkEnableParameterSendingEvenThoughDeviceIsSwitchedOn(ByVal sender As Object, ByVal e As MyGenericEventArgs)
    '***********************************************************************************

    'PROPERTY DECLARATION
    '***********************************************************************************
    Friend Property pchk_IgnoreConfigVerification() As Boolean
        Get
            pchk_IgnoreConfigVerification = chk_IgnoreConfigVerification.Checked
        End Get
        Set(ByVal value As Boolean)
            ' Setting Checked to a different value fires CheckedChanged, so assigning this
            ' property also raises the USI connection event.
            chk_IgnoreConfigVerification.Checked = value
        End Set
    End Property
    Friend Property pchk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn() As Boolean
        Get
            pchk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn = chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Checked
        End Get
        Set(ByVal value As Boolean)
            chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Checked = value
        End Set
    End Property

    Friend Sub New(ByVal bconstructorProgrammInterlockTextsAutomaticallyTogetherWithParameters As Boolean, ByVal bconstructorIgnoreConfigVerification As Boolean, ByVal bconstructorEnableParameterSendingEvenThoughDeviceIsSwitchedOn As Boolean)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.Checked = bconstructorProgrammInterlockTextsAutomaticallyTogetherWithParameters

        ' Handles wiring is active once InitializeComponent has run, so a value that differs from
        ' the check box's current state raises the events here, before any caller can subscribe.
        chk_IgnoreConfigVerification.Checked = bconstructorIgnoreConfigVerification
        chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Checked = bconstructorEnableParameterSendingEvenThoughDeviceIsSwitchedOn
    End Sub

    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' None of the listed reasons runs any code, and the close is never cancelled.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    Private Sub chk_AutoSaveConfigurationFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AutoSaveConfigurationFile.CheckedChanged
        ' Only the flag is stored here; the interval is written to the shared seconds value in the
        ' text box's Leave handler.
        FriendGlobal_bAutoSaveConfigurationFile = chk_AutoSaveConfigurationFile.Checked
        ' An empty box becomes 1, so the Leave handler and CInt always receive a number.
        If tbo_AutoSaveConfigurationFileTimeInMinutes.Text = "" Then tbo_AutoSaveConfigurationFileTimeInMinutes.Text = 1
    End Sub

    Private Sub tbo_AutoSaveConfigurationFileTimeInMinutes_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_AutoSaveConfigurationFileTimeInMinutes.Leave
        If tbo_AutoSaveConfigurationFileTimeInMinutes.Text = "" Then tbo_AutoSaveConfigurationFileTimeInMinutes.Text = 1
        ' The helper's return value replaces the text, so the conversion below reads the formatted
        ' value and not the raw input.
        tbo_AutoSaveConfigurationFileTimeInMinutes.Text = mod_Strings_CheckAndFormatValue(tbo_AutoSaveConfigurationFileTimeInMinutes.Text, 60.0, 1.0, "The value must not", " minute(s)", "0", "AutoSaveConfigurationFile", False)
        ' Minutes become seconds: for example, "5" gives 5 * 60 = 300.
        FriendGlobal_iAutoSaveTimeInSeconds = CInt(tbo_AutoSaveConfigurationFileTimeInMinutes.Text) * 60
    End Sub

    Private Sub ProgrammInterlockTextsAutomaticallyTogetherWithParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.CheckedChanged
        ' The shared flag follows every change, including the one made by the constructor.
        FriendGlobal_bProgrammInterlockTextsAutomaticallyTogetherWithParameters = chk_ProgrammInterlockTextsAutomaticallyTogetherWithParameters.Checked
    End Sub


    Private Sub chk_IgnoreConfigVerification_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_IgnoreConfigVerification.CheckedChanged
        ' Besides the checked state, the payload carries fixed filler values: 0, an empty string
        ' and Color.Empty.
        RaiseEvent evt_frmSettings_To_frmMain_To_frmSetup_CallUpdateUSIConnection(Me, New MyGenericEventArgs(chk_IgnoreConfigVerification.Checked, 0, String.Empty, Drawing.Color.Empty))
    End Sub

    Private Sub chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.CheckedChanged
        ' The payload is built like the one in the handler above, with the checked state first.
        RaiseEvent evt_frmSettings_TO_frmMain_bchkEnableParameterSendingEvenThoughDeviceIsSwitchedOn(Me, New MyGenericEventArgs(chk_EnableParameterSendingEvenThoughDeviceIsSwitchedOn.Checked, 0, String.Empty, Drawing.Color.Empty))
    End Sub

    Private Sub chk_EnReadButtons_CheckedChanged(sender As Object, e As EventArgs) Handles chk_EnReadButtons.CheckedChanged
        ' The value is written straight to ProjectWideVariables, and no event is raised.
        ProjectWideVariables.bReadButtonVisible = chk_EnReadButtons.Checked
    End Sub
End Class
End Namespace
