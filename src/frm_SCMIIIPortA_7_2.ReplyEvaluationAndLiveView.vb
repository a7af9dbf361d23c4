' Drives the status and live-view side of the port form: it turns a hex module status string into
' coloured indicator labels, switches live view on or off for a fixed set of controller, mux and
' adder controls, and rebuilds the interlock list on request. Closing is shared with other code
' through FriendGlobal_bReallyCloseTheFormDontMinimizeIt: a user close only really closes the form
' when that flag is True beforehand, otherwise the form is minimized. DecodeFSP001 reads
' FriendClass_sFSP001_ModuleStatus, which must hold at least ten hex characters to show anything
' but the all-off state. The interlock name prefix is rebuilt whenever the module name text
' changes.
Option Explicit On

Imports ACU_Controls
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants

Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Only a user close is handled; application exit, Task Manager and Windows shutdown fall
    ''' through with no action, so the close goes ahead and RemoveHandlers is not called on those
    ''' paths.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' With the flag False the close is cancelled and the form is minimized, so the
                ' form object and its handlers stay alive for later use.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'Clean up here
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, in both branches, so it acts once;
                ' code that wants a real close must set it to True again before each close.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    ''' <summary>
    ''' Set True here when the Shown event is raised; nothing in this file sets it back to False.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' The status string holds two fields: characters 1-2 are one hex byte for the trip lines, and
    ''' characters 3-10 are a 32-bit hex word for the module flags. If the string is shorter than 10
    ''' characters, both values become 0, so every label turns coral and shows its negative text,
    ''' and both nibble selects take their 0 case. The characters used must be hex digits for CULng
    ''' to convert the "&amp;H" literal.
    ''' </summary>
    Private Sub DecodeFSP001()
        Dim lValue As ULong
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            lValue = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 1, 2))
        Else
            lValue = 0
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 2) = True Then
            lbl_StatusTripLine1.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine1.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 3) = True Then
            lbl_StatusTripLine2.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine2.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 4) = True Then
            lbl_StatusTripLine3.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine3.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 5) = True Then
            lbl_StatusTripLine4.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine4.BackColor = cColorLightCoral
        End If

        ' lValue is reused here for the second field. Characters after the tenth are ignored, and
        ' the earlier byte value is no longer needed because the trip line labels are already set.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            lValue = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 3, 8))
        Else
            lValue = 0
        End If

        ' The top byte of the word, bits 31 down to 24, drives the high-speed indicators: bits 31
        ' and 30 go to slave 6 and 5, bits 29 to 24 go to master 6 down to 1. Slave 1 and 2 are
        ' read further down, from bits 7 and 8.
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 31) = True Then
            lbl_USISlaveHighspeedActive_6.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_6.BackColor = cColorLightCoral
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 30) = True Then
            lbl_USISlaveHighspeedActive_5.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_5.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 29) = True Then
            lbl_USIMasterHighspeedActive_6.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_6.BackColor = cColorLightCoral
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 28) = True Then
            lbl_USIMasterHighspeedActive_5.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_5.BackColor = cColorLightCoral
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 27) = True Then
            lbl_USIMasterHighspeedActive_4.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_4.BackColor = cColorLightCoral
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 26) = True Then
            lbl_USIMasterHighspeedActive_3.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_3.BackColor = cColorLightCoral
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 25) = True Then
            lbl_USIMasterHighspeedActive_2.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_2.BackColor = cColorLightCoral
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 24) = True Then
            lbl_USIMasterHighspeedActive_1.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_1.BackColor = cColorLightCoral
        End If

        ' Bit 20 sets both the colour and the text of the controller enable label, so a clear bit
        ' shows "Controller locked".
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 20) = True Then
            lbl_ControllerEnable.BackColor = cColorLightGreen
            lbl_ControllerEnable.Text = "Controller enabled"
        Else
            lbl_ControllerEnable.BackColor = cColorLightCoral
            lbl_ControllerEnable.Text = "Controller locked"
        End If


        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 8) = True Then
            lbl_USISlaveHighspeedActive_2.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_2.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 7) = True Then
            lbl_USISlaveHighspeedActive_1.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_1.BackColor = cColorLightCoral
        End If


        ' Bits 5 to 0 of the 32-bit word drive the summary labels. They are separate from bits 2-5
        ' of the first byte, even where the bit numbers match.
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 5) = True Then
            lbl_NoInterlock.BackColor = cColorLightGreen
            lbl_NoInterlock.Text = "Tripline OK"
        Else
            lbl_NoInterlock.BackColor = cColorLightCoral
            lbl_NoInterlock.Text = "Tripline tripped"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 4) = True Then
            lbl_Errors.BackColor = cColorLightGreen
            lbl_Errors.Text = "No Errors"
        Else
            lbl_Errors.BackColor = cColorLightCoral
            lbl_Errors.Text = "Errors"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 3) = True Then
            lbl_Warnings.BackColor = cColorLightGreen
            lbl_Warnings.Text = "No Warnings"
        Else
            lbl_Warnings.BackColor = cColorLightCoral
            lbl_Warnings.Text = "Warnings"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 2) = True Then
            lbl_ModuleReady.BackColor = cColorLightGreen
            lbl_ModuleReady.Text = "Module Ready"
        Else
            lbl_ModuleReady.BackColor = cColorLightCoral
            lbl_ModuleReady.Text = "Moduled not Ready"
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 1) = True Then
            lbl_CheckSumm.BackColor = cColorLightGreen
            lbl_CheckSumm.Text = "Checksumm OK"
        Else
            lbl_CheckSumm.BackColor = cColorLightCoral
            lbl_CheckSumm.Text = "Chesumm failed"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lValue, 0) = True Then
            lbl_Parameter.BackColor = cColorLightGreen
            lbl_Parameter.Text = "Parameter loaded"
        Else
            lbl_Parameter.BackColor = cColorLightCoral
            lbl_Parameter.Text = "Parameter not ready"
        End If

        ' The command field is the nibble picked by offset 12 of the word. Codes 0-4 have names;
        ' any other code is shown as a number with two digits after the text and no space, for
        ' example 7 gives "Unkown Command07". The extract is called again in that branch, not kept
        ' in a variable.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 12)
            Case 0
                lbl_CommandOut.Text = "No Action"
            Case 1
                lbl_CommandOut.Text = "Command ON"
            Case 2
                lbl_CommandOut.Text = "Command OFF"
            Case 3
                lbl_CommandOut.Text = "Command Reset"
            Case 4
                lbl_CommandOut.Text = "Controller Lock"
            Case Else
                lbl_CommandOut.Text = "Unkown Command" & Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 12), "00")
        End Select

        ' The power supply state is the nibble picked by offset 16. States 0-11 each set a text
        ' and a colour; larger values fall to Case Else, which uses the same light red as the
        ' reset and waiting states.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 16)
            Case 0 : lbl_PowerSupplyStatus.Text = "Power On Reset" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 1 : lbl_PowerSupplyStatus.Text = "Wait for Parameters" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 2 : lbl_PowerSupplyStatus.Text = "Unit Off" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 0, 0)
            Case 3 : lbl_PowerSupplyStatus.Text = "Timer 1 Run" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case 4 : lbl_PowerSupplyStatus.Text = "Start Switch On" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 192, 128)
            Case 5 : lbl_PowerSupplyStatus.Text = "Switched On" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 192, 128)
            Case 6 : lbl_PowerSupplyStatus.Text = "Controller locked" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case 7 : lbl_PowerSupplyStatus.Text = "Controller free" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(0, 192, 0)
            Case 8 : lbl_PowerSupplyStatus.Text = "Switching Off" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 9 : lbl_PowerSupplyStatus.Text = "Controller locked by Softw." : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 10 : lbl_PowerSupplyStatus.Text = "Controller extern locked" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case 11 : lbl_PowerSupplyStatus.Text = "Reset Interlocks" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case Else : lbl_PowerSupplyStatus.Text = "Unkown State" : lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
        End Select
        ' The state number is added in front after the Select, so every case, including the
        ' unknown one, gets it. For example, state 5 becomes "05 Switched On".
        lbl_PowerSupplyStatus.Text = Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lValue, 16), "00") & " " & lbl_PowerSupplyStatus.Text
    End Sub

    ''' <summary>
    ''' The prefix is the module name, a space, and then the USI and module numbers in hex with no
    ''' padding. For example, name "PS", USI 1 and module 10 give "PS 1A". Any edit to the text
    ''' rebuilds it, and numbers of 16 or more give two hex digits.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' The handler takes no parameters, which VB allows for events. Both branches set
    ''' pbLiveViewEnabled on the same 23 controls. A control added to live view must go into the on
    ''' list, the off list and the chk_ExpandControl_DoWork calls below, or it will drift out of
    ''' step.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"

            MuxControlController1SetValue.pbLiveViewEnabled = True
            MuxControlController1ActualValue.pbLiveViewEnabled = True
            MuxControlController2SetValue.pbLiveViewEnabled = True
            MuxControlController2ActualValue.pbLiveViewEnabled = True
            DifferenceMultiplierController1.pbLiveViewEnabled = True
            DifferenceMultiplierController2.pbLiveViewEnabled = True
            PiController1Control.pbLiveViewEnabled = True
            PiController2Control.pbLiveViewEnabled = True
            MuxControlController1Adder1Mux1.pbLiveViewEnabled = True
            MuxControlController1Adder1Mux2.pbLiveViewEnabled = True
            MuxControlController1Adder2Mux1.pbLiveViewEnabled = True
            MuxControlController1Adder2Mux2.pbLiveViewEnabled = True
            MuxControlController2Adder1Mux1.pbLiveViewEnabled = True
            MuxControlController2Adder1Mux2.pbLiveViewEnabled = True
            MuxControlController2Adder2Mux1.pbLiveViewEnabled = True
            MuxControlController2Adder2Mux2.pbLiveViewEnabled = True
            Adder1Controller1Control.pbLiveViewEnabled = True
            Adder2Controller1Control.pbLiveViewEnabled = True
            Adder1Controller2Control.pbLiveViewEnabled = True
            Adder2Controller2Control.pbLiveViewEnabled = True
            mux_SignCompInput1.pbLiveViewEnabled = True
            mux_SignCompInput2.pbLiveViewEnabled = True
            DeltaMult_SignComp.pbLiveViewEnabled = True
        Else
            ' The off branch sets the colour first and the text last; each branch changes colour
            ' and text together, so the order within a branch does not matter.
            chk_ControllerLiveView.BackColor = cColorLightCoral
            MuxControlController1SetValue.pbLiveViewEnabled = False
            MuxControlController1ActualValue.pbLiveViewEnabled = False
            MuxControlController2SetValue.pbLiveViewEnabled = False
            MuxControlController2ActualValue.pbLiveViewEnabled = False
            DifferenceMultiplierController1.pbLiveViewEnabled = False
            DifferenceMultiplierController2.pbLiveViewEnabled = False
            PiController1Control.pbLiveViewEnabled = False
            PiController2Control.pbLiveViewEnabled = False
            MuxControlController1Adder1Mux1.pbLiveViewEnabled = False
            MuxControlController1Adder1Mux2.pbLiveViewEnabled = False
            MuxControlController1Adder2Mux1.pbLiveViewEnabled = False
            MuxControlController1Adder2Mux2.pbLiveViewEnabled = False
            MuxControlController2Adder1Mux1.pbLiveViewEnabled = False
            MuxControlController2Adder1Mux2.pbLiveViewEnabled = False
            MuxControlController2Adder2Mux1.pbLiveViewEnabled = False
            MuxControlController2Adder2Mux2.pbLiveViewEnabled = False
            Adder1Controller1Control.pbLiveViewEnabled = False
            Adder2Controller1Control.pbLiveViewEnabled = False
            Adder1Controller2Control.pbLiveViewEnabled = False
            Adder2Controller2Control.pbLiveViewEnabled = False
            mux_SignCompInput1.pbLiveViewEnabled = False
            mux_SignCompInput2.pbLiveViewEnabled = False
            DeltaMult_SignComp.pbLiveViewEnabled = False

            chk_ControllerLiveView.Text = "Live View Disabled"
        End If

        ' These calls run after the flag is set, in both the on and off case, so every control is
        ' handed its new pbLiveViewEnabled value when chk_ExpandControl_DoWork is called.
        MuxControlController1SetValue.chk_ExpandControl_DoWork()
        MuxControlController1ActualValue.chk_ExpandControl_DoWork()
        MuxControlController2SetValue.chk_ExpandControl_DoWork()
        MuxControlController2ActualValue.chk_ExpandControl_DoWork()
        DifferenceMultiplierController1.chk_ExpandControl_DoWork()
        DifferenceMultiplierController2.chk_ExpandControl_DoWork()
        PiController1Control.chk_ExpandControl_DoWork()
        PiController2Control.chk_ExpandControl_DoWork()
        MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()
        MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()
        MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()
        MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()
        MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()
        MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()
        MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()
        MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()
        Adder1Controller1Control.chk_ExpandControl_DoWork()
        Adder2Controller1Control.chk_ExpandControl_DoWork()
        Adder1Controller2Control.chk_ExpandControl_DoWork()
        Adder2Controller2Control.chk_ExpandControl_DoWork()
        mux_SignCompInput1.chk_ExpandControl_DoWork()
        mux_SignCompInput2.chk_ExpandControl_DoWork()
        DeltaMult_SignComp.chk_ExpandControl_DoWork()
    End Sub

    ''' <summary>
    ''' The prompt has three outcomes. Yes rebuilds with override, No rebuilds without it, and
    ''' Cancel or closing the dialog leaves the current interlock lists as they are.
    ''' </summary>
    Private Sub btn_InterlockReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_InterlockReset.Click
        Dim bOverride As Boolean

        Select Case ShowMessage.ShowMessage.ShowMsg("Override values", ShowMessage.ShowMsgButtons.YesNoCancel, "Overide Interlockvalues", ShowMessage.ShowMsgImage.Question)
            Case Windows.Forms.DialogResult.Yes : bOverride = True
            Case Windows.Forms.DialogResult.No : bOverride = False
            Case Else
                Exit Sub
        End Select

        ' The lists are cleared first, then there is a 50 ms wait, and only then does
        ' InitInterlockListControl fill them again with the chosen override setting. Keep this
        ' order when changing the reset.
        InterlocklistControl.ClearAllLists()
        mod_Functions_DelayInMilliSeconds(50)
        InitInterlockListControl(bOverride)
    End Sub

End Class
End Namespace
