' Presets the controller, mux and highspeed blocks of a module configuration form, builds the
' module's interlock table in InterlocklistControl, and turns that table into hex strings queued
' to the USB send buffer. InitInterlockListControl must fill the list before the write routines
' run. WriteFSP011 and WriteFSP094 read the entries back by bit index, and WriteFSP064 reads the
' bits picked in the main contactor, PSS and external controller lock selectors. Every send uses
' the USI and module numbers in strctModulePosition. The controller live view handler switches
' live view on the controller blocks and then has each block redo its expand layout.
Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ' Modul Name

    Private Sub InitAllControls()
        'Presett Control
        MuxControlSetValue1.pbExpandControlButtonVisible = True
        ' InitAllControls only sets display properties and sends nothing. Every expandable block
        ' starts collapsed, so the first layout uses collapsed heights; chk_ExpandControl_DoWork
        ' later lays each block out again from this flag. Each psControlName is the label that
        ' tells otherwise identical blocks apart.
        MuxControlSetValue1.pbchk_ExpandControl = False
        ' Controller-chain muxes get an expand button and a visible inverted-output checkbox; the
        ' highspeed and ADC muxes further down hide both.
        MuxControlSetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlSetValue1.psControlName = "Setvalue Contr.1"

        MuxControlActualValue1.pbExpandControlButtonVisible = True
        MuxControlActualValue1.pbchk_ExpandControl = False
        MuxControlActualValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlActualValue1.psControlName = "Actualvalue Contr.1"

        ' The PI controllers turn off the static-value output comparator option and hide the
        ' expert mode checkbox, so only the basic settings show.
        PiControllerControl1.psControlName = "PI Controller 1"
        PiControllerControl1.pbStaticValueOutComparatorEnable = False
        PiControllerControl1.pbchk_ExpertMode_Visible = False
        PiControllerControl1.pbchk_ExpandControl = False

        ' The difference multiplier is the only block in this group that gets no psControlName
        ' here, so it keeps the name it already has.
        DifferenceMultiplierControl1.pbchk_ExpandControl = False 'muss dissable sein, da sonst die Hhe bei expand control nicht stimmt


        ' The two adders each take two inputs from the muxes set up next; the mux labels ("Adder 1
        ' In 1" and so on) tie each mux to one adder input.
        AdderControl1.pbchk_ExpandControl = False
        AdderControl1.psControlName = "Adder 1"
        AdderControl2.pbchk_ExpandControl = False
        AdderControl2.psControlName = "Adder 2"


        MuxControlAdder1.pbExpandControlButtonVisible = True
        MuxControlAdder1.pbchk_ExpandControl = False
        MuxControlAdder1.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder1.psControlName = "Adder 1 In 1"

        MuxControlAdder2.pbExpandControlButtonVisible = True
        MuxControlAdder2.pbchk_ExpandControl = False
        MuxControlAdder2.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder2.psControlName = "Adder 1 In 2"

        MuxControlAdder3.pbExpandControlButtonVisible = True
        MuxControlAdder3.pbchk_ExpandControl = False
        MuxControlAdder3.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder3.psControlName = "Adder 2 In 1"

        MuxControlAdder4.pbExpandControlButtonVisible = True
        MuxControlAdder4.pbchk_ExpandControl = False
        MuxControlAdder4.pbInvertedOutputCheckBoxVisible = True
        MuxControlAdder4.psControlName = "Adder 2 In 2"

        ' The limit controller reads its actual value through its own mux. Like the pilot
        ' controller further down, it sets pbExpandControlPossible, which the PI controllers and
        ' adders do not set.
        MuxControlLimitController1.pbExpandControlButtonVisible = True
        MuxControlLimitController1.pbchk_ExpandControl = False
        MuxControlLimitController1.pbInvertedOutputCheckBoxVisible = True
        MuxControlLimitController1.psControlName = "Limit Controller Actual Value"

        LimitControllerControl1.psControlName = "Limit Controller"
        LimitControllerControl1.pbchk_ExpandControl = False
        LimitControllerControl1.pbExpandControlPossible = True

        'PWM Control
        PwmControl_PF.pbchk_ExpandControl = False
        ' The PWM block starts on mode index 0 with the mode selector disabled, so the first mode
        ' entry stays selected.
        PwmControl_PF.psControlName = "PWM Control"
        PwmControl_PF.piModeSelectedIndex = 0
        PwmControl_PF.pbModeEnable = False

        ' The pilot controller has one set value mux and four actual value muxes; controls A to D
        ' carry the labels Actual Value 1 to 4.
        MuxControlPilotControllerSetValue.pbExpandControlButtonVisible = True
        MuxControlPilotControllerSetValue.pbchk_ExpandControl = False
        MuxControlPilotControllerSetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerSetValue.psControlName = "Pilot Controller U Setvalue"

        MuxControlPilotControllerA.pbExpandControlButtonVisible = True
        MuxControlPilotControllerA.pbchk_ExpandControl = False
        MuxControlPilotControllerA.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerA.psControlName = "Pilot Controller Actual Value 1"

        MuxControlPilotControllerB.pbExpandControlButtonVisible = True
        MuxControlPilotControllerB.pbchk_ExpandControl = False
        MuxControlPilotControllerB.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerB.psControlName = "Pilot Controller Actual Value 2"

        MuxControlPilotControllerC.pbExpandControlButtonVisible = True
        MuxControlPilotControllerC.pbchk_ExpandControl = False
        MuxControlPilotControllerC.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerC.psControlName = "Pilot Controller Actual Value 3"

        MuxControlPilotControllerD.pbExpandControlButtonVisible = True
        MuxControlPilotControllerD.pbchk_ExpandControl = False
        MuxControlPilotControllerD.pbInvertedOutputCheckBoxVisible = True
        MuxControlPilotControllerD.psControlName = "Pilot Controller Actual Value 4"

        PilotControllerControl1.psControlName = "Pilot Controller"
        PilotControllerControl1.pbchk_ExpandControl = False
        PilotControllerControl1.pbExpandControlPossible = True

        ' The parallel supply chain repeats controller 1: set value mux, actual value mux and a PI
        ' controller configured the same way as PiControllerControl1.
        MuxControlPESetValue1.pbExpandControlButtonVisible = True
        MuxControlPESetValue1.pbchk_ExpandControl = False
        MuxControlPESetValue1.pbInvertedOutputCheckBoxVisible = True
        MuxControlPESetValue1.psControlName = "Setvalue PS Contr."

        MuxControlPEActualValue2.pbExpandControlButtonVisible = True
        MuxControlPEActualValue2.pbchk_ExpandControl = False
        MuxControlPEActualValue2.pbInvertedOutputCheckBoxVisible = True
        MuxControlPEActualValue2.psControlName = "Actualvalue PS Contr."

        PiControllerControl3.psControlName = "Parallel Supply PI Controller"
        PiControllerControl3.pbStaticValueOutComparatorEnable = False
        PiControllerControl3.pbchk_ExpertMode_Visible = False
        PiControllerControl3.pbchk_ExpandControl = False

        'Setvalue Mux and Actualvalue Mux for controller 5

        MuxControlController5SetValue.pbExpandControlButtonVisible = True
        ' Controller 5 copies the full structure of controller 1: set value and actual value
        ' muxes, PI controller, difference multiplier, and two adders with two input muxes each.
        MuxControlController5SetValue.pbchk_ExpandControl = False
        MuxControlController5SetValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5SetValue.psControlName = "Setvalue Controller 5"

        MuxControlController5ActualValue.pbExpandControlButtonVisible = True
        MuxControlController5ActualValue.pbchk_ExpandControl = False
        MuxControlController5ActualValue.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5ActualValue.psControlName = "Actualvalue Controller 5"

        ' PI Controller 5
        PiControllerControl5.psControlName = "PI Controller 5"
        ' Same three PI settings as PiControllerControl1 and PiControllerControl3, so all three PI
        ' blocks open alike.
        PiControllerControl5.pbStaticValueOutComparatorEnable = False
        PiControllerControl5.pbchk_ExpertMode_Visible = False
        PiControllerControl5.pbchk_ExpandControl = False

        'Difference Multiplier 5
        DifferenceMultiplierController5.pbchk_ExpandControl = False 'muss dissable sein, da sonst die Hhe bei expand control nicht stimmt

        'Adder 1 and Adder 2 of Controller 5
        Adder1Controller5Control.pbchk_ExpandControl = False
        ' The controller 5 adders are labelled with a "Controller 5" prefix so they are not
        ' confused with Adder 1 and Adder 2 of the first chain.
        Adder1Controller5Control.psControlName = "Controller 5 Adder 1"

        Adder2Controller5Control.pbchk_ExpandControl = False
        Adder2Controller5Control.psControlName = "Controller 5 Adder 2"

        '4 Muxes for the Adders at Controller 5
        MuxControlController5Adder1Mux1.pbExpandControlButtonVisible = True
        ' The four adder muxes of controller 5 use the short "Contr.5" prefix, one mux per adder
        ' input, as in the first chain.
        MuxControlController5Adder1Mux1.pbchk_ExpandControl = False
        MuxControlController5Adder1Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder1Mux1.psControlName = "Contr.5 Adder 1 In 1"

        MuxControlController5Adder1Mux2.pbExpandControlButtonVisible = True
        MuxControlController5Adder1Mux2.pbchk_ExpandControl = False
        MuxControlController5Adder1Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder1Mux2.psControlName = "Contr.5 Adder 1 In 2"

        MuxControlController5Adder2Mux1.pbExpandControlButtonVisible = True
        MuxControlController5Adder2Mux1.pbchk_ExpandControl = False
        MuxControlController5Adder2Mux1.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder2Mux1.psControlName = "Contr.5 Adder 2 In 1"

        MuxControlController5Adder2Mux2.pbExpandControlButtonVisible = True
        MuxControlController5Adder2Mux2.pbchk_ExpandControl = False
        MuxControlController5Adder2Mux2.pbInvertedOutputCheckBoxVisible = True
        MuxControlController5Adder2Mux2.psControlName = "Contr.5 Adder 2 In 2"

        'Developer
        MuxControlDAC1.pbInvertedOutputCheckBoxVisible = True
        ' The four DAC muxes change only two settings, inverted output shown and expand button
        ' hidden; their name and expand state are left as they are.
        MuxControlDAC2.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC3.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC4.pbInvertedOutputCheckBoxVisible = True
        MuxControlDAC1.pbExpandControlButtonVisible = False ' nicht ausklappbar
        MuxControlDAC2.pbExpandControlButtonVisible = False ' nicht ausklappbar
        MuxControlDAC3.pbExpandControlButtonVisible = False ' nicht ausklappbar
        MuxControlDAC4.pbExpandControlButtonVisible = False ' nicht ausklappbar

        'Highet Speed Links for One Modul
        HighspeedInputMuxControl1.pbExpandControlButtonVisible = False
        ' Highspeed input muxes hide both the expand button and the inverted-output checkbox, so
        ' each one shows as a plain selector labelled A to D.
        HighspeedInputMuxControl1.pbchk_ExpandControl = False
        HighspeedInputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl1.psControlName = "Highspeed Input A"

        HighspeedInputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl2.pbchk_ExpandControl = False
        HighspeedInputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl2.psControlName = "Highspeed Input B"

        HighspeedInputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl3.pbchk_ExpandControl = False
        HighspeedInputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl3.psControlName = "Highspeed Input C"

        HighspeedInputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedInputMuxControl4.pbchk_ExpandControl = False
        HighspeedInputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedInputMuxControl4.psControlName = "Highspeed Input D"

        HighSpeedReturnChannelPreMuxOut1.pbExpandControlButtonVisible = False
        ' ADC MUX A and B come from the return channel pre-mux controls, while C and D come from
        ' the BtB_ADCSlaveToMasterMuxControl pair further down, so the four ADC labels span two
        ' control families.
        HighSpeedReturnChannelPreMuxOut1.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut1.pbInvertedOutputCheckBoxVisible = False
        HighSpeedReturnChannelPreMuxOut1.psControlName = "ADC MUX A"

        HighSpeedReturnChannelPreMuxOut2.pbExpandControlButtonVisible = False
        HighSpeedReturnChannelPreMuxOut2.pbchk_ExpandControl = False
        HighSpeedReturnChannelPreMuxOut2.pbInvertedOutputCheckBoxVisible = False
        HighSpeedReturnChannelPreMuxOut2.psControlName = "ADC MUX B"

        BtB_ADCSlaveToMasterMuxControl1.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl1.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl1.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCSlaveToMasterMuxControl1.psControlName = "ADC MUX C"

        BtB_ADCSlaveToMasterMuxControl2.pbExpandControlButtonVisible = False
        BtB_ADCSlaveToMasterMuxControl2.pbchk_ExpandControl = False
        BtB_ADCSlaveToMasterMuxControl2.pbInvertedOutputCheckBoxVisible = False
        BtB_ADCSlaveToMasterMuxControl2.psControlName = "ADC MUX D"

        HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        ' The four highspeed output muxes are labelled USI 1, 2, 5 and 6. For controls 3 and 4,
        ' the control number and the USI number in the label differ.
        HighspeedOutputMuxControl1.pbchk_ExpandControl = False
        HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl1.psControlName = "Highspeed Out USI 1"

        HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl2.pbchk_ExpandControl = False
        HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl2.psControlName = "Highspeed Out USI 2"

        HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl3.pbchk_ExpandControl = False
        HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl3.psControlName = "Highspeed Out USI 5"

        HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl4.pbchk_ExpandControl = False
        HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl4.psControlName = "Highspeed Out USI 6"

        'MUX for the Configuration of FireControl
        muxc_STFPTF_FiringSignalsCfg.pbExpandControlButtonVisible = True
        ' The firing signals mux can expand but has no inverted-output checkbox, unlike the
        ' controller-chain muxes.
        muxc_STFPTF_FiringSignalsCfg.pbchk_ExpandControl = False
        muxc_STFPTF_FiringSignalsCfg.pbInvertedOutputCheckBoxVisible = False
        muxc_STFPTF_FiringSignalsCfg.psControlName = "STF/PTF Firing Signals Cfg"
    End Sub

    ''' <summary>
    ''' The prefix is the module name, a space, then the USI number and module number in hex with no
    ''' padding ("X0"). For example, name "PS", USI 10 and module 3 give "PS A3". The prefix is
    ''' rebuilt only when the text changes, so strctModulePosition must already hold the module's
    ''' position by then.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        'Change the Interlock Prefix When Modul Name Changes
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Checked shows light green with the "Add" text; unchecked shows light yellow with the "Do not
    ''' add" text.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add PSMII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add PSMII configuration to parameters"
        End If
        ' The main form then colours its direct-access menu entry for this USI and module pair
        ' from the same checked state, so the menu and this checkbox stay in step.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    ''' <summary>
    ''' The cast on sender means this handler expects a CheckBox. It changes only that checkbox's
    ''' colour and text and leaves every block's live view alone, unlike
    ''' chk_ControllerLiveView_CheckedChanged.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        With CType(sender, System.Windows.Forms.CheckBox)
            If .Checked = True Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
            End If
        End With
    End Sub

#Region "Form-variables"
#End Region

#Region "Form-Methods"

#Region "Save configuration"

    ''' <summary>
    ''' Each entry is built by setting every staging property on InterlocklistControl and then
    ''' calling an Add method, so entries are appended in bit order. Bits 0 to 13 are comparators,
    ''' 14 and 15 unused, 16 to 23 optical, 24 quench, 25 to 28 electrical, 29 and 30 USI highspeed,
    ''' and 31 a disable entry; bits 32 to 37 go only to chosen lists. When OverrideValues is False,
    ''' names and comparator values are not assigned and keep whatever the staging properties hold.
    ''' </summary>
    Private Sub InitInterlockListControl(Optional ByVal OverrideValues As Boolean = True)
        ' In Visual Basic the bound is the upper index, so the new array has
        ' FriendClass_ciNumberOfModuleInterlocks + 1 elements; any earlier struct data is dropped.
        FriendClass_strctInterlockData = New mod_Structs.strct_Interlock(FriendClass_ciNumberOfModuleInterlocks) {}

        ' The counter advances only after each negative comparator, so each pair shares a number:
        ' i=0 gives "Comp Pos01", i=1 "Comp Neg01", i=2 "Comp Pos02", and so on up to i=13 "Comp
        ' Neg07".
        Dim iQpsiInterlockNamenCounter As Integer = 1

        ' All four lock-bit selectors are made visible, and the trip line count set next matches
        ' the four trip line flags each entry carries.
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = True
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.piMaxNumberOfTripLines = 4
        ' The 7.1 list offers a digital filter on every interlock; FSP094 sends the filter settings.
        InterlocklistControl.pbThisModuleHasDigitalFilters = True
        ' Both digital filter flags are set before any entry is added, so every entry is created
        ' with filter support.
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        ' The new interlock model is forced on and its checkbox hidden, so the user cannot switch
        ' models from this form.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' This loop adds exactly 14 entries, bits 0 to 13. Changing its bounds shifts every later
        ' bit number, including the ones WriteFSP011 and WriteFSP064 rely on.
        For i As Integer = 0 To 13
            ' The lowest bit of i picks the sign: even indices become positive comparators and odd
            ' ones negative, giving alternating Pos/Neg entries.
            If (i And 1) = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                If OverrideValues = True Then
                    InterlocklistControl.psInterlockName = "Comp Pos" & Format(iQpsiInterlockNamenCounter, "00")
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                End If
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                If OverrideValues = True Then
                    InterlocklistControl.psInterlockName = "Comp Neg" & Format(iQpsiInterlockNamenCounter, "00")
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                End If
                iQpsiInterlockNamenCounter = iQpsiInterlockNamenCounter + 1
            End If
            ' Comparators use type 1. Unused and disable entries use 0, electrical and highspeed
            ' entries use 2, and optical and quench entries use 3.
            InterlocklistControl.piInterlockType = 1
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Comparators have no hardware disable jumper, so both armed-by-jumper flags stay
            ' False.
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            ' Only the override path zeroes filter R, C, threshold and module ID. Without it, all
            ' 14 comparators are added with the same values the staging properties held before the
            ' call.
            If OverrideValues = True Then
                InterlocklistControl.pdInterlockFilterRValue = 0
                InterlocklistControl.pdInterlockFilterCValue = 0
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
                InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            End If

            ' Comparators start connected to all four trip lines, and the user may change those
            ' connections.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' Comparators leave NotPending and NotMemorized False, while the optical, quench and
            ' electrical entries set both True. The capture flags set True here become zero bits
            ' in the FSP011 masks.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Appends the staged entry to every list at the next index, which is why the order of
            ' the loops fixes the bit numbers.
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bits 14 and 15 are always renamed, whatever OverrideValues says.
        For i As Integer = 14 To 15
            InterlocklistControl.piInterlockType = 0
            ' Using i - 13 numbers them 01 and 02.
            InterlocklistControl.psInterlockName = "Unused " & Format(i - 13, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            ' Not in use, not connectable and not connected to any trip line. Because both capture
            ' flags are False, FSP011 adds these bits to its local-enable and memorize masks.
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' The connection is marked editable even though no trip line is connectable, so the
            ' user has nothing to connect.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Optical interlocks take bits 16 to 23.
        For i As Integer = 16 To 23
            InterlocklistControl.piInterlockType = 3
            If OverrideValues = True Then
                ' Using i - 15 names them "Optical Interlock01" to "Optical Interlock08".
                InterlocklistControl.psInterlockName = "Optical Interlock" & Format(i - 15, "00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If
            InterlocklistControl.pbInterlockBitIsInUse = True
            ' Optical entries have a hardware jumper and start armed on both set and actual value.
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

            ' Unlike the comparators, the filter and threshold fields are zeroed even without
            ' override; only the name depends on OverrideValues.
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            ' NotPending and NotMemorized are True here, the opposite of the comparators, while
            ' capture stays on.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bit 24 is a single quench detection entry, configured like the optical group.
        InterlocklistControl.piInterlockType = 3
        If OverrideValues = True Then
            InterlocklistControl.psInterlockName = "Quench Detection"
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        End If
        ' Hardware jumper present and armed, matching the optical entries.
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = True
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True

        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = True
        InterlocklistControl.pbInterlockConnectedToTripline3 = True
        InterlocklistControl.pbInterlockConnectedToTripline4 = True
        ' Same pending, memorize and capture settings as the optical group.
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.AddNewInterlockToAllLists()

        ' Electrical interlocks take bits 25 to 28.
        For i As Integer = 25 To 28
            InterlocklistControl.piInterlockType = 2
            If OverrideValues = True Then
                ' Using i - 24 numbers them 01 to 04.
                InterlocklistControl.psInterlockName = "Electrical Interlock" & Format(i - 24, "00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = True
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = True
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = True
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = True
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = True
            InterlocklistControl.pbInterlockConnectedToTripline3 = True
            InterlocklistControl.pbInterlockConnectedToTripline4 = True
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bits 29 and 30 are always renamed "USI_Highspeed01" and "USI_Highspeed02", whatever
        ' OverrideValues says.
        For i As Integer = 29 To 30
            InterlocklistControl.piInterlockType = 2
            ' Using i - 28 gives 01 and 02.
            InterlocklistControl.psInterlockName = "USI_Highspeed" & Format(i - 28, "00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            ' Capture is off, so, like bits 14 and 15, they set their bits in the FSP011
            ' local-enable and memorize masks.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            ' Conditional enable is still offered here, though it stays off by default.
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        ' Bit 31 is the last entry added to all lists, so every list holds bits 0 to 31, the 32
        ' entries WriteFSP011 loops over.
        InterlocklistControl.piInterlockType = 0
        ' Format(31, "00") gives "31", so the name is "Disable31".
        InterlocklistControl.psInterlockName = "Disable" & Format(31, "00")
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        ' Not in use, no trip line and connection not editable, so the user cannot wire this bit.
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = False
        InterlocklistControl.pbInterlockNotMemorized = False
        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False
        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.AddNewInterlockToAllLists()

        'Add always failed and always OK to the external controller interlock list 
        'interlock bit 32
        InterlocklistControl.piInterlockType = 0
        ' These entries go only to the external controller lock list, not to all lists, so they get no
        ' trip line connection and no mask bit. Only the name is set here. The other staged fields
        ' still hold the bit 31 values, and the type 0 set above applies to all six entries.
        InterlocklistControl.psInterlockName = "USI Tripline 4"
        ' Each Add call here appends one entry, so the order sets the bit numbers: "USI Tripline
        ' 4" is bit 32 and "USI Tripline 1" is bit 35, in reverse trip line order. Reordering
        ' these calls changes the bit numbers the selector returns to WriteFSP064.
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        'interlock bit 33
        InterlocklistControl.psInterlockName = "USI Tripline 3"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        'interlock bit 34
        InterlocklistControl.psInterlockName = "USI Tripline 2"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        'interlock bit 35
        InterlocklistControl.psInterlockName = "USI Tripline 1"
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()

        'interlock bit 36
        InterlocklistControl.psInterlockName = "Always failed"
        ' "Always failed" is bit 36 and also goes to the main contactor and PSS lists. Along with
        ' "Always OK", these two are the only entries those lists get beyond bits 0 to 31.
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()

        'interlock bit 37
        InterlocklistControl.psInterlockName = "Always OK"
        ' Bit 37, "Always OK", goes to the same three lists as bit 36.
        InterlocklistControl.AddNewInterlockToExternalControllerLockList()
        InterlocklistControl.AddNewInterlockToMainContactorInterlockList()
        InterlocklistControl.AddNewInterlockToPSSList()
    End Sub

    ''' <summary>
    ''' Sends one command with three 2-digit hex fields, in this order: main contactor, PSS, then
    ''' external controller lock. Each selected bit number first goes through
    ''' mod_Functions_CheckSmallerZero. For example, bits 36, 37 and 12 give the fields 24, 25 and
    ''' 0C.
    ''' </summary>
    Private Sub WriteFSP064_InterlockSelectMUX()

        ' The field order on the wire differs from the order the lists were filled; keep it as is
        ' when adding a selector.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", _
                                             mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & _
                                             mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & _
                                             mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))

    End Sub

    ''' <summary>
    ''' Builds three 32-bit masks from entries 0 to 31 and sends them as 8 hex digits each (24
    ''' digits), in this order: conditional enable, memorize, local enable. Taking GenerateBitValue
    ''' as the weight of the index, the default table has capture off on bits 14, 15, 29, 30 and 31,
    ''' which gives E000C000 for both capture masks and 0 for conditional enable.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim llQPulseLocalEnableMaskByte As Long = 0
        Dim llQPulseMemorizeMaskByte As Long = 0
        Dim llConditionallyEnabledMaskByte As Long = 0

        ' The loop is fixed at 32 entries, while WriteFSP094 loops to
        ' FriendClass_ciNumberOfModuleInterlocks - 1.
        For liInterlockCounter As Integer = 0 To 31
            ' Setting the index and then calling ReadInterlockDataFromInterlockList loads that
            ' entry back into the same staging properties used to build it. The two calls must
            ' stay in this order, or the flags of the wrong entry are read.
            InterlocklistControl.piInterlockBitIndex = liInterlockCounter
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            'Prepare interlock bytes for capture, memorize & conditional enable
            llQPulseLocalEnableMaskByte = llQPulseLocalEnableMaskByte + mod_Functions.mod_Functions_GenerateBitValue(liInterlockCounter, Not InterlocklistControl.pbCapturePendingInterlock)
            ' Both capture flags are negated, so a mask bit is set where capture is off.
            ' Conditional enable is used as it stands, so a bit is set where it is on.
            llQPulseMemorizeMaskByte = llQPulseMemorizeMaskByte + mod_Functions.mod_Functions_GenerateBitValue(liInterlockCounter, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            llConditionallyEnabledMaskByte = llConditionallyEnabledMaskByte + mod_Functions.mod_Functions_GenerateBitValue(liInterlockCounter, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next liInterlockCounter

        ' The FSP011_ModuleInterlocksMask bits have different meanings on MPS and LPS modules
        'only MPS modules use all bits. LPS use bit 32 as PSM_EnableTransition bit (second value from right)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                                         mod_Convert.mod_Convert_LongToHexString(llConditionallyEnabledMaskByte, 8) & _
                                         mod_Convert.mod_Convert_LongToHexString(llQPulseMemorizeMaskByte, 8) & _
                                         mod_Convert.mod_Convert_LongToHexString(llQPulseLocalEnableMaskByte, 8))
    End Sub

    ''' <summary>
    ''' Rebuilds the interlock table from the defaults after asking the user whether to override the
    ''' values.
    ''' </summary>
    Private Sub btn_ResetInterlockSettingsToDdefaultValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ResetInterlockSettingsToDdefaultValues.Click
        Dim bOverrideValues As Boolean
        Dim dlgResult As System.Windows.Forms.DialogResult

        ' Yes means rebuild with default names and comparator values; No means rebuild keeping the
        ' staged values.
        dlgResult = ShowMessage.ShowMessage.ShowMsg("Override values", "", ShowMessage.ShowMsgImage.mbQuestion, ShowMessage.ShowMsgButtons.mbYesNo, ShowMessage.ShowMsgDefaultButton.mbDefaultButton1, "Overide Interlockvalues", "Microsoft Sans Serif", 8)
        If dlgResult = Windows.Forms.DialogResult.Yes Then
            bOverrideValues = True
        ElseIf dlgResult = Windows.Forms.DialogResult.No Then
            bOverrideValues = False
        Else
            ' Any other dialog result leaves the lists as they are, because the method returns
            ' before clearing them.
            Exit Sub
        End If

        ' The lists must be emptied first, because InitInterlockListControl only appends and would
        ' otherwise add a second set of bits after the first.
        InterlocklistControl.ClearAllLists()
        mod_Functions.mod_Functions_DelayInMilliSeconds(50)

        ' Rebuilding also replaces FriendClass_strctInterlockData with a new array.
        InitInterlockListControl(bOverrideValues)

    End Sub

    ''' <summary>
    ''' Queues the three interlock commands in a fixed order: masks, then filter settings, then the
    ''' select mux. All three read the current list, so any edits made in it are sent.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        ' Each call reads the list afresh, so edits made between two clicks are picked up.
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP094_DigitalFilterSettings()
        WriteFSP064_InterlockSelectMUX()
    End Sub

    ''' <summary>
    ''' One bit per interlock 0 to 31, set where the interlock's digital filter is off, sent as 10
    ''' hex digits like the other 7.1 interlock lists, then the filter delay of cbo_DigFilterDelay
    ''' as 4 hex digits (index n above 0 gives 10^(n-1)).
    ''' </summary>
    Private Sub WriteFSP094_DigitalFilterSettings()
        Dim lDigFilterConfig As Long = 0
        Dim lDigFilterDelay As Long = 0

        ' The loop bound uses the same constant that sizes FriendClass_strctInterlockData. The
        ' filter bit for each index is set when that interlock's digital filter is off.
        For i As Integer = 0 To FriendClass_ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = i
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            lDigFilterConfig = lDigFilterConfig + mod_Functions.mod_Functions_GenerateBitValue(i, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
        Next

        ' SelectedIndex maps to a delay: 0 gives 0, 1 gives 1, 2 gives 10, 3 gives 100, 4 gives
        ' 1000. With nothing selected, -1 falls into Case Else, so 10 ^ -2 = 0.01 and CLng gives
        ' 0.
        Select Case cbo_DigFilterDelay.SelectedIndex
            Case 0
                lDigFilterDelay = 0
            Case Else
                ' Four hex digits hold at most 65535, so index 5 (10000) is the largest value that
                ' fits the field.
                lDigFilterDelay = CLng(10 ^ (cbo_DigFilterDelay.SelectedIndex - 1))
        End Select

        ' The command name is FSP107_InputFilterDelay, and its payload is 14 hex digits: 10 for
        ' the filter bits followed by 4 for the delay.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_InputFilterDelay", mod_Convert.mod_Convert_LongToHexString(lDigFilterConfig, 10) & mod_Convert.mod_Convert_LongToHexString(lDigFilterDelay, 4))
    End Sub

#End Region

#Region "Controller"

    ''' <summary>
    ''' The Leave handler runs first so the text is range-checked and reformatted before conversion.
    ''' Its limits of 11 and -11 match those passed to the hex conversion. Nothing is fine as the
    ''' event argument because the handler never reads it.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same steps as set value A, sent with FSP031_SetValue_B.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same steps as set value A, sent with FSP032_SetValue_C.
    ''' </summary>
    Private Sub btn_SendSetValueC_Click() Handles btn_SendSetValueC.Click
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueC.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Same steps as set value A, sent with FSP033_SetValue_D.
    ''' </summary>
    Private Sub btn_SendSetValueD_Click() Handles btn_SendSetValueD.Click
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueD.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' One handler serves all four set value textboxes and uses sender to tell which one left
    ''' focus.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave, tbo_SetValueC.Leave, tbo_SetValueD.Leave
        Dim textbox_Current As System.Windows.Forms.TextBox
        textbox_Current = sender
        ' Drops the first four characters of the control name, so "tbo_SetValueA" (13 characters)
        ' keeps the rightmost 9 and gives "SetValueA", which is used in the message text.
        Dim s_CurrentName As String = Microsoft.VisualBasic.Right(textbox_Current.Name, Len(textbox_Current.Name) - 4)
        ' Leave events fired before bFormCompletelyLoaded is True leave the text untouched. This
        ' also applies when a send button calls the handler during loading.
        If bFormCompletelyLoaded = True Then
            ' Checks the text against 11 and -11 with unit "V" and format "0.00", and writes the
            ' result back into the textbox.
            textbox_Current.Text = mod_Strings.mod_Strings_CheckAndFormatValue(textbox_Current.Text, 11, -11, "The """ & s_CurrentName & """" & " must not", "V", "0.00", s_CurrentName, False)
        End If
    End Sub

#End Region

#Region "Diagnostics + Service"

#End Region

#Region "LiveView a,b,c,d and e"

    ''' <summary>
    ''' Friend, so other parts of the program can trigger the same full parameter send as this
    ''' button.
    ''' </summary>
    Friend Sub btn_WriteConfigurationIntoModuleRAM_Click() Handles btn_WriteConfigurationIntoModuleRAM.Click
        Me.SendModuleParameters(False)
    End Sub

    ''' <summary>
    ''' Both branches touch the same blocks: the two controller chains, the pilot controller, the
    ''' parallel supply chain, the limit controller and controller 5. The DAC, highspeed and PWM
    ''' blocks are not touched. A block added here must go into the enable list, the disable list
    ''' and the DoWork list below.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged() Handles chk_ControllerLiveView.CheckedChanged
        ' When checked, the checkbox turns light green and reads "Live View Enabled", and every
        ' listed block gets live view switched on.
        If chk_ControllerLiveView.Checked = True Then
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_ControllerLiveView.Text = "Live View Enabled"
            MuxControlSetValue1.pbLiveViewEnabled = True
            MuxControlActualValue1.pbLiveViewEnabled = True

            MuxControlPilotControllerSetValue.pbLiveViewEnabled = True
            MuxControlPilotControllerA.pbLiveViewEnabled = True
            MuxControlPilotControllerB.pbLiveViewEnabled = True
            MuxControlPilotControllerC.pbLiveViewEnabled = True
            MuxControlPilotControllerD.pbLiveViewEnabled = True

            MuxControlPESetValue1.pbLiveViewEnabled = True
            MuxControlPEActualValue2.pbLiveViewEnabled = True
            DifferenceMultiplierControl1.pbLiveViewEnabled = True
            ' DifferenceMultiplierControl3 is switched here, though InitAllControls sets nothing
            ' on it.
            DifferenceMultiplierControl3.pbLiveViewEnabled = True
            PiControllerControl1.pbLiveViewEnabled = True
            PiControllerControl3.pbLiveViewEnabled = True

            MuxControlAdder1.pbLiveViewEnabled = True
            MuxControlAdder2.pbLiveViewEnabled = True
            AdderControl1.pbLiveViewEnabled = True
            MuxControlAdder3.pbLiveViewEnabled = True
            MuxControlAdder4.pbLiveViewEnabled = True
            AdderControl2.pbLiveViewEnabled = True

            PilotControllerControl1.pbLiveViewEnabled = True

            MuxControlLimitController1.pbLiveViewEnabled = True
            LimitControllerControl1.pbLiveViewEnabled = True

            MuxControlController5SetValue.pbLiveViewEnabled = True
            MuxControlController5ActualValue.pbLiveViewEnabled = True
            DifferenceMultiplierController5.pbLiveViewEnabled = True
            PiControllerControl5.pbLiveViewEnabled = True
            MuxControlController5Adder1Mux1.pbLiveViewEnabled = True
            MuxControlController5Adder1Mux2.pbLiveViewEnabled = True
            MuxControlController5Adder2Mux1.pbLiveViewEnabled = True
            MuxControlController5Adder2Mux2.pbLiveViewEnabled = True
            Adder1Controller5Control.pbLiveViewEnabled = True
            Adder2Controller5Control.pbLiveViewEnabled = True
        Else
            ' Unchecked turns light coral; the text is set only after all blocks are switched off,
            ' which has no effect on the result.
            chk_ControllerLiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            MuxControlSetValue1.pbLiveViewEnabled = False
            MuxControlActualValue1.pbLiveViewEnabled = False

            MuxControlPilotControllerSetValue.pbLiveViewEnabled = False
            MuxControlPilotControllerA.pbLiveViewEnabled = False
            MuxControlPilotControllerB.pbLiveViewEnabled = False
            MuxControlPilotControllerC.pbLiveViewEnabled = False
            MuxControlPilotControllerD.pbLiveViewEnabled = False

            MuxControlPESetValue1.pbLiveViewEnabled = False
            MuxControlPEActualValue2.pbLiveViewEnabled = False
            DifferenceMultiplierControl1.pbLiveViewEnabled = False
            DifferenceMultiplierControl3.pbLiveViewEnabled = False
            PiControllerControl1.pbLiveViewEnabled = False
            PiControllerControl3.pbLiveViewEnabled = False

            MuxControlAdder1.pbLiveViewEnabled = False
            MuxControlAdder2.pbLiveViewEnabled = False
            AdderControl1.pbLiveViewEnabled = False
            MuxControlAdder3.pbLiveViewEnabled = False
            MuxControlAdder4.pbLiveViewEnabled = False
            AdderControl2.pbLiveViewEnabled = False

            PilotControllerControl1.pbLiveViewEnabled = False

            MuxControlLimitController1.pbLiveViewEnabled = False
            LimitControllerControl1.pbLiveViewEnabled = False

            MuxControlController5SetValue.pbLiveViewEnabled = False
            MuxControlController5ActualValue.pbLiveViewEnabled = False
            DifferenceMultiplierController5.pbLiveViewEnabled = False
            PiControllerControl5.pbLiveViewEnabled = False
            MuxControlController5Adder1Mux1.pbLiveViewEnabled = False
            MuxControlController5Adder1Mux2.pbLiveViewEnabled = False
            MuxControlController5Adder2Mux1.pbLiveViewEnabled = False
            MuxControlController5Adder2Mux2.pbLiveViewEnabled = False
            Adder1Controller5Control.pbLiveViewEnabled = False
            Adder2Controller5Control.pbLiveViewEnabled = False

            chk_ControllerLiveView.Text = "Live View Disabled"
        End If

        ' DoWork runs in both branches so each block lays itself out again for its new live view
        ' state and current expand flag.
        MuxControlSetValue1.chk_ExpandControl_DoWork()
        MuxControlActualValue1.chk_ExpandControl_DoWork()

        MuxControlPilotControllerSetValue.chk_ExpandControl_DoWork()
        MuxControlPilotControllerA.chk_ExpandControl_DoWork()
        MuxControlPilotControllerB.chk_ExpandControl_DoWork()
        MuxControlPilotControllerC.chk_ExpandControl_DoWork()
        MuxControlPilotControllerD.chk_ExpandControl_DoWork()

        MuxControlPESetValue1.chk_ExpandControl_DoWork()
        MuxControlPEActualValue2.chk_ExpandControl_DoWork()
        DifferenceMultiplierControl1.chk_ExpandControl_DoWork()
        DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
        PiControllerControl1.chk_ExpandControl_DoWork()
        PiControllerControl3.chk_ExpandControl_DoWork()

        MuxControlAdder1.chk_ExpandControl_DoWork()
        MuxControlAdder2.chk_ExpandControl_DoWork()
        AdderControl1.chk_ExpandControl_DoWork()
        MuxControlAdder3.chk_ExpandControl_DoWork()
        MuxControlAdder4.chk_ExpandControl_DoWork()
        AdderControl2.chk_ExpandControl_DoWork()

        PilotControllerControl1.chk_ExpandControl_DoWork()
        MuxControlLimitController1.chk_ExpandControl_DoWork()
        LimitControllerControl1.chk_ExpandControl_DoWork()

        MuxControlController5SetValue.chk_ExpandControl_DoWork()
        MuxControlController5ActualValue.chk_ExpandControl_DoWork()
        DifferenceMultiplierController5.chk_ExpandControl_DoWork()
        PiControllerControl5.chk_ExpandControl_DoWork()
        MuxControlController5Adder1Mux1.chk_ExpandControl_DoWork()
        MuxControlController5Adder1Mux2.chk_ExpandControl_DoWork()
        MuxControlController5Adder2Mux1.chk_ExpandControl_DoWork()
        MuxControlController5Adder2Mux2.chk_ExpandControl_DoWork()
        Adder1Controller5Control.chk_ExpandControl_DoWork()
        Adder2Controller5Control.chk_ExpandControl_DoWork()
    End Sub

#End Region

#End Region

End Class
End Namespace
