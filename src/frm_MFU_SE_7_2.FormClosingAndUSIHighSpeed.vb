' Handles this MFU configuration form's closing, its USI high-speed tab, two status check boxes
' and the real-time clock button. A user close normally only minimizes the form. A shared flag
' requests a real close, and in that case the event handlers are removed first. The init routine
' selects the high-speed tab, passes this module's USI and module numbers to the user control, and
' loads its two mux entry lists before the first fill of its combo boxes. After that, the combo
' boxes are refilled each time the form is activated or the tab control gets focus.
Imports ACU_Controls
Imports System.ComponentModel.BackgroundWorker
Imports ZedGraph
Imports ZedGraph.ZedGraphControl
Imports ShowMsg
Imports System.Xml.XPath
Imports System.Math

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Global variable"

#End Region

#Region "Form Events"

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing

        ' Only a user close is acted on here. For the other reasons nothing is changed, so the
        ' close goes ahead.
        Select Case e.CloseReason
            Case System.Windows.Forms.CloseReason.ApplicationExitCall
                '  Take action in this case.
            Case System.Windows.Forms.CloseReason.TaskManagerClosing
                ' Take action in this case.
            Case System.Windows.Forms.CloseReason.UserClosing
                ' Unless a real close was requested, cancelling and minimizing keeps the form and
                ' its state alive so it can be restored later.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then

                    ' Say MDI to cancel the close of this window
                    e.Cancel = True

                    ' Minimize it
                    Me.WindowState = FormWindowState.Minimized

                Else

                    ' Detaching the handlers happens only on a real close, before the form goes
                    ' away.
                    RemoveHandlers()

                End If
                ' The flag is reset after both branches. The next user close therefore minimizes
                ' again unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
                Exit Select
            Case System.Windows.Forms.CloseReason.WindowsShutDown
                ' Take action in this case.
        End Select
    End Sub

    Private Sub TabControl_GotFocus_Me_Activated(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs) _
        Handles TabControl.GotFocus, Me.Activated

        ' Runs on every activation and each time the tab control gets focus. It passes False as
        ' the first argument, where the init routine passes True.
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(False, False, Nothing)

    End Sub

#End Region

