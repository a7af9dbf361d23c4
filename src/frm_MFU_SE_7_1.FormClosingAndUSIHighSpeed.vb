' Manages closing, activation and the USI high-speed tab of this MFU form. When the user closes
' the form it is only minimized, unless a global flag asks for a real close, in which case
' handlers are removed; the flag is cleared after every user close. Each activation, and each time
' the tab control gets focus, the user control's combo boxes are refilled. The init routine gives
' the user control its parent USI and module numbers and its entry lists, and only then fills the
' combo boxes. Two checkboxes restyle themselves, and a button asks for confirmation before
' setting the MFU real-time clock.
Option Compare Binary
Option Explicit On
Option Strict On
Option Infer Off

Imports ShowMessage
Imports ShowMessage.ShowMessage


Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Fields"

#Region "Modulestructure & InstanceNumber"
#End Region

#Region "Controls"
#End Region

#End Region

#Region "Form related"


#Region "Form events"


    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, _
                                          ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is acted on; every other close reason takes no action, so the form
        ' closes normally.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                '******************************************************************************************
                '*** The form is only minimized, unless the global flag says it has to be closed        ***
                '******************************************************************************************
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling keeps the form instance alive, and minimizing keeps it reachable
                    ' so it can be restored later.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Close the form and remove handlers
                    RemoveHandlers()
                End If
                ' Cleared after both branches, so the next user close minimizes again; code that
                ' wants a real close must set the flag again before each close.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select

    End Sub

    ''' <summary>
    ''' Runs on every activation and every focus of the tab control, so the combo boxes are
    ''' refreshed often; the first argument is False here, while the init routine passes True.
    ''' </summary>
    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) Handles Me.Activated, _
                                                                        TabControl.GotFocus

        'Live Comobox refresh
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)

    End Sub


#End Region

#End Region


#Region "Form related Subs"

#Region "USI HighSpeed Configuration"

    Private Sub USIHighSpeedConfiguration_Init()
        Dim lstTemp As List(Of String) = New List(Of String)


        'Select the active TabPage as default
        TabControl.SelectedIndex = (From x In Enumerable.Range(0, TabControl.TabPages.Count) _
                                    Where TabControl.TabPages(x).Name.Equals(TabUSIHighSpeedConfiguraton.Name) _
                                    ).FirstOrDefault()


        ' The parent USI and module numbers are set before the lists and the fill call, so the
        ' user control has the module position when it fills its combo boxes.
        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr


        lstTemp.Clear()
        lstTemp.Add("V5_OnOff & Commands (ON, OFF, RESET...)")
        lstTemp.Add("ERL Out & V5_OnOff & Commands")
        lstTemp.Add("Adder2 Out & V5_OnOff & Commands")
        lstTemp.Add("Controller 1 set value & V5_OnOff & Commands")
        lstTemp.Add("Controller 2 set value & V5_OnOff & Commands")
        lstTemp.Add("Load switching system & Commands")
        lstTemp.Add("Set value A & V5_OnOff & Commands")
        lstTemp.Add("Set value B & V5_OnOff & Commands")
        lstTemp.Add("ICM Highspeed Return Channel")
        lstTemp.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value [19..6] & Commands")
        lstTemp.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value [19..6] & Commands")
        lstTemp.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstTemp.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value [19..6] & Commands")

        ' Thirteen data-to-USI mux entries, handed over in the order they were added.
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstTemp


        lstTemp.Clear()
        lstTemp.Add("20 Bit Data")
        lstTemp.Add("Upper 14 Bit Data")
        lstTemp.Add("Lower 14 Bit Data")
        lstTemp.Add("CurrentComparatorDeviation")

        ' Four word-selector mux entries, handed over in the order they were added.
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstTemp

        'FillComboBoxes
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)

    End Sub
#End Region

#End Region

#Region "Form getter/setter & related"

    Private Sub chk_EnvironmentLiveView_CheckedChanged() Handles chk_EnvironmentLiveView.CheckedChanged

        ' Only the checkbox's colour and text change here: green with "Enabled", or coral with
        ' "Disabled".
        If chk_EnvironmentLiveView.Checked = True Then

            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            chk_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"
        End If
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged

        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"
        End If
        ' Tells the main form the checked state for this USI and module number, so its
        ' direct-access tool strip item can show the choice.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, _
                                                                                     strctModulePosition.iModuleNr, _
                                                                                     chk_AddConfigurationToParameters.Checked)
    End Sub

#End Region

#Region "Dialog"
    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_SetMFURealTimeClock.Click

        Dim strQuestion As String = "Would you like to set the MFU real-time clock?"
        Dim strTitle As String = ""
        Dim iImage As ShowMsgImage = ShowMsgImage.Question
        Dim iButtonsType As ShowMsgButtons = ShowMsgButtons.YesNo
        Dim iDefaultButton As ShowMsgDefaultButton = ShowMsgDefaultButton.ShowMsgButtonNo
        Dim strMsgTitle As String = "Set MFU real time clock"
        Dim strFontName As String = "Microsoft Sans Serif"
        Dim sFontSize As Integer = 8

        ' The default button is No, so the clock is set only on an explicit Yes, and it is set to
        ' the local time at the moment of the answer.
        If ShowMsg(strQuestion, strTitle, iImage, iButtonsType, iDefaultButton, strMsgTitle, strFontName, sFontSize) = System.Windows.Forms.DialogResult.Yes Then mod_Functions_SetMFURealTimeClock(Now)

    End Sub

#End Region

End Class
End Namespace
