Namespace Power_Config_Advanced
Partial Friend Class frm_Gamma_t_Jump_7_0
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            'Declare a new list
            Dim lsttmp As New System.Collections.Generic.List(Of String)

            ' The loop below reads the interlock list as it stands at this moment. Nothing here
            ' waits for the module to answer this request.
            mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", ""))

            ' The module has 80 interlock bits, numbered 0 to 79.
            For inti As Integer = 0 To 79

                InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(inti)

                ' Both flags are negative. A False in either one means the interlock is pending or
                ' latched, so only those bits are listed.
                If InterlocklistControlVII_7_1.pbInterlockNotPending = False Or InterlocklistControlVII_7_1.pbInterlockNotMemorized = False Then
                    'Only if the interlock is currently pending or memorized, add it to collection, otherwise don't add the entry into the list.

                    lsttmp.Add( _
                        "Interlock" + inti.ToString("000") + _
                            "USI" + strctModulePosition.iUSINr.ToString("00") + _
                            "Module" + strctModulePosition.iModuleNr.ToString("00") + _
                            "Type" + InterlocklistControlVII_7_1.piInterlockType.ToString("000") + _
                            "Pending" + System.Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotPending)).ToString("0") + _
                            "Memorized" + System.Math.Abs(Convert.ToInt32(InterlocklistControlVII_7_1.pbInterlockNotMemorized)).ToString("0") + _
                            "Name" + InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)

                End If

            Next

            Return lsttmp

        End Get
    End Property

    'These interface functions are called as functions
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending

        Return InterlocklistControlVII_7_1.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)

    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized

        Return InterlocklistControlVII_7_1.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)

    End Function

    Public ReadOnly Property plst_AllInterlockTexts() As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get

            Dim lsttmp As New System.Collections.Generic.List(Of String)

            ' This always returns 80 entries, and the list index equals the interlock bit. This
            ' differs from the filtered pending list.
            For inti As Integer = 0 To 79

                lsttmp.Add(InterlocklistControlVII_7_1.f_sReadInterlockTFTDisplayNameFromInterlockList(inti))

            Next

            Return lsttmp

        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' The mux selection is written before the set values.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters

        'High Speed Return Channel Source Selection Mux
        WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()

        Write_SetValues()

    End Sub

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'First step obtain the Module and USI number from the Form.Name

        If Me.Name.Contains("USI No.:") = True Then
            ' The name must hold "USI No.:" and "Module No.:", each followed by exactly two digit
            ' characters. For example, "USI No.:03" gives 3. Anything else makes Convert.ToInt32
            ' throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + Len("USI No.:"), 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + Len("Module No.:"), 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ResSex]", ShowMessage.ShowMsgImage.Critical)
        End If

        ' The title shows the full name, which includes the USI and module numbers.
        Me.Text = Me.Name

        EnvironmentData_Init()              ' FSP062 LiveView
        InterlockConfigurtion_Init()        ' FSP056 Interlock and Error limits; FSP057 InterlockConfiguration
        PowerStage_Init()                   ' FSP061 Powerstage Type and Limit; FSP061 LiveView
        USIHighSpeedReturnChannel_Init()    ' FSP071 High Speed Transfer Channel

        ' This runs the name handler once so that the state matches the initial text. It runs
        ' before AddHandlers subscribes to external events.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        AddHandlers()
        ' The timer starts last, once every init step and handler is in place.
        TimerXXXms.Enabled = True

    End Sub

    ''' <summary>
    ''' This is set only on Shown, so code that waits for this flag never sees the form
    ''' half-initialised during Load.
    ''' </summary>
    Private Sub FormShownForTheFirstTime(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'After this form is shown, the higher software functions can change it (like the lowspeed and highspeed configuraiton...)
        bFormCompletelyLoaded = True

    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'if the used or the software wants to close this form, do the following:
        ' 1. if the user wants to close this form -> Don't close it, but minimize it. 
        '    The application main window can close this form but the user doesn't. 

        Select Case e.CloseReason

            ' Application exit and the other reasons leave e.Cancel False. The form closes without
            ' RemoveHandlers being called here.
            Case CloseReason.ApplicationExitCall
                'If the application is completely closed:

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                'If the user wants to close one form windows

                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    'If the formclosing is raised because the application windows wants to close every child form before closing,
                    'Then don't minimize these windows
                    e.Cancel = True
                    ' Cancelling keeps the form alive, so the interface members stay usable while
                    ' it is minimized.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Remove the event handlers, otherwise they don't unsubscribde and are called when the user interacts with any other form
                    RemoveHandlers()
                End If

                ' The flag is reset after every user close. The next user close minimizes again
                ' unless the main window sets the flag again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown
        End Select

    End Sub

    ''' <summary>
    ''' Call this only once per Load. A second call would subscribe twice, and RemoveHandlers must
    ''' undo exactly these subscriptions.
    ''' </summary>
    Private Sub AddHandlers()

        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub

End Class
End Namespace
