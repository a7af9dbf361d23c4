Option Strict On

Imports System.IO
Imports NationalInstruments.NI4882
Imports ZedGraph
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

Namespace Power_Config_Advanced
Partial Friend Class frm_TS1MU1PortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Form control that handels all controls
    '======================================
    '======================================
    'Help description for form TS1MU1 Port A

    'Only one time possible to add every control!

    'Necessary to send the value...


    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.Name.Contains("USI No.:") Then 'Decoding the name: 'Me.Name = Me.Name + "USI No.:" + iUSINumber_ToCreateObjects.ToString("00") + "  Module No.:" + iModuleNr_ToCreateObjects.ToString("00")
            ' Reads exactly two characters after each marker, so "USI No.:03  Module No.:12" gives
            ' USI 3 and module 12.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + ("USI No.:").Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + ("Module No.:").Length, 2))
        Else
            ' On failure the position fields are left unset and loading still continues.
            ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [TS1MU1 Port A].", ShowMessage.ShowMsgImage.Critical)
        End If

        Me.Text = Me.Name

        'Also give at startup the correct system time (new 1.9.12.3)
        Me.chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)

        'Add the configuration to the parameters
        Me.chk_AddConfigurationToParameters.Checked = True

        'Initialization at module creation
        '=================================
        '=================================
        'At power_config start necessary to assign global values to DAC offset/Gain tables
        'If there are modules which are not configured in this XML file than take the defauld offset&gain (ADC, DAC, calibrated)
        Call mod_Functions_InitDACOffsetGainSettings(Me)

        'First empty all entries!!
        Call Me.EnterAllCommonMultiplexerItems()
        Call Me.InitInterlockListControl()

        'Now initialize all controls if necessary
        Call InitAllControls()

        'Need to be execute because only the name change inits the control
        Call Me.tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' Handlers are attached only after every control has been initialized.
        Call AddHandlers()

        'Be sure that the ADC/DUC monitoring timer is running
        Me.Timer100ms.Enabled = True

    End Sub

    Private Sub AddHandlers()

        Call mod_Functions_AddCommonHandlers(Me, Me._handler)

    End Sub

    Private Sub RemoveHandlers()

        Call mod_Functions_RemoveCommonHandlers(Me, Me._handler)

    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Stays False during Load and becomes True once the form is first displayed.
        bFormCompletelyLoaded = True 'This form is completely loaded

    End Sub


    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        Select Case e.CloseReason
            ' These reasons do nothing here, so the close goes ahead unchanged.
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' The flag is a one-shot request: it is reset below, so every real close must set
                ' it again first.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling and minimizing keeps this instance and its handlers alive for the
                    ' next time it is shown.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Handlers are removed only on a real user close; the other close reasons
                    ' leave them attached.
                    Call RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.ApplicationExitCall
            Case CloseReason.WindowsShutDown

        End Select

    End Sub

End Class
End Namespace
