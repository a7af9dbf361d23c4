' Sets up and runs one module's configuration window. On load it reads the USI and module numbers
' from the form name, applies the live-view settings, initialises the multiplexer, interlock and
' configuration controls, then attaches shared event handlers and starts the 100 ms timer. A user
' close only minimises the window unless a global flag asks for a real close, and in that case the
' shared handlers are detached first. A hex module-status string is turned into green or coral
' indicator labels and readable command and power-supply state texts. The module position read at
' load also feeds the interlock name prefix that is rebuilt whenever the module name changes.
Imports ACU_Controls.ACU_Variables
Imports System.Math
Imports System.Threading
Imports ACU_Controls
Imports ShowMessage
Imports ShowMessage.ShowMessage
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_FormClassVariables

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' The order matters here. The module position is read from the form name first because the
    ''' module-name handler further down builds the interlock prefix from it. The interlock list
    ''' control is also initialised before that prefix is written. Handlers are attached and the
    ''' timer started only at the end, after every control has its initial values.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '### Read FormName ###
        If (Me.Name.Contains("USI No.:")) Then
            ' Takes exactly two characters after the marker and reads them as a decimal number, so
            ' a name containing "USI No.:03" gives 3. Too few characters after the marker, or
            ' non-numeric ones, make Substring or Convert.ToInt32 throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' Reads the module number the same way, two decimal characters, so "Module No.:12"
            ' gives 12. Only the USI marker is checked before this line.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' When the marker is missing, the position fields keep their previous values and
            ' loading carries on.
            ShowMsg("The form name decoding is failed [SCMIII Port A].", ShowMsgImage.Critical)
        End If

        ' The window caption shows the full form name, including the encoded USI and module
        ' numbers.
        Me.Text = Me.Name

        'Set controls default to Live View enabled
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        ' Calling the handler directly applies the checkbox's current state to every
        ' controller-side control and runs each control's expand routine once.
        chk_ControllerLiveView_CheckedChanged()
        chk_AddConfigurationToParameters.Checked = True

        'Init all configuration variables for the MUX-Controls
        Call mod_Functions_InitDACOffsetGainSettings(Me)

        'Add the common connection points
        EnterAllCommonMultiplexerItems()

        'Init InterlockListControl
        InitInterlockListControl()

        'Init all configuration variables for the MUX-Controls
        InitAllControls()

        'Update ModuleName
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)

        'Add handler
        AddHandlers()

        'Switch timer on
        Timer100ms.Enabled = True

    End Sub

    ''' <summary>
    ''' Attaches the common handlers using the form-level _handler field. RemoveHandlers passes the
    ''' same field, so a real close detaches exactly what was attached here.
    ''' </summary>
    Private Sub AddHandlers()
        Call mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        Call mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Only a user close is intercepted. Any other close reason lets the form close without
    ''' detaching the common handlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall

            Case CloseReason.UserClosing
                'Find out if user just try to close the form by the user or really want to close it
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling keeps the form instance alive and only minimises it, so its
                    ' controls keep their current values.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Only a confirmed real close detaches the shared handlers before the form
                    ' goes away.
                    RemoveHandlers()
                End If
                ' The flag is cleared after every user close attempt. It therefore has to be set
                ' again right before each intended real close, or the next close will only
                ' minimise.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.TaskManagerClosing
            Case CloseReason.WindowsShutDown

        End Select

    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load has finished and the form is first displayed. This flag marks the
        ' point from which the initial set-up is complete.
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Expects at least 10 hex characters. The first two form a byte whose bits 2 to 5 drive the
    ''' four trip-line labels, and characters 3 to 10 form a 32-bit status word for all other
    ''' labels. A set bit shows green and a clear bit shows coral.
    ''' </summary>
    Private Sub DecodeFSP001()
        Dim lFSP001 As ULong

        ' A string shorter than 10 characters is treated as all zero. Every flag label then turns
        ' coral and the command reads "No Action". Characters after the tenth are ignored.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Prefixing "&H" makes CULng parse the two characters as hexadecimal. For example,
            ' "3C" gives 0x3C = 00111100 binary, so bits 2 to 5 are set and all four trip lines
            ' show green. A non-hex character makes the conversion throw.
            lFSP001 = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 1, 2))
        Else
            lFSP001 = 0
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 2) = True Then
            lbl_StatusTripLine1.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine1.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 3) = True Then
            lbl_StatusTripLine2.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine2.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 4) = True Then
            lbl_StatusTripLine3.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine3.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 5) = True Then
            lbl_StatusTripLine4.BackColor = cColorLightGreen
        Else
            lbl_StatusTripLine4.BackColor = cColorLightCoral
        End If


        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Eight hex characters fill 32 bits. For example, "80000021" sets bits 31, 5 and 0,
            ' which lights slave high-speed 6, "Tripline OK" and "Parameter loaded" and leaves
            ' every other flag label coral.
            lFSP001 = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 3, 8))
        Else
            lFSP001 = 0
        End If
        ' From here on the bit numbers refer to the 32-bit word. Bits 2 to 5 below are therefore
        ' different signals from the trip-line bits of the first byte.
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 31) = True Then
            lbl_USISlaveHighspeedActive_6.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_6.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 30) = True Then
            lbl_USISlaveHighspeedActive_5.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_5.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 29) = True Then
            lbl_USIMasterHighspeedActive_6.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_6.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 28) = True Then
            lbl_USIMasterHighspeedActive_5.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_5.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 27) = True Then
            lbl_USIMasterHighspeedActive_4.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_4.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 26) = True Then
            lbl_USIMasterHighspeedActive_3.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_3.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 25) = True Then
            lbl_USIMasterHighspeedActive_2.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_2.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 24) = True Then
            lbl_USIMasterHighspeedActive_1.BackColor = cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_1.BackColor = cColorLightCoral
        End If
        ' Bit 20 switches the label text between enabled and locked as well as its colour.
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 20) = True Then
            lbl_ControllerEnable.BackColor = cColorLightGreen
            lbl_ControllerEnable.Text = "Controller enabled"
        Else
            lbl_ControllerEnable.BackColor = cColorLightCoral
            lbl_ControllerEnable.Text = "Controller locked"
        End If

        ' Bits 7 and 8 drive slave high-speed indicators 1 and 2. Slave indicators 5 and 6 come
        ' from bits 30 and 31 above.
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 8) = True Then
            lbl_USISlaveHighspeedActive_2.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_2.BackColor = cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 7) = True Then
            lbl_USISlaveHighspeedActive_1.BackColor = cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_1.BackColor = cColorLightCoral
        End If


        ' Each of bits 0 to 5 sets both the colour and the text of its summary label, so the text
        ' always matches the colour.
        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 5) = True Then
            lbl_NoInterlock.BackColor = cColorLightGreen
            lbl_NoInterlock.Text = "Tripline OK"
        Else
            lbl_NoInterlock.BackColor = cColorLightCoral
            lbl_NoInterlock.Text = "Tripline tripped"
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 4) = True Then
            lbl_Errors.BackColor = cColorLightGreen
            lbl_Errors.Text = "No Errors"
        Else
            lbl_Errors.BackColor = cColorLightCoral
            lbl_Errors.Text = "Errors"
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 3) = True Then
            lbl_Warnings.BackColor = cColorLightGreen
            lbl_Warnings.Text = "No Warnings"
        Else
            lbl_Warnings.BackColor = cColorLightCoral
            lbl_Warnings.Text = "Warnings"
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 2) = True Then
            lbl_ModuleReady.BackColor = cColorLightGreen
            lbl_ModuleReady.Text = "Module Ready"
        Else
            lbl_ModuleReady.BackColor = cColorLightCoral
            lbl_ModuleReady.Text = "Moduled not Ready"
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 1) = True Then
            lbl_CheckSumm.BackColor = cColorLightGreen
            lbl_CheckSumm.Text = "Checksumm OK"
        Else
            lbl_CheckSumm.BackColor = cColorLightCoral
            lbl_CheckSumm.Text = "Chesumm failed"
        End If

        If mod_Functions_CheckIfSpecificBitIsSet(lFSP001, 0) = True Then
            lbl_Parameter.BackColor = cColorLightGreen
            lbl_Parameter.Text = "Parameter loaded"
        Else
            lbl_Parameter.BackColor = cColorLightCoral
            lbl_Parameter.Text = "Parameter not ready"
        End If

        ' The nibble at position 12 is read as a number. Values 0 to 4 have named commands, and
        ' any other value is shown with its two-digit number, so 7 gives "Unkown Command07".
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lFSP001, 12)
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
                lbl_CommandOut.Text = "Unkown Command" & Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lFSP001, 12), "00")
        End Select

        ' The nibble at position 16 selects one of twelve named supply states, 0 to 11, each with
        ' its own background colour. Any other value falls to the unknown-state case.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lFSP001, 16)
            Case 0
                lbl_PowerSupplyStatus.Text = "Power On Reset"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 1
                lbl_PowerSupplyStatus.Text = "Wait for Parameters"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 2
                lbl_PowerSupplyStatus.Text = "Unit Off"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 0, 0)
            Case 3
                lbl_PowerSupplyStatus.Text = "Timer 1 Run"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case 4
                lbl_PowerSupplyStatus.Text = "Start Switch On"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 192, 128)
            Case 5
                lbl_PowerSupplyStatus.Text = "Switched On"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 192, 128)
            Case 6
                lbl_PowerSupplyStatus.Text = "Controller locked"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case 7
                lbl_PowerSupplyStatus.Text = "Controller free"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(0, 192, 0)
            Case 8
                lbl_PowerSupplyStatus.Text = "Switching Off"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 9
                lbl_PowerSupplyStatus.Text = "Controller locked by Softw."
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
            Case 10
                lbl_PowerSupplyStatus.Text = "Controller extern locked"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case 11
                lbl_PowerSupplyStatus.Text = "Reset Interlocks"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 0)
            Case Else
                lbl_PowerSupplyStatus.Text = "Unkown State"
                lbl_PowerSupplyStatus.BackColor = Color.FromArgb(255, 128, 128)
        End Select
        ' The state number is prepended after the Select, so 7 gives "07 Controller free". Every
        ' branch assigns the text afresh, so repeated decoding never stacks prefixes.
        lbl_PowerSupplyStatus.Text = Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lFSP001, 16), "00") & " " & lbl_PowerSupplyStatus.Text

    End Sub

    ''' <summary>
    ''' Runs on every edit of the module name and once from Form_Load. The prefix is the name, a
    ''' space, then the USI and module numbers in unpadded hexadecimal, so name "PS" with USI 3 and
    ''' module 12 gives "PS 3C".
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged

        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")

    End Sub

    ''' <summary>
    ''' Declared without parameters so Form_Load can call it directly. Both branches set the
    ''' live-view flag on the same set of controls, and the closing block runs each control's expand
    ''' routine. A control added here must go into the enabled branch, the disabled branch and the
    ''' closing list.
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
        ' These expand routines run after the flag change, whichever branch was taken.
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
    ''' Resets only after a Yes answer. The lists are cleared and then rebuilt by the same
    ''' InitInterlockListControl used during load, so the defaults are whatever that routine sets
    ''' up.
    ''' </summary>
    Private Sub btn_ResetInterlockSettingsToDdefaultValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ResetInterlockSettingsToDdefaultValues.Click
        Dim bReallyResetTheInterlockList As Boolean
        Dim msgAnswer As DialogResult

        msgAnswer = ShowMsg("Are you sure you want to reset the interlock settings to default values?", ShowMsgButtons.YesNo, "Reset interlock settings to default values", ShowMsgImage.Exclamation)

        If msgAnswer = Windows.Forms.DialogResult.Yes Then
            bReallyResetTheInterlockList = True
        Else
            ' Any answer other than Yes leaves the interlock lists untouched.
            Exit Sub
        End If

        InterlocklistControl.ClearAllLists()
        ' A fixed 50 ms pause separates clearing the lists from rebuilding them.
        mod_Functions_DelayInMilliSeconds(50)
        InitInterlockListControl()

    End Sub

End Class
End Namespace
