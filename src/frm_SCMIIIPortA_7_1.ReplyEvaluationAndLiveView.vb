' Turns a module status reply, held as a hex string, into coloured indicator labels on the form,
' and also handles the live-view checkbox, the module-name box and the interlock reset button. Any
' class can set FriendClass_sFSP001_ModuleStatus, since it is Friend. DecodeFSP001 then reads it
' in two pieces, a leading byte and a 32-bit word, and paints one label per tested bit. It also
' turns two nibbles of the word into text. The live-view handler sets the same pbLiveViewEnabled
' flag on a fixed set of controller controls, then calls chk_ExpandControl_DoWork on each of them.
' The reset button asks Yes/No/Cancel, clears the interlock lists, pauses, and rebuilds them with
' the chosen override flag.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'interne variablen
    'Variabeln die als Friend deklariert sind, koennen aus anderen Klassen verändert werden!

    '################################################################################################################################;
    'FriendClass_sFSP001_ModuleStatus
    Friend FriendClass_sFSP001_ModuleStatus As String



    '################################################################################################################################;
    'Functionname: DecodeFSP001
    '################################################################################################################################;
    Private Sub DecodeFSP001()
        ' Reused for both pieces of the reply, first the leading byte and then the 32-bit word.
        ' Each piece is reparsed, so the second value does not depend on the first.
        Dim lCompareValue As ULong
        ' Len of Nothing is 0 in VB, so a missing or short reply sets both values to 0 and paints
        ' every bit label coral. Characters in the parsed range that are not hex make CULng throw.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Prefixing "&H" makes CULng read the two characters as hexadecimal. For example, "3C"
            ' gives 60, binary 111100, which sets bits 2 to 5 counting from zero, so all four trip
            ' line labels turn green.
            lCompareValue = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 1, 2))
        Else
            lCompareValue = 0
        End If
        'Tripline error
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 2) = True Then
            ' Throughout this method a set bit paints the label green and a clear bit paints it
            ' coral.
            lbl_StatusTripLine1.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine1.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 3) = True Then
            lbl_StatusTripLine2.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine2.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 4) = True Then
            lbl_StatusTripLine3.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine3.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 5) = True Then
            lbl_StatusTripLine4.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine4.BackColor = ProjectWideConstants.cColorLightCoral
        End If

        ' Same length guard as for the byte. Characters 3 to 10 form an eight-digit hex word, so
        ' bit indices 0 to 31 below refer to this word and not to the leading byte.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            lCompareValue = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 3, 8))
        Else
            lCompareValue = 0
        End If
        ' Bits 24 to 31 each drive one highspeed indicator. The bit order runs down from 31 to 24
        ' across slave 6, slave 5, then master 6 to master 1. Bits 6, 9 to 11 and 21 to 23 are not
        ' read by this method.
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 31) = True Then
            lbl_USISlaveHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 30) = True Then
            lbl_USISlaveHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 29) = True Then
            lbl_USIMasterHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 28) = True Then
            lbl_USIMasterHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 27) = True Then
            lbl_USIMasterHighspeedActive_4.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_4.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 26) = True Then
            lbl_USIMasterHighspeedActive_3.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_3.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 25) = True Then
            lbl_USIMasterHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 24) = True Then
            lbl_USIMasterHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        ' Bit 20 changes the label text as well as the colour, so the label always shows one of
        ' its two states.
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 20) = True Then
            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
            lbl_ControllerEnable.Text = "Controller enabled"
        Else
            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
            lbl_ControllerEnable.Text = "Controller locked"
        End If
        ' Slave highspeed indicators 1 and 2 come from bits 7 and 8, low in the word. Slaves 5 and
        ' 6 come from bits 30 and 31.
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 8) = True Then
            lbl_USISlaveHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 7) = True Then
            lbl_USISlaveHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightCoral
        End If
        ' Bits 0 to 5 of the word each set both colour and text. Bits 2 to 5 here are the word's
        ' bits, even though the trip line labels above test the same indices on the leading byte.
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 5) = True Then
            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
            lbl_NoInterlock.Text = "Tripline OK"
        Else
            lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
            lbl_NoInterlock.Text = "Tripline tripped"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 4) = True Then
            lbl_Errors.BackColor = ProjectWideConstants.cColorLightGreen
            lbl_Errors.Text = "No Errors"
        Else
            lbl_Errors.BackColor = ProjectWideConstants.cColorLightCoral
            lbl_Errors.Text = "Errors"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 3) = True Then
            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen
            lbl_Warnings.Text = "No Warnings"
        Else
            lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral
            lbl_Warnings.Text = "Warnings"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 2) = True Then
            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
            lbl_ModuleReady.Text = "Module Ready"
        Else
            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
            lbl_ModuleReady.Text = "Moduled not Ready"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 1) = True Then
            lbl_CheckSumm.BackColor = ProjectWideConstants.cColorLightGreen
            lbl_CheckSumm.Text = "Checksumm OK"
        Else
            lbl_CheckSumm.BackColor = ProjectWideConstants.cColorLightCoral
            lbl_CheckSumm.Text = "Chesumm failed"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lCompareValue, 0) = True Then
            lbl_Parameter.BackColor = ProjectWideConstants.cColorLightGreen
            lbl_Parameter.Text = "Parameter loaded"
        Else
            lbl_Parameter.BackColor = ProjectWideConstants.cColorLightCoral
            lbl_Parameter.Text = "Parameter not ready"
        End If
        ' The nibble at 12 is decoded as a command code. Codes 0 to 4 are named. Any other value
        ' is appended in two digits with no separator, so 7 shows as "Unkown Command07".
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lCompareValue, 12)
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
                lbl_CommandOut.Text = "Unkown Command" & Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lCompareValue, 12), "00")
        End Select

        ' The nibble at 16 is the supply state, and codes 0 to 11 each get a text and a colour.
        ' Values 12 to 15 fall to Case Else. Only state 7 gets a green colour; the others use red
        ' and orange shades.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lCompareValue, 16)
            Case 0
                lbl_PowerSupplyStatus.Text = "Power On Reset"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            Case 1
                lbl_PowerSupplyStatus.Text = "Wait for Parameters"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            Case 2
                lbl_PowerSupplyStatus.Text = "Unit Off"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 0, 0)
            Case 3
                lbl_PowerSupplyStatus.Text = "Timer 1 Run"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
            Case 4
                lbl_PowerSupplyStatus.Text = "Start Switch On"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
            Case 5
                lbl_PowerSupplyStatus.Text = "Switched On"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
            Case 6
                lbl_PowerSupplyStatus.Text = "Controller locked"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
            Case 7
                lbl_PowerSupplyStatus.Text = "Controller free"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(0, 192, 0)
            Case 8
                lbl_PowerSupplyStatus.Text = "Switching Off"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            Case 9
                lbl_PowerSupplyStatus.Text = "Controller locked by Softw."
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            Case 10
                lbl_PowerSupplyStatus.Text = "Controller extern locked"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
            Case 11
                lbl_PowerSupplyStatus.Text = "Reset Interlocks"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
            Case Else
                lbl_PowerSupplyStatus.Text = "Unkown State"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        End Select
        ' Must run after the Select Case, because it prefixes the label text just set with the
        ' two-digit state number. State 7 shows as "07 Controller free".
        lbl_PowerSupplyStatus.Text = Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lCompareValue, 16), "00") & " " & lbl_PowerSupplyStatus.Text
    End Sub

    ''' <summary>
    ''' The interlock name prefix is the module name, a space, then the USI number and module number
    ''' in hex with no padding. For example, name "PS", USI 10 and module 3 give "PS A3". It is
    ''' rebuilt on every keystroke.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Every controller block appears three times, in the enable list, the disable list and the
    ''' refresh list. A new block must be added to all three.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        If chk_ControllerLiveView.Checked = True Then
            ' The checkbox's colour and text show the live-view state. The same flag value then
            ' goes to every listed control.
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            Me.MuxControlController1SetValue.pbLiveViewEnabled = True
            Me.MuxControlController1ActualValue.pbLiveViewEnabled = True

            Me.MuxControlController2SetValue.pbLiveViewEnabled = True
            Me.MuxControlController2ActualValue.pbLiveViewEnabled = True

            Me.DifferenceMultiplierController1.pbLiveViewEnabled = True
            Me.DifferenceMultiplierController2.pbLiveViewEnabled = True

            Me.PiController1Control.pbLiveViewEnabled = True
            Me.PiController2Control.pbLiveViewEnabled = True

            Me.MuxControlController1Adder1Mux1.pbLiveViewEnabled = True
            Me.MuxControlController1Adder1Mux2.pbLiveViewEnabled = True
            Me.MuxControlController1Adder2Mux1.pbLiveViewEnabled = True
            Me.MuxControlController1Adder2Mux2.pbLiveViewEnabled = True

            Me.MuxControlController2Adder1Mux1.pbLiveViewEnabled = True
            Me.MuxControlController2Adder1Mux2.pbLiveViewEnabled = True
            Me.MuxControlController2Adder2Mux1.pbLiveViewEnabled = True
            Me.MuxControlController2Adder2Mux2.pbLiveViewEnabled = True

            Me.Adder1Controller1Control.pbLiveViewEnabled = True
            Me.Adder2Controller1Control.pbLiveViewEnabled = True

            Me.Adder1Controller2Control.pbLiveViewEnabled = True
            Me.Adder2Controller2Control.pbLiveViewEnabled = True

            Me.mux_SignCompInput1.pbLiveViewEnabled = True
            Me.mux_SignCompInput2.pbLiveViewEnabled = True
            Me.DeltaMult_SignComp.pbLiveViewEnabled = True
        Else
            ' Mirror of the enabled branch. Each control set True above must be set False here, or
            ' it keeps showing live values after live view is turned off.
            chk_ControllerLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            Me.MuxControlController1SetValue.pbLiveViewEnabled = False
            Me.MuxControlController1ActualValue.pbLiveViewEnabled = False

            Me.MuxControlController2SetValue.pbLiveViewEnabled = False
            Me.MuxControlController2ActualValue.pbLiveViewEnabled = False

            Me.DifferenceMultiplierController1.pbLiveViewEnabled = False
            Me.DifferenceMultiplierController2.pbLiveViewEnabled = False

            Me.PiController1Control.pbLiveViewEnabled = False
            Me.PiController2Control.pbLiveViewEnabled = False

            Me.MuxControlController1Adder1Mux1.pbLiveViewEnabled = False
            Me.MuxControlController1Adder1Mux2.pbLiveViewEnabled = False
            Me.MuxControlController1Adder2Mux1.pbLiveViewEnabled = False
            Me.MuxControlController1Adder2Mux2.pbLiveViewEnabled = False

            Me.MuxControlController2Adder1Mux1.pbLiveViewEnabled = False
            Me.MuxControlController2Adder1Mux2.pbLiveViewEnabled = False
            Me.MuxControlController2Adder2Mux1.pbLiveViewEnabled = False
            Me.MuxControlController2Adder2Mux2.pbLiveViewEnabled = False


            Me.Adder1Controller1Control.pbLiveViewEnabled = False
            Me.Adder2Controller1Control.pbLiveViewEnabled = False
            Me.Adder1Controller2Control.pbLiveViewEnabled = False
            Me.Adder2Controller2Control.pbLiveViewEnabled = False

            Me.mux_SignCompInput1.pbLiveViewEnabled = False
            Me.mux_SignCompInput2.pbLiveViewEnabled = False
            Me.DeltaMult_SignComp.pbLiveViewEnabled = False

            chk_ControllerLiveView.Text = "Live View Disabled"
        End If
        ' Runs in both branches, after every flag has been set. Each control's
        ' chk_ExpandControl_DoWork is therefore called only once its pbLiveViewEnabled holds the
        ' new value.
        Me.MuxControlController1SetValue.chk_ExpandControl_DoWork()
        Me.MuxControlController1ActualValue.chk_ExpandControl_DoWork()

        Me.MuxControlController2SetValue.chk_ExpandControl_DoWork()
        Me.MuxControlController2ActualValue.chk_ExpandControl_DoWork()

        Me.DifferenceMultiplierController1.chk_ExpandControl_DoWork()
        Me.DifferenceMultiplierController2.chk_ExpandControl_DoWork()

        Me.PiController1Control.chk_ExpandControl_DoWork()
        Me.PiController2Control.chk_ExpandControl_DoWork()

        Me.MuxControlController1Adder1Mux1.chk_ExpandControl_DoWork()
        Me.MuxControlController1Adder1Mux2.chk_ExpandControl_DoWork()
        Me.MuxControlController1Adder2Mux1.chk_ExpandControl_DoWork()
        Me.MuxControlController1Adder2Mux2.chk_ExpandControl_DoWork()

        Me.MuxControlController2Adder1Mux1.chk_ExpandControl_DoWork()
        Me.MuxControlController2Adder1Mux2.chk_ExpandControl_DoWork()
        Me.MuxControlController2Adder2Mux1.chk_ExpandControl_DoWork()
        Me.MuxControlController2Adder2Mux2.chk_ExpandControl_DoWork()

        Me.Adder1Controller1Control.chk_ExpandControl_DoWork()
        Me.Adder2Controller1Control.chk_ExpandControl_DoWork()
        Me.Adder1Controller2Control.chk_ExpandControl_DoWork()
        Me.Adder2Controller2Control.chk_ExpandControl_DoWork()


        ' The sign compensation controls are handled the same way as the controller blocks in all
        ' three lists.
        Me.mux_SignCompInput1.chk_ExpandControl_DoWork()
        Me.mux_SignCompInput2.chk_ExpandControl_DoWork()
        Me.DeltaMult_SignComp.chk_ExpandControl_DoWork()


    End Sub

    ''' <summary>
    ''' Yes rebuilds with bOverride True and No with False. Cancel or closing the dialog leaves the
    ''' lists untouched, because the method exits before ClearAllLists.
    ''' </summary>
    Private Sub btn_InterlockReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_InterlockReset.Click
        ' Holds the user's choice and is passed on to InitInterlockListControl.
        Dim bOverride As Boolean
        ' The Yes/No/Cancel reply decides whether the rebuild overrides the current interlock
        ' values.
        Dim iReply As DialogResult = ShowMessage.ShowMessage.ShowMsg("Override values", ShowMessage.ShowMsgButtons.YesNoCancel, "Overide Interlockvalues", ShowMessage.ShowMsgImage.Question)

        Select Case iReply
            Case Windows.Forms.DialogResult.Yes
                bOverride = True
            Case Windows.Forms.DialogResult.No
                bOverride = False
            ' Cancel, or any other result, returns here before the lists are touched.
            Case Else
                Exit Sub
        End Select

        ' The lists are emptied first, so InitInterlockListControl fills them again from an empty
        ' state.
        InterlocklistControl.ClearAllLists()
        ' Waits 50 ms between clearing the lists and rebuilding them.
        mod_Functions_DelayInMilliSeconds(50)
        Me.InitInterlockListControl(bOverride)
    End Sub
End Class
End Namespace
