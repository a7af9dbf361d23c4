Option Explicit On
Option Strict On

Imports System.Math 'Needed for using the Math library
Imports System.Windows.Forms 'Needed for interaction with the Checkboxes
Imports System.Drawing 'Needed for interaction with the Checkboxes
Imports System.ComponentModel 'Needed for interaction with the timer
Imports System.IO 'Needed for interaction with file streams
Imports ShowMessage
Imports ACU_Controls


Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    ''' <summary>
    ''' Every read of this property also writes an FSP004 read request into the USB send buffer, so
    ''' reading it has side effects. The loop then reads whatever the interlock list control holds
    ''' at that moment, because nothing here waits for the module's reply.
    ''' </summary>
    ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            'Declare a list
            Dim lstAllCurrentlyPendingOrMemorizedInterlocks As New List(Of String)

            'Request the interlock data from the module
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            'Iterate through all 40 interlocks
            For iInterlockIter As Integer = 0 To 39
                'Load data from controller
                InterlocklistControl.ReadInterlockDataFromInterlockList(iInterlockIter)

                'Add the interlock if it is pending or memorized
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then
                    ' Each entry packs fixed-width numbers. Interlock 5 on USI 1, module 3, type
                    ' 12, pending and not memorized gives
                    ' "Interlock005USI01Module03Type012Pending0Memorized1Name" followed by the
                    ' display name. The digits hold the NotPending and NotMemorized flags, so 0
                    ' means pending or memorized.
                    lstAllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & iInterlockIter.ToString("000") & "USI" & strctModulePosition.iUSINr.ToString("00") & "Module" & strctModulePosition.iModuleNr.ToString("00") & "Type" & InterlocklistControl.piInterlockType.ToString("000") & "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iInterlockIter

            'Send the information back
            Return lstAllCurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property

    ''' <summary>
    ''' Reads the flag from the control's current list without sending a request to the module.
    ''' </summary>
    Friend Overloads Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return Me.InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Overloads Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return Me.InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Reads the 40 display names straight from the control, and unlike the pending list, no
    ''' request is sent to the module. Both loops assume the control holds exactly 40 interlocks,
    ''' numbered 0 to 39.
    ''' </summary>
    ReadOnly Property plst_AllInterlockTexts As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            'Variables
            Dim lstAllInterlockTexts As New List(Of String)

            'Iterate through all 40 interlock names
            For iInterlockBitCounter As Integer = 0 To 39
                lstAllInterlockTexts.Add(Me.InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockBitCounter))
            Next iInterlockBitCounter

            'Send all interlock texts
            Return lstAllInterlockTexts
        End Get
    End Property

    ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return Me.tbo_ModuleName.Text
        End Get
    End Property

    ''' <summary>
    ''' Checked is set True in Load, so this form's configuration is included by default until the
    ''' user clears it.
    ''' </summary>
    ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return Me.chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Overloads Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Call WriteFSP011_InterlockMasksConfiguration()
        Call SendControllerConfigTabParameters()
        Call WriteFSP064_InterlockSelectMUX()
        Call WriteFSP094_DigitalFilterSettings()
        ' The button handler is called directly, so anything it does on a click also runs as part
        ' of sending the module parameters.
        Call btn_WriteWaterflowConfiguration_Click()
        Call WriteFSP113_HS_TransferChannelCfg()
    End Sub

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Display the name of the form so the user knows what he/she is doing or better said to which USI/Module he is sending data to
        Text = Name

        'Decode the Module Number
        If Me.Name.Contains("USI No.:") = True Then
            ' Exactly two characters after each tag are converted. A name containing "USI No.:01"
            ' and "Module No.:03" gives USI 1 and module 3. A digit followed by a letter throws a
            ' FormatException. The If tests only for the USI tag, so the name must carry both tags
            ' together.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' If the tags are missing, the message is shown but loading still continues with the
            ' position left as it was. That position is then used for every request and for the
            ' name prefix.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            'Form name decoding failed
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICMIII]", ShowMsgImage.Critical)
        End If

        'Initialize the data logger
        Call DataLogger_Init()

        'Initialize the data
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = 2.ToString("0")
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        Me.tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        Me.tbo_SetValueA.Text = 0.ToString("0.00")
        Me.tbo_SetValueB.Text = 0.ToString("0.00")

        'Initialize the controller configuration controls
        Call ControllerConfiguration_InitControls()

        'Initialize the interlocks/warnings list
        Call InitInterlockListControl()

        'Fill the module name part in our InterlockControl
        Call tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)

        'Update the Live View display for the environment
        Call chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        'Update the Live View display for the controller data
        Call chk_ControllerLiveView_CheckedChanged(Me.chk_ControllerLiveView, Nothing)

        'Update the Live View display for the waterflow
        Call chk_WaterFlowLiveView_CheckedChanged(Me.chk_WaterFlowLiveView, Nothing)

        'Add the configuration of this form to the parameters of the related module
        Me.chk_AddConfigurationToParameters.Checked = True
        ' Both controls are set before AddHandlers runs, so handlers attached there do not see
        ' these initial values.
        Me.cbo_ElectricalInterlockDigitalFilterDelayValue.SelectedIndex = 0 'Select the first digital filter delay value
        Call AddHandlers()

        'Allow that all timer events can be now processed in the tick handler
        Me.TimerXXXms.Enabled = True
    End Sub

    ''' <summary>
    ''' bFormCompletelyLoaded turns True only here. Input checks that test it, such as the field
    ''' tolerance band, are therefore skipped while Load fills the controls.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '-----------------------------------------------------------------------------------------
        'Description:
        '   This is called when the form is shown
        'Parameters:
        '   - None
        'Return:
        '   - None
        '-----------------------------------------------------------------------------------------

        'Notify the data logger that the form is shown
        Call Me.UserControl_DataLogger.uc_DataLogger_Shown()


        'Mark the form as completely loaded
        Me.bFormCompletelyLoaded = True
    End Sub

    '''' <summary>
    '''' Handles the closing of the form.
    '''' </summary>
    '''' <param name="sender">Passed through object.</param>
    '''' <param name="e">Passed through event.</param>
    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '------------------------------------------------------------------------------------
        'Declaration Part
        'Parameters Passed to this Procedure

        'ByVal As System.Object
        '   sender This is caller object, for example form1 or datagrid1
        'ByVal As System.Windows.Forms.FormClosingEventArgs
        'This holds the reason for the closing.
        'Get the event
        '.CloseReason:
        'ApplicationExitCall    The shutdown of the application was started by an Application.Exit call. 
        'FormOwnerClosing   The shutdown was caused by the closing of the owner form. 
        'MdiFormClosing     The shutdown was caused by the closing of the Multiple Document Interface (MDI) parent form. 
        'None   The reason for the shutdown is unknown. 
        'TaskManagerClosing     The shutdown was caused by the Microsoft Windows Task Manager closing the application. 
        'UserClosing    The shutdown was caused by the user. 
        'WindowsShutDown    The shutdown was caused by the Microsoft Windows shutdown.  
        '------------------------------------------------------------------------------------
        Select Case e.CloseReason

            ' Any close reason other than UserClosing, including owner or MDI parent closing, lets
            ' the form close without RemoveHandlers being called.
            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                '------------------------------------------------------------------------------------
                'Here we bypass the users wish to close our child form
                'By not letting it do the close and minimizing it instead
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    'Cancel the form closing
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Call the remove handler properties/methods in the separate region
                    Call RemoveHandlers()
                End If
                ' The flag is cleared after every user close, whether the form was minimized or
                ' closed. Code that really wants to close must set it again before each Close
                ' call.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
                '------------------------------------------------------------------------------------

            Case CloseReason.WindowsShutDown
                'Here we would do nothing because we accept Windows's choice, and lose any unsaved
                'data because the form closes when Windows does.
        End Select
    End Sub

    ''' <summary>
    ''' Must stay paired with RemoveHandlers. The events are reached through mod_Events rather than
    ''' an instance, so while they are attached they keep this form reachable and its handlers
    ''' running, even when it is only minimized.
    ''' </summary>
    Private Sub AddHandlers()
        '------------------------------------------------------------------------------------
        'This function adds the handlers for the controls on this form.
        '------------------------------------------------------------------------------------
        'Handles events where other forms or classes need to update information in this form (eg. data logger main form).
        AddHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData

        'The event holder for the event which forwards serial port messages to a specific procedure.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Add common handlers
        Call mod_Functions.mod_Functions_AddCommonHandlers(Me, Me._handler)
    End Sub

    ''' <summary>
    ''' RemoveHandler with a new AddressOf still detaches, because Visual Basic delegates compare
    ''' equal when target and method match. Every event added in AddHandlers must be removed here.
    ''' </summary>
    Private Sub RemoveHandlers()
        '------------------------------------------------------------------------------------
        'This is called when the form is really closed
        '------------------------------------------------------------------------------------

        'Remove the handler for the data logger event.
        RemoveHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData

        'The event holder for the event which forwards serial port messages to a specific procedure.
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Remove common handlers
        Call mod_Functions.mod_Functions_RemoveCommonHandlers(Me, Me._handler)
    End Sub

    '''' <summary>
    '''' Updates the interlock name prefix from the module name and the module position.
    '''' </summary>
    '''' <param name="sender">Passed through object.</param>
    '''' <param name="e">Passed through event.</param>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_ModuleName.TextChanged
        'Rewrite all the interlock names in the interlock list control
        Me.InterlocklistControl.psInterlockNamePreFix = (Me.tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0"))
    End Sub

    '''' <summary>
    '''' Display green or red as background for the True or False state.
    '''' </summary>
    '''' <param name="sender">Passed through object.</param>
    '''' <param name="e">Passed through event.</param>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        'Definitions
        Dim chk_Temp As CheckBox = DirectCast(sender, CheckBox)

        'Check if we are in live view
        If chk_Temp.Checked Then
            'Change the color of the view
            chk_Temp.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen

            'Change the name of the view
            chk_Temp.Text = "Live View Enabled"
        Else
            'Change the color of the view
            chk_Temp.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral

            'Change the name of the view
            chk_Temp.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Taking Length - 4 characters from the right drops the "tbo_" prefix.
    ''' "tbo_FieldToleranceBand" has 22 characters and yields "FieldToleranceBand" for the message.
    ''' The text is checked and reformatted against the limits 1000 and 0 in mV with no decimals.
    ''' </summary>
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        'Definitions
        Dim sTemp As String = mod_Functions.mod_Functions_StringRight(Me.tbo_FieldToleranceBand.Name, Me.tbo_FieldToleranceBand.Name.Length - 4)

        'Check if the dialog is completely loaded before performing this part of the code
        If Me.bFormCompletelyLoaded = True Then
            'Check and correct the input format
            Me.tbo_FieldToleranceBand.Text = mod_Strings.mod_Strings_CheckAndFormatValue(Me.tbo_FieldToleranceBand.Text, 1000, 0, "The """ & sTemp & """ value must not", "mV", "0", sTemp, False)
        End If
    End Sub

    '''' <summary>
    '''' Copies the read serial numbers into the expected serial number fields.
    '''' </summary>
    '''' <param name="sender">Passed through object.</param>
    '''' <param name="e">Passed through event.</param>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        'Definitions
        Dim iIter As Integer = 0

        'Do as much times as there are modules...
        Do
            ' The loop runs for iIter 0 to 4, covering comparator modules 1 to 5. Controls(key)
            ' searches only the tab page's direct children and returns Nothing when no control
            ' matches, which makes .Text throw. Every such label and text box must sit directly on
            ' TabEnvironmentData.
            CType(Me.TabEnvironmentData.Controls("tbo_ExpectedComparatorModuleSN" & (iIter + 1).ToString("0")), TextBox).Text = CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" & (iIter + 1).ToString("0")), Label).Text

            'Increase count
            iIter = iIter + 1
        Loop While iIter <= 4

        'Get the extension module serial number
        Me.tbo_ExpectedExtensionModuleSN.Text = Me.lbl_ExtensionModuleSN.Text

        'Get the ICM III serial number
        Me.tbo_ExpectedICM_SN.Text = Me.lbl_ICM_SN.Text
    End Sub

    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        'Definitions
        Dim sClipboardText As String = ""
        Dim iIter As Integer = 0

        'Get the ICM serial number
        sClipboardText = "ICM Module S/N: " & Me.lbl_ICM_SN.Text & vbNewLine

        'Do as much times as there are modules...
        Do
            ' Same lookup rule as the migrate button. The text has one line for the ICM, five
            ' comparator lines such as "Comparator module 1 S/N: " plus the label text, then the
            ' MDS string.
            sClipboardText = sClipboardText & "Comparator module " & (iIter + 1).ToString("0") & " S/N: " & CType(Me.TabEnvironmentData.Controls("lbl_ComparatorModuleReadSN" & (iIter + 1).ToString("0")), Label).Text & vbNewLine

            'Increase count
            iIter = iIter + 1
        Loop While iIter <= 4

        'Fill the MDS into the clipboard text...
        sClipboardText = sClipboardText & mod_Functions.mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        'copy the data to the clipboard
        My.Computer.Clipboard.SetText(sClipboardText)
    End Sub

    ''' <summary>
    ''' Depending on the state of the checkbox, the text and the color will be changed.
    ''' </summary>
    ''' <param name="sender">Is passed through and keeps the information for which button this sub was called.</param>
    ''' <param name="e">Passed through event. Usually empty.</param>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        '----------------------------------------------------------------------------------------------------------
        'Declaration
        'arguments
        '   - (sender as System.Object) This is caller object, for example form1 or datagrid1
        '   - (e as System.EventArgs) this holds the event arguments

        'returns
        '   - none
        '----------------------------------------------------------------------------------------------------------

        'Chooose the correct part of the code
        If Me.chk_AddConfigurationToParameters.Checked = True Then
            'Change the color and the text
            Me.chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            ' After either branch the main window item for this USI and module is recolored with
            ' the checked state, so it always matches this checkbox.
            Me.chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            Me.chk_AddConfigurationToParameters.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            Me.chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If

        'Update the related item in the main window so it can be seen globally what happens
        Call frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.chk_AddConfigurationToParameters.Checked)
    End Sub

End Class
End Namespace
