' Turns the controller module's hex status reply into colored indicator labels, and handles the
' form's live view and interlock reset actions. DecodeFSP001 reads the string held in
' FriendClass_sFSP001_ModuleStatus and splits it into a leading byte and a following 32-bit word.
' It paints each flag label green when its bit is set and coral when it is clear. It also turns
' two extracted fields into command text and power-supply state text. The module-name box keeps
' the interlock list's name prefix in step with the module position, the live-view checkbox
' switches one fixed group of controller controls on or off together, and the reset button asks
' whether to override values before it clears and rebuilds the interlock list.
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Types
Imports Power_Config_Advanced.mod_Enumerations
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_ParameterEnumeration_Controls

Imports Power_Config_Advanced.mod_ParameterArray_Controls
Imports Power_Config_Advanced.mod_ParamCtrlTools
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_ACUConfig_Functions
Imports Power_Config_Advanced.mod_Globals

Imports MathematischeOperatorenALV2CS
Imports ACU_Controls.ACU_Controls_Globals
Imports ACU_Controls.mod_UserControlTools
Imports ShowMessage
Imports ShowMessage.ShowMessage
Imports System.Reflection


Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form

#Region "Private Methods"




    ''' <summary>
    ''' Decodes the FSP001 Word of the System Controler Module.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DecodeFSP001()

        ' Reads the cached status string and recolors the trip-line, high-speed, status, command
        ' and supply-state labels from it. The string is never changed here. The variable holds
        ' both parts of the string in turn, first the leading two hex characters and then the
        ' eight that follow. The second parse overwrites the first, so the four trip-line checks
        ' must stay ahead of it; moved later, they would read bits of the 32-bit word instead of
        ' the leading byte.
        Dim helplng_VariableToCheck As UInt64


        ' A string shorter than ten characters is not parsed and counts as zero. Every flag label
        ' then turns coral, and the texts read "Controller locked", "Errors", "No Action" and "00
        ' Power On Reset". Mid$ counts from 1, so characters 1 and 2 form this byte; for
        ' "1C80100035" the value is &H1C, which is 28. Characters after the tenth are ignored.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' The "&H" prefix makes CULng read the two characters as hexadecimal, which gives a
            ' value from 0 to 255.
            helplng_VariableToCheck = CULng("&H" & Mid$(FriendClass_sFSP001_ModuleStatus, 1, 2))
        Else
            helplng_VariableToCheck = 0
        End If


        'Status Trip Line
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 2)) Then
            lbl_StatusTripLine1.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine1.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 3)) Then
            lbl_StatusTripLine2.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine2.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 4)) Then
            lbl_StatusTripLine3.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine3.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 5)) Then
            lbl_StatusTripLine4.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine4.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

        ' The same length rule as for the leading byte applies, so a short reply also gives a zero
        ' word, and every check below shows its cleared state.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Characters 3 to 10 are eight hex digits, which give the 32-bit status word; for
            ' "1C80100035" that is &H80100035.
            helplng_VariableToCheck = CULng("&H" & Mid$(FriendClass_sFSP001_ModuleStatus, 3, 8))
        Else
            helplng_VariableToCheck = 0
        End If


        ' Bits 31 to 24 each color one high-speed label. Bits 31 and 30 drive slave labels 6 and
        ' 5, and bits 29 down to 24 drive master labels 6 down to 1.
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 31)) Then
            lbl_USISlaveHighspeedActive_6.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_6.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 30)) Then
            lbl_USISlaveHighspeedActive_5.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_5.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 29)) Then
            lbl_USIMasterHighspeedActive_6.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_6.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 28)) Then
            lbl_USIMasterHighspeedActive_5.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_5.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 27)) Then
            lbl_USIMasterHighspeedActive_4.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_4.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 26)) Then
            lbl_USIMasterHighspeedActive_3.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_3.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 25)) Then
            lbl_USIMasterHighspeedActive_2.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_2.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 24)) Then
            lbl_USIMasterHighspeedActive_1.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_1.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        ' Bit 20 sets the wording as well as the color, so the label text always matches its color
        ' for the enable/lock state.
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 20)) Then
            lbl_ControllerEnable.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_ControllerEnable.Text = "Controller enabled"
        Else
            lbl_ControllerEnable.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_ControllerEnable.Text = "Controller locked"
        End If


        ' Bits 8 and 7 of the word color slave high-speed labels 2 and 1, apart from the block for
        ' bits 31 to 24 above.
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 8)) Then
            lbl_USISlaveHighspeedActive_2.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_2.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 7)) Then
            lbl_USISlaveHighspeedActive_1.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_1.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
        End If


        ' Bits 5 down to 0 here come from the 32-bit word, not the leading byte. They are
        ' independent of the trip-line checks, even though the bit numbers are the same. In every
        ' check from here down, a set bit shows the good state with green, for example "No Errors"
        ' or "No Warnings".
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 5)) Then
            lbl_NoInterlock.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_NoInterlock.Text = "Tripline OK"
        Else
            lbl_NoInterlock.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_NoInterlock.Text = "Tripline tripped"
        End If
        '4  Error
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 4)) Then
            lbl_Errors.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_Errors.Text = "No Errors"
        Else
            lbl_Errors.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_Errors.Text = "Errors"
        End If
        '3  Warning
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 3)) Then
            lbl_Warnings.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_Warnings.Text = "No Warnings"
        Else
            lbl_Warnings.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_Warnings.Text = "Warnings"
        End If
        '2  ModuleReady
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 2)) Then
            lbl_ModuleReady.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_ModuleReady.Text = "Module Ready"
        Else
            lbl_ModuleReady.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_ModuleReady.Text = "Moduled not Ready"
        End If

        '1  CheckSumm OK
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 1)) Then
            lbl_CheckSumm.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_CheckSumm.Text = "Checksumm OK"
        Else
            lbl_CheckSumm.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_CheckSumm.Text = "Chesumm failed"
        End If

        '0  Parameter Loaded
        If (mod_Functions_CheckIfSpecificBitIsSet(helplng_VariableToCheck, 0)) Then
            lbl_Parameter.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_Parameter.Text = "Parameter loaded"
        Else
            lbl_Parameter.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_Parameter.Text = "Parameter not ready"
        End If



        'Command out
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(helplng_VariableToCheck, 12)
            ' The value the helper returns for position 12 picks the command text. Values 0 to 4
            ' have names. Any other value is added to the text as two digits with no space, so 7
            ' reads "Unkown Command07".
            Case 0 '0   no action
                lbl_CommandOut.Text = "No Action"

            Case 1 '1   Command ON
                lbl_CommandOut.Text = "Command ON"

            Case 2 '2   Command OFF
                lbl_CommandOut.Text = "Command OFF"

            Case 3 '3   Command Reset
                lbl_CommandOut.Text = "Command Reset"

            Case 4 '4 Controller Lock
                lbl_CommandOut.Text = "Controller Lock"

            Case Else
                lbl_CommandOut.Text = "Unkown Command" & Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(helplng_VariableToCheck, 12), "00")
        End Select


        ' The value for position 16 picks the supply-state text and a color given as red, green
        ' and blue. States 0, 1, 8, 9 and unknown values are light red, 2 is full red, 3, 6, 10
        ' and 11 are orange, 4 and 5 are light orange, and only 7 is green.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(helplng_VariableToCheck, 16)
            Case 0
                lbl_PowerSupplyStatus.Text = "Power On Reset"
                ' FromArgb with three arguments takes red, green and blue and sets alpha to 255.
                ' The Byte casts only hold each literal within 0 to 255.
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))


            Case 1
                lbl_PowerSupplyStatus.Text = "Wait for Parameters"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))


            Case 2
                lbl_PowerSupplyStatus.Text = "Unit Off"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))

            Case 3
                lbl_PowerSupplyStatus.Text = "Timer 1 Run"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))


            Case 4
                lbl_PowerSupplyStatus.Text = "Start Switch On"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))


            Case 5
                lbl_PowerSupplyStatus.Text = "Switched On"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))


            Case 6
                lbl_PowerSupplyStatus.Text = "Controller locked"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))

            Case 7
                lbl_PowerSupplyStatus.Text = "Controller free"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))


            Case 8
                lbl_PowerSupplyStatus.Text = "Switching Off"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))


            Case 9
                lbl_PowerSupplyStatus.Text = "Controller locked by Softw."
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))

            Case 10
                lbl_PowerSupplyStatus.Text = "Controller extern locked"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))


            Case 11
                lbl_PowerSupplyStatus.Text = "Reset Interlocks"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))

            Case Else
                lbl_PowerSupplyStatus.Text = "Unkown State"
                lbl_PowerSupplyStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        End Select
        ' This runs after the Select, so every branch, including unknown states, gets the state
        ' number as a two-digit prefix. State 7 becomes "07 Controller free", and 12 becomes "12
        ' Unkown State".
        lbl_PowerSupplyStatus.Text = Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(helplng_VariableToCheck, 16), "00") & " " & lbl_PowerSupplyStatus.Text

    End Sub

    ''' <summary>
    ''' Text from module name textbox changed.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Update Interlock preposition name.</remarks>
    Private Sub tbo_ModuleName_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' Runs on each text change, including changes made from code. It builds the interlock name
        ' prefix from the module name, a space, and then the USI and module numbers in hexadecimal
        ' with no padding. For example, the name "Drive" with USI 10 and module 3 gives "Drive
        ' A3". The position numbers are read on each call, so the prefix always reflects the
        ' position current at the time of the edit.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")

    End Sub

    ''' <summary>
    '''  Check Toggle Live view checkbox
    ''' </summary>
    ''' <remarks>Enabled/Disable Live view of all controller Controls.</remarks>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        'Change backColor if checked properly
        If chk_ControllerLiveView.Checked Then
            ' Switches live view for a fixed group of 20 controller controls: the set-value and
            ' actual-value muxes, difference multipliers, PI controllers, adder muxes and adders
            ' of both controllers. A control added to this group must be listed in the enable
            ' branch, the disable branch and the expand calls below. Otherwise it falls out of
            ' step with the checkbox.
            chk_ControllerLiveView.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightGreen

            chk_ControllerLiveView.Text = "Live View Enabled"

            'As in parameterarray which is unknown at this level, put every control and their live view here

            MuxControlController1SetValue.pbLiveViewEnabled = True
            ' The controls come in pairs or groups of four per controller. The disable branch
            ' lists exactly the same members, so unchecking turns off exactly what checking turned
            ' on.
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

        Else
            ' The disable branch sets the same 20 flags to False. It sets the label text last
            ' rather than first, which does not change the end result because nothing in between
            ' reads the text.
            chk_ControllerLiveView.BackColor = Global.Power_Config_Advanced.mod_Constants.ProjectWideConstants.cColorLightCoral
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

            chk_ControllerLiveView.Text = "Live View Disabled"
        End If

        'expand = show value view
        MuxControlController1SetValue.chk_ExpandControl_DoWork()
        ' The expand routine runs for all 20 controls whichever way the box was toggled. The block
        ' starts with the call just above and comes after every flag has been set, so each
        ' control's expand work runs with its new live-view flag already in place.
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

    End Sub



    ''' <summary>
    ''' Asks whether the interlock values should be overridden, then clears and rebuilds the
    ''' interlock list with that choice. Yes passes True and No passes False. Any other result
    ''' returns before anything is cleared, so the current lists stay as they were.
    ''' </summary>
    Private Sub btn_InterlockReset_Click(sender As System.Object, e As System.EventArgs) Handles btn_InterlockReset.Click
        ' Starts as False. Every path that reaches InitInterlockListControl has assigned it
        ' explicitly from the dialog answer.
        Dim pbOverride As Boolean

        Select Case ShowMsg("Override values", ShowMsgButtons.YesNoCancel, "Overide Interlockvalues", ShowMsgImage.Question)
            Case Windows.Forms.DialogResult.Yes

                pbOverride = True

            Case Windows.Forms.DialogResult.No

                pbOverride = False

            ' Covers Cancel and any other dialog result. Leaving here skips both the clearing and
            ' the rebuild, so the list stays exactly as it was.
            Case Else
                Exit Sub

        End Select

        'Show Interlock List Form
        InterlocklistControl.ClearAllLists()


        'Delay befor setting Multiplexer
        mod_Functions_DelayInMilliSeconds(50)

        ' Runs only after the lists were emptied and the pause has passed, so the rebuild starts
        ' from cleared lists and uses the override choice taken from the dialog.
        InitInterlockListControl(pbOverride)

    End Sub

#End Region

End Class
End Namespace