#Region "User Methods"

    Private Sub USIHighSpeedConfiguration_Init()

        Dim lstItems As New List(Of String)

        ' Looks for the page whose Name matches the high-speed tab. If none matches,
        ' FirstOrDefault yields 0, which selects the first tab.
        TabControl.SelectedIndex = (From x As Integer In Enumerable.Range(0, TabControl.TabPages.Count) _
                                     Where TabControl.TabPages(x).Name.Equals(TabUSIHighSpeedConfiguraton.Name)).FirstOrDefault

        ' The position is passed to the control before its lists are loaded and its boxes filled.
        UserControl_MFUUSIHighSpeedConfiguration.piParentUSINr = strctModulePosition.iUSINr
        UserControl_MFUUSIHighSpeedConfiguration.piParentModuleNr = strctModulePosition.iModuleNr

        ' The thirteen data-to-USI mux entries are added in this order.
        lstItems.Clear()
        lstItems.Add("V5_OnOff & Commands (ON, OFF, RESET...)")
        lstItems.Add("ERL Out & V5_OnOff & Commands")
        lstItems.Add("Adder2 Out & V5_OnOff & Commands")
        lstItems.Add("Controller 1 set value & V5_OnOff & Commands")
        lstItems.Add("Controller 2 set value & V5_OnOff & Commands")
        lstItems.Add("Load switching system & Commands")
        lstItems.Add("Set value A & V5_OnOff & Commands")
        lstItems.Add("Set value B & V5_OnOff & Commands")
        lstItems.Add("ICM Highspeed Return Channel")
        lstItems.Add("Contr.1 Set value deviation[19..6] & Contr.1 act. value [19..6] & Commands")
        lstItems.Add("Slope limiter C1 output [19..6] & Contr. 1 act. value [19..6] & Commands")
        lstItems.Add("ERL Out [19..6] & Contr.1 Set value deviation[19..7] & V5_OnOff & Commands")
        lstItems.Add("Slope limiter C2 output [19..6] & Contr. 2 act. value [19..6] & Commands")
        UserControl_MFUUSIHighSpeedConfiguration.plstDataToUSIMuxInputEntries = lstItems

        ' The same list object is cleared and refilled with the four word-selector entries.
        lstItems.Clear()
        lstItems.Add("20 Bit Data")
        lstItems.Add("Upper 14 Bit Data")
        lstItems.Add("Lower 14 Bit Data")
        lstItems.Add("CurrentComparatorDeviation")
        UserControl_MFUUSIHighSpeedConfiguration.plstUSIWordSelectorMuxInputEntries = lstItems

        ' The first fill happens only after both entry lists have been assigned.
        UserControl_MFUUSIHighSpeedConfiguration.FillUSIToSystemMuxControlComboBoxes(True, False, Nothing)

    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged() _
    Handles chk_EnvironmentLiveView.CheckedChanged

        ' Checked shows light green with the enabled text. Unchecked shows light coral with the
        ' disabled text.
        If chk_EnvironmentLiveView.Checked = True Then

            chk_EnvironmentLiveView.BackColor = cColorLightGreen
            chk_EnvironmentLiveView.Text = "Live View Enabled"

        Else

            chk_EnvironmentLiveView.BackColor = cColorLightCoral
            chk_EnvironmentLiveView.Text = "Live View Disabled"

        End If

    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object,
                                                                ByVal e As System.EventArgs) _
        Handles chk_AddConfigurationToParameters.CheckedChanged

        ' Checked shows light green and unchecked shows light yellow. Either way, the main form is
        ' then told the new state for this USI and module number, so its tool strip item's back
        ' color matches.
        If chk_AddConfigurationToParameters.Checked = True Then

            chk_AddConfigurationToParameters.BackColor = cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add MFU configuration to parameters"

        Else

            chk_AddConfigurationToParameters.BackColor = cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add MFU configuration to parameters"

        End If

        'Tell frm_main, to change its back color as well
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr,
                                                                            strctModulePosition.iModuleNr,
                                                                            chk_AddConfigurationToParameters.Checked)

    End Sub


    Private Sub btn_SetMFUSystemClock_Click(ByVal sender As System.Object,
                                            ByVal e As System.EventArgs) _
    Handles btn_SetMFURealTimeClock.Click

        Dim sText As String
        Dim sCheckBoxText As String
        Dim iImageIndex As ShowMessage.ShowMsgImage
        Dim iButtons As ShowMessage.ShowMsgButtons
        Dim iDefaultButton As ShowMessage.ShowMsgDefaultButton
        Dim sCaptionFont As String
        Dim sCaptionText As String
        Dim iFontSize As Integer

        ' The message box asks a yes/no question, with a warning image, the first button as
        ' default and an 8-point caption font.
        sText = "Would you like to set the MFU real-time clock?"
        sCheckBoxText = ""
        iImageIndex = ShowMessage.ShowMsgImage.Warning
        iButtons = ShowMessage.ShowMsgButtons.YesNo
        iDefaultButton = ShowMessage.ShowMsgDefaultButton.First
        sCaptionText = "Set MFU real time clock"
        sCaptionFont = "Microsoft Sans Serif"
        iFontSize = 8

        ' Only a Yes result sets the clock. Any other result leaves it unchanged.
        Select Case (ShowMessage.ShowMessage.ShowMsg(sText, sCheckBoxText, iImageIndex, iButtons,
                                                     iDefaultButton, sCaptionText,
                                                     sCaptionFont, iFontSize))

            ' has to return dialog result of MessageBox
            Case DialogResult.Yes
                ' Now passes the local date and time taken at the moment of confirmation.
                mod_Functions_SetMFURealTimeClock(Now)

        End Select

    End Sub

#End Region


End Class
End Namespace
