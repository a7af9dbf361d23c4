' Drives the configuration tabs of the resonance sextupole module form. It styles the live-view
' and add-configuration check boxes and blanks readings when a live view is switched off. It fills
' the interlock list control with the module's fixed interlock catalog and seeds the two
' high-speed return channel multiplexer controls. It turns the user's choices in those controls
' into write requests. Each write goes through mod_Events_WriteIntoUSBSendBuffer as a "WR"
' USICommunication addressed by strctModulePosition's USI number and module number. The values
' written are read from the controls that the init routines fill, so those routines must run
' before the matching write buttons are used.
Imports ACU_Controls
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants

Namespace Power_Config_Advanced
Partial Class frm_ResonanceSextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Form Control Management"
    ''' <summary>
    ''' Keeps the check box's own color and caption in line with its state: light green with the
    ''' positive caption when checked, light yellow with the negative caption when unchecked.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add configuration to parameters"
        End If
        ' Passes this module's USI number, module number and the new state to the main form, which
        ' recolors its direct-access menu entry for this module. Without this call the menu entry
        ' and the check box could show different states.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Shared handler for five live-view check boxes. Each branch is chosen by comparing chk.Name
    ''' with a string literal, so renaming a check box in the designer makes its branch stop
    ''' matching without any error. Checking a box only restyles it; unchecking also replaces the
    ''' values that box governs with the "- - -" placeholder.
    ''' </summary>
    Private Sub chk_EnvironmentDataLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_ActualValues_LiveView.CheckedChanged, chk_Actual_SetValues_LiveView.CheckedChanged, chk_FSP053_Temperatures_LiveView.CheckedChanged, chk_FSP070_WaterFlowMeasurement_LiveView.CheckedChanged
        ' The cast assumes the handler is wired only to CheckBox events; any other sender type
        ' throws InvalidCastException here.
        Dim chk As CheckBox = CType(sender, CheckBox)
        ' Green with "Live View Enabled" when on, light coral with "Live View Disabled" when off;
        ' the power stage handler below uses the same rule.
        If chk.Checked Then
            chk.BackColor = cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        ' Environment branch: blanks the three status fields, the USI highspeed, interlock and
        ' warning summaries, and the module serial number. It repaints the six status labels in
        ' neutral gray so no earlier status coloring stays visible. Example: after unchecking
        ' chk_EnvironmentLiveView, lbl_Interlocks shows "- - -" on gray.
        If (chk.Name = "chk_EnvironmentLiveView") And (chk.Checked = False) Then
            'Environment
            'StatusFields
            lbl_PowerStagePWMisInLimit.Text = "- - -"
            lbl_FanUnitIndicatesWarning.Text = "- - -"
            lbl_WaterFlowMeasurementBelowWarningThreshold.Text = "- - -"
            ' Each FromArgb call uses the same value, 224, for red, green and blue, which gives a
            ' light neutral gray. The inner CType limits the value to a Byte and the outer one
            ' widens it back to Integer for the call.
            lbl_PowerStagePWMisInLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_FanUnitIndicatesWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_WaterFlowMeasurementBelowWarningThreshold.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_USIInHighspeed.Text = "- - -"
            lbl_Interlocks.Text = "- - -"
            lbl_Warnings.Text = "- - -"
            lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_Warnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            'DeviceSettings
            lbl_ModuleSerialNumber.Text = "- - -"
        End If

        ' Clears the four FSP066 to FSP069 measured values: output current, output voltage, DC
        ' link voltage and the summed power stage branch current.
        If (chk.Name = "chk_ActualValues_LiveView") And (chk.Checked = False) Then
            lbl_FSP066_ActualValue_OutputCurrent.Text = "- - -"
            lbl_FSP067_ActualValue_OutputVoltage.Text = "- - -"
            lbl_FSP068_ActualValue_DCLinkVoltage.Text = "- - -"
            lbl_FSP069_ActualValue_SumOfCurrentViaAllPowerStageBranches.Text = "- - -"
        End If

        ' Clears the paired FSP020 actual value and FSP030 set value labels together, so neither
        ' is left showing without the other.
        If (chk.Name = "chk_Actual_SetValues_LiveView") And (chk.Checked = False) Then
            lbl_FSP020_ActualValue_A.Text = "- - -"
            lbl_FSP030_SetValue_A.Text = "- - -"
        End If

        ' Clears the four FSP053 board temperatures: control and measurement boards, master and
        ' slave.
        If (chk.Name = "chk_FSP053_Temperatures_LiveView") And (chk.Checked = False) Then
            lbl_FSP053_TemperatureControlMaster.Text = "- - -"
            lbl_FSP053_TemperatureControlSlave.Text = "- - -"
            lbl_FSP053_TemperatureMeasurementMaster.Text = "- - -"
            lbl_FSP053_TemperatureMeasurementSlave.Text = "- - -"
        End If

        If (chk.Name = "chk_FSP062_OffsetCorrectionGeneral_LiveView") And (chk.Checked = False) Then
            lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent.Text = "- - -"
            lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage.Text = "- - -"
        End If

        If (chk.Name = "chk_FSP063_VoltageDCLinkLowerHalf_LiveView") And (chk.Checked = False) Then
            lbl_FSP063_VoltageDCLinkLowerHalf.Text = "- - -"
        End If

        ' Clears the FSP070 water flow reading.
        If (chk.Name = "chk_FSP070_WaterFlowMeasurement_LiveView") And (chk.Checked = False) Then
            lbl_FSP070_WaterFlowMeasurement.Text = "- - -"
        End If

    End Sub

#End Region

#Region "Implement Interlocks"
    ''' <summary>
    ''' Forwards to InitInterlockListControl, which both fills the interlock list control and draws
    ''' it within that one call.
    ''' </summary>
    Private Sub InterlockConfigurtion_Init()
        InitInterlockListControl()
    End Sub

    ''' <summary>
    ''' Builds the interlock catalog, then passes it row by row to the list control using a staging
    ''' pattern. The control's per-interlock properties are set first, and
    ''' AddNewInterlockToInterlockList then appends a row from those values, so every property must
    ''' be assigned before each Add call. Rows appear in the order of the Add lines below, so
    ''' inserting or removing a line moves every later interlock to a different position in the
    ''' control that the mask generator reads.
    ''' </summary>
    Private Sub InitInterlockListControl()

        ' Hides the four special-bit combo boxes so those roles are not offered for this module.
        ' It also limits the control to one trip line, matching the tripline-1-only settings
        ' applied to every row below.
        InterlocklistControlVII_7_1.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControlVII_7_1.pbcbo_MainContactorInterlockBit_Visible = False
        InterlocklistControlVII_7_1.piMaxNumberOfTripLines = 1

        ' The interlock model check box is hidden and forced to checked, so the user cannot switch
        ' this form to the other model.
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Visible = False
        InterlocklistControlVII_7_1.pbchk_NewInterlockModel_Checked = True

        ' The list below holds 192 entries, indices 0 to 191. Entries named "unused" are kept as
        ' placeholders so that each following entry keeps its position.
        Dim lstInterlocks As New List(Of String)

        lstInterlocks.Add("Fast shut down button (FSD, EPO)")
        lstInterlocks.Add("Doors open")
        lstInterlocks.Add("Earth fault")
        lstInterlocks.Add("AC phase fault ")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Load over temperature")
        lstInterlocks.Add("Load water fault")
        lstInterlocks.Add("AC inrush limiter fault")
        lstInterlocks.Add("Voltage Current Measurement Board Error")
        lstInterlocks.Add("Mains Relay Error")
        lstInterlocks.Add("Pre-charging relay error")
        lstInterlocks.Add("Primary over-current")
        lstInterlocks.Add("Water Flow Error")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Output Over Current")
        lstInterlocks.Add("Dif.btwn.DCCT val.(int. and ACU) ex.thr.")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Output Current Offset Error")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Overvoltage DC Link")
        lstInterlocks.Add("Undervoltage DC Link")
        lstInterlocks.Add("DC Link Symmetry Error")
        lstInterlocks.Add("DC Link Discharge Error")
        lstInterlocks.Add("Output Voltage Offset Error")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Over Temperature Power Stage A1")
        lstInterlocks.Add("Over Temperature Power Stage A2")
        lstInterlocks.Add("Over Temperature Power Stage A3")
        lstInterlocks.Add("Over Temperature Power Stage A4")
        lstInterlocks.Add("Semicon. heat sink over temp. rectifier")
        lstInterlocks.Add("Coils over temperature rectifier")
        lstInterlocks.Add("Coils over temperature output")
        lstInterlocks.Add("Transformer over-temperature")
        lstInterlocks.Add("'Control Master' Over Temperature")
        lstInterlocks.Add("'Control Slave' Over Temperature")
        lstInterlocks.Add("'Measurement Master' Over Temperature")
        lstInterlocks.Add("'Measurement Slave' Over Temperature")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Driver Fault Power Stage A1 A1/A")
        lstInterlocks.Add("Driver Fault Power Stage A1 A1/B")
        lstInterlocks.Add("Driver Fault Power Stage A1 A1/C")
        lstInterlocks.Add("Driver Fault Power Stage A1 A1/D")
        lstInterlocks.Add("Driver Fault Power Stage A1 A2/A")
        lstInterlocks.Add("Driver Fault Power Stage A1 A2/B")
        lstInterlocks.Add("Driver Fault Power Stage A1 A2/C")
        lstInterlocks.Add("Driver Fault Power Stage A1 A2/D")
        lstInterlocks.Add("Driver Fault Power Stage A2 A1/A")
        lstInterlocks.Add("Driver Fault Power Stage A2 A1/B")
        lstInterlocks.Add("Driver Fault Power Stage A2 A1/C")
        lstInterlocks.Add("Driver Fault Power Stage A2 A1/D")
        lstInterlocks.Add("Driver Fault Power Stage A2 A2/A")
        lstInterlocks.Add("Driver Fault Power Stage A2 A2/B")
        lstInterlocks.Add("Driver Fault Power Stage A2 A2/C")
        lstInterlocks.Add("Driver Fault Power Stage A2 A2/D")
        lstInterlocks.Add("Driver Fault Power Stage A3 A1/A")
        lstInterlocks.Add("Driver Fault Power Stage A3 A1/B")
        lstInterlocks.Add("Driver Fault Power Stage A3 A1/C")
        lstInterlocks.Add("Driver Fault Power Stage A3 A1/D")
        lstInterlocks.Add("Driver Fault Power Stage A3 A2/A")
        lstInterlocks.Add("Driver Fault Power Stage A3 A2/B")
        lstInterlocks.Add("Driver Fault Power Stage A3 A2/C")
        lstInterlocks.Add("Driver Fault Power Stage A3 A2/D")
        lstInterlocks.Add("Driver Fault Power Stage A4 A1/A")
        lstInterlocks.Add("Driver Fault Power Stage A4 A1/B")
        lstInterlocks.Add("Driver Fault Power Stage A4 A1/C")
        lstInterlocks.Add("Driver Fault Power Stage A4 A1/D")
        lstInterlocks.Add("Driver Fault Power Stage A4 A2/A")
        lstInterlocks.Add("Driver Fault Power Stage A4 A2/B")
        lstInterlocks.Add("Driver Fault Power Stage A4 A2/C")
        lstInterlocks.Add("Driver Fault Power Stage A4 A2/D")
        lstInterlocks.Add("Power Stage Branch Over Current A1 P1")
        lstInterlocks.Add("Power Stage Branch Over Current A1 P2")
        lstInterlocks.Add("Power Stage Branch Over Current A2 P1")
        lstInterlocks.Add("Power Stage Branch Over Current A2 P2")
        lstInterlocks.Add("Power Stage Branch Over Current A3 P1")
        lstInterlocks.Add("Power Stage Branch Over Current A3 P2")
        lstInterlocks.Add("Power Stage Branch Over Current A4 P1")
        lstInterlocks.Add("Power Stage Branch Over Current A4 P2")
        lstInterlocks.Add("Power Stage Branch Over Current A1 N1")
        lstInterlocks.Add("Power Stage Branch Over Current A1 N2")
        lstInterlocks.Add("Power Stage Branch Over Current A2 N1")
        lstInterlocks.Add("Power Stage Branch Over Current A2 N2")
        lstInterlocks.Add("Power Stage Branch Over Current A3 N1")
        lstInterlocks.Add("Power Stage Branch Over Current A3 N2")
        lstInterlocks.Add("Power Stage Branch Over Current A4 N1")
        lstInterlocks.Add("Power Stage Branch Over Current A4 N2")
        lstInterlocks.Add("Power Stage Branch Offset Error A1 P1")
        lstInterlocks.Add("Power Stage Branch Offset Error A1 P2")
        lstInterlocks.Add("Power Stage Branch Offset Error A2 P1")
        lstInterlocks.Add("Power Stage Branch Offset Error A2 P2")
        lstInterlocks.Add("Power Stage Branch Offset Error A3 P1")
        lstInterlocks.Add("Power Stage Branch Offset Error A3 P2")
        lstInterlocks.Add("Power Stage Branch Offset Error A4 P1")
        lstInterlocks.Add("Power Stage Branch Offset Error A4 P2")
        lstInterlocks.Add("Power Stage Branch Offset Error A1 N1")
        lstInterlocks.Add("Power Stage Branch Offset Error A1 N2")
        lstInterlocks.Add("Power Stage Branch Offset Error A2 N1")
        lstInterlocks.Add("Power Stage Branch Offset Error A2 N2")
        lstInterlocks.Add("Power Stage Branch Offset Error A3 N1")
        lstInterlocks.Add("Power Stage Branch Offset Error A3 N2")
        lstInterlocks.Add("Power Stage Branch Offset Error A4 N1")
        lstInterlocks.Add("Power Stage Branch Offset Error A4 N2")
        lstInterlocks.Add("Power Stage Branch Balance Error A1 P1")
        lstInterlocks.Add("Power Stage Branch Balance Error A1 P2")
        lstInterlocks.Add("Power Stage Branch Balance Error A2 P1")
        lstInterlocks.Add("Power Stage Branch Balance Error A2 P2")
        lstInterlocks.Add("Power Stage Branch Balance Error A3 P1")
        lstInterlocks.Add("Power Stage Branch Balance Error A3 P2")
        lstInterlocks.Add("Power Stage Branch Balance Error A4 P1")
        lstInterlocks.Add("Power Stage Branch Balance Error A4 P2")
        lstInterlocks.Add("Power Stage Branch Balance Error A1 N1")
        lstInterlocks.Add("Power Stage Branch Balance Error A1 N2")
        lstInterlocks.Add("Power Stage Branch Balance Error A2 N1")
        lstInterlocks.Add("Power Stage Branch Balance Error A2 N2")
        lstInterlocks.Add("Power Stage Branch Balance Error A3 N1")
        lstInterlocks.Add("Power Stage Branch Balance Error A3 N2")
        lstInterlocks.Add("Power Stage Branch Balance Error A4 N1")
        lstInterlocks.Add("Power Stage Branch Balance Error A4 N2")
        lstInterlocks.Add("Optical High-Speed Lost Connection")
        lstInterlocks.Add("Optical High-Speed Parity Fail")
        lstInterlocks.Add("Optical High-Speed Package Alignment")
        lstInterlocks.Add("Optical High-Speed Invalid Symbol")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("MCU Communication Error 'Control Master'")
        lstInterlocks.Add("MCU Communication Error 'Control Slave'")
        lstInterlocks.Add("ADC X7 Error 'Control Master'")
        lstInterlocks.Add("ADC X8 Error 'Control Master'")
        lstInterlocks.Add("ADC X8 Error 'Control Slave'")
        lstInterlocks.Add("ADC X8 Error 'Measurement Master'")
        lstInterlocks.Add("ADC X8 Error 'Measurement Slave'")
        lstInterlocks.Add("RS422 'Ctrl.Master' to 'Ctrl.Slave' Err")
        lstInterlocks.Add("RS422 'Ctrl.Slave' to 'Ctrl.Master' Err")
        lstInterlocks.Add("RS422 'Meas.Master' to 'Ctrl.Master' Err")
        lstInterlocks.Add("RS422 'Meas.Slave' to 'Ctrl.Slave' Err")
        lstInterlocks.Add("Sync Err 'Ctrl.Master'-'Ctrl.Slave'")
        lstInterlocks.Add("Sync Err 'Ctrl.Master'-'Meas.Master'")
        lstInterlocks.Add("Sync Err 'Ctrl.Slave'-'Meas.Slave'")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Software Error MCU 'Control Master'")
        lstInterlocks.Add("FRAM Parameter Error")
        lstInterlocks.Add("Startup Error")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("Software Error MCU 'Ctrl.Slave'")
        lstInterlocks.Add("Config. Param. Err. 'Ctrl.Slave'")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")
        lstInterlocks.Add("unused")

        ' Walks every entry, including the trailing "unused" ones, so the control receives all 192
        ' rows.
        For lIndex As Integer = 0 To lstInterlocks.Count - 1
            ' Only the exact text "unused" marks a placeholder; any other text, including a
            ' misspelling, is added as an active class 2 interlock.
            If lstInterlocks(lIndex) <> "unused" Then
                'unused interlocks at the end of the interlocklist wont be cut off. We just don't show them!
                InterlocklistControlVII_7_1.piInterlockType = 2                 'display these interlocks as class 2 only

                ' The TFT display name is copied from the list name, so both show the same text.
                InterlocklistControlVII_7_1.psInterlockName = lstInterlocks(lIndex)
                InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
                InterlocklistControlVII_7_1.pbInterlockBitIsInUse = True        'this interlock is still in use

                'dummy settings until we have USI module connected to mainboard and ACU
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
                ' Hardware jumper, RC filter, comparator threshold and filter module settings are
                ' set to false or zero for every row, so none of them can be configured from this
                ' form.
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
                InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0
                InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0
                InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 0
                InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
                InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
                ' Rows start as neither pending nor memorized, with capture of both pending and
                ' memorized states enabled.
                InterlocklistControlVII_7_1.pbInterlockNotPending = True
                InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
                InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
                InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True
                ' Conditional enable and the digital filter are switched off for every row.
                InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
                InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
                InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False
                ' Appends one active row built from the values staged above.
                InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()
            Else
                ' Placeholder rows get type 0 and are marked as not in use. Otherwise they carry
                ' the same staged settings as active rows, so they still occupy their index in the
                ' control.
                InterlocklistControlVII_7_1.piInterlockType = 0
                InterlocklistControlVII_7_1.psInterlockName = lstInterlocks(lIndex)
                InterlocklistControlVII_7_1.psInterlockTFTDisplayedName = InterlocklistControlVII_7_1.psInterlockName
                InterlocklistControlVII_7_1.pbInterlockBitIsInUse = False        'this interlock is not in use
                'dummy settings until we have USI module connected to mainboard and ACU
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperSetValue = False
                InterlocklistControlVII_7_1.pbInterlockArmedByHWJumperActualValue = False
                InterlocklistControlVII_7_1.pdInterlockFilterRValue = 0
                InterlocklistControlVII_7_1.pdInterlockFilterCValue = 0
                InterlocklistControlVII_7_1.pdInterlockComparatorThresholdSetValue = 0
                InterlocklistControlVII_7_1.plInterlockComparatorFilterModuleID = 0
                InterlocklistControlVII_7_1.pbInterlockToTriplineConnectionIsEditable = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockIsConnectableToTripline4 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline1 = True
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline2 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline3 = False
                InterlocklistControlVII_7_1.pbInterlockConnectedToTripline4 = False
                InterlocklistControlVII_7_1.pbInterlockNotPending = True
                InterlocklistControlVII_7_1.pbInterlockNotMemorized = True
                InterlocklistControlVII_7_1.pbCapturePendingInterlock = True
                InterlocklistControlVII_7_1.pbCaptureMemorizedInterlock = True
                InterlocklistControlVII_7_1.pbInterlockSupportsConditonalEnable = False
                InterlocklistControlVII_7_1.pbInterlockConditionallyEnabled = False
                InterlocklistControlVII_7_1.pbInterlockSupportsDigitalFilter = False
                ' Placeholder rows are appended too, which keeps each row's index in the control
                ' equal to its index in lstInterlocks.
                InterlocklistControlVII_7_1.AddNewInterlockToInterlockList()
            End If
        Next
        ' Draws the list once, after all rows have been added, rather than after each Add call.
        InterlocklistControlVII_7_1.DrawInterlockListNew()
    End Sub

    ''' <summary>Writes the interlock masks (FSP011) of the interlock list.</summary>
    Private Sub btn_WriteInterlockConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockConfigurationIntoModuleRAM.Click
        ' Sends one "WR" request for FSP011_ModuleInterlocksMask_n to this module.
        ' mod_Functions_GenerateCaptureInterlockMasks builds the value from the interlock list
        ' control as it stands at click time, over ciNumberOfModuleInterlocks interlocks, so any
        ' changes the user made in the list are included.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                                                                               mod_Functions_GenerateCaptureInterlockMasks(InterlocklistControlVII_7_1, ciNumberOfModuleInterlocks)))
    End Sub

#End Region

#Region "Power Stage Control"

    ''' <summary>
    ''' Turns both power stage live views off and applies the unchecked styling and label blanking
    ''' to each.
    ''' </summary>
    Private Sub PowerStage_Init()
        ' Setting Checked to False raises CheckedChanged only when the box was checked. The
        ' explicit handler call after it makes sure the caption, color and labels are set even
        ' when the box was already unchecked. If the box was checked, the handler simply runs
        ' twice with the same result.
        chk_FSP060_CurrentPowerStages_LiveView.Checked = False
        ' e is passed as Nothing; the handler never reads it.
        chk_PowerStagesLiveView_CheckedChanged(chk_FSP060_CurrentPowerStages_LiveView, Nothing)

        chk_FSP061_OffsetCorrectionPowerStages_LiveView.Checked = False
        chk_PowerStagesLiveView_CheckedChanged(chk_FSP061_OffsetCorrectionPowerStages_LiveView, Nothing)
    End Sub

    ''' <summary>
    ''' Unchecking either box clears the sixteen per-stage labels belonging to the box that raised
    ''' the event.
    ''' </summary>
    Private Sub chk_PowerStagesLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_FSP060_CurrentPowerStages_LiveView.CheckedChanged, chk_FSP061_OffsetCorrectionPowerStages_LiveView.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.Checked Then
            chk.BackColor = cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        If (chk.Name = "chk_FSP060_CurrentPowerStages_LiveView") And (chk.Checked = False) Then
            ' i.ToString("00") pads to two digits, so the looked-up names run from
            ' lbl_FSP060_CurrentPowerStage01 to lbl_FSP060_CurrentPowerStage16.
            For i As Integer = 1 To 16
                ' The label is looked up by name in the TabPowerStages page's Controls collection,
                ' which holds only direct children. A missing label, or one placed inside another
                ' container, yields Nothing, and the .Text assignment then throws
                ' NullReferenceException. TabPages(IndexOf(TabPowerStages)) returns TabPowerStages
                ' itself; it throws if that page is not in tc_TabControl.
                CType(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP060_CurrentPowerStage" & i.ToString("00")), Label).Text = "- - -"
            Next
        End If


        If (chk.Name = "chk_FSP061_OffsetCorrectionPowerStages_LiveView") And (chk.Checked = False) Then
            For i As Integer = 1 To 16
                ' Same lookup for the FSP061 offset correction labels 01 to 16; the same
                ' direct-child requirement applies.
                CType(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(TabPowerStages)).Controls("lbl_FSP061_OffsetCorrectionPowerStage" & i.ToString("00")), Label).Text = "- - -"
            Next
        End If

    End Sub

#End Region

#Region "USI Highspeed Return Channel Mux Initialization"
    ''' <summary>
    ''' Fills both return channel multiplexer controls with the same item list, so a given selected
    ''' index means the same source in either word.
    ''' </summary>
    Private Sub USIHighSpeedReturnChannel_Init()

        ' The list is cleared first so that running this init again does not append a second copy
        ' of the items.
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Clear()
        ' Index 0 is "Disabled", PS1 to PS16 take indices 1 to 16, and the four measured
        ' quantities take 17 to 20, giving 21 items. For example, "DC Link Voltage" is index 19.
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Disabled")     'not defined

        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS1")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS2")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS3")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS4")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS5")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS6")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS7")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS8")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS9")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS10")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS11")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS12")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS13")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS14")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS15")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("PS16")

        ' The measured quantities follow the power stages. Inserting an item before them changes
        ' their indices and therefore the value written to FSP071.
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Output Current (internal DCCT)")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Output Voltage")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("DC Link Voltage")
        muxc_USIHighSpeedReturnChannel_UpperWord.pcboMuxItems.Add("Sum of Current via all Power Stage branches")


        ' The expand button is shown, but the control starts collapsed; the inverted-output check
        ' box is hidden.
        muxc_USIHighSpeedReturnChannel_UpperWord.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_UpperWord.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_UpperWord.pbInvertedOutputCheckBoxVisible = False
        ' The caption is what tells the two otherwise identical controls apart on screen.
        muxc_USIHighSpeedReturnChannel_UpperWord.psControlName = "USI HighSpeed Return Channel (Upper Word)"

        ' The lower word gets the same items in the same order; the two lists must be kept in step
        ' whenever either is edited.
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Clear()
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Disabled")     'not defined

        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS1")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS2")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS3")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS4")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS5")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS6")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS7")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS8")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS9")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS10")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS11")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS12")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS13")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS14")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS15")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("PS16")

        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Output Current (internal DCCT)")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Output Voltage")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("DC Link Voltage")
        muxc_USIHighSpeedReturnChannel_LowerWord.pcboMuxItems.Add("Sum of Current via all Power Stage branches")

        muxc_USIHighSpeedReturnChannel_LowerWord.pbExpandControlButtonVisible = True
        muxc_USIHighSpeedReturnChannel_LowerWord.pbchk_ExpandControl = False
        muxc_USIHighSpeedReturnChannel_LowerWord.pbInvertedOutputCheckBoxVisible = False
        muxc_USIHighSpeedReturnChannel_LowerWord.psControlName = "USI HighSpeed Return Channel (Lower Word)"
    End Sub
#End Region

#Region "USI High Speed Return Channel"
    ''' <summary>
    ''' Only forwards to the FSP071 writer.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()
    End Sub

    ''' <summary>
    ''' Builds the FSP071 value from both multiplexer selections and sends it as a single write
    ''' request.
    ''' </summary>
    Private Sub WriteFSP071_HighSpeed_ReturnChannel_SourceSelectionMux()


        ' The lower word's hex text comes first and the upper word's second, so the order of the
        ' two parts decides which selection comes first in the string. Example: with the lower
        ' word on "Output Voltage" (index 18) and the upper word on "PS1" (index 1), the value is
        ' the hex text for 18 followed by the hex text for 1.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_HighSpeed_ReturnChannel_SourceSelectionMux", muxc_USIHighSpeedReturnChannel_LowerWord.f_sMuxSelectedIndexAsHexValueADV() & muxc_USIHighSpeedReturnChannel_UpperWord.f_sMuxSelectedIndexAsHexValueADV()))

    End Sub

#End Region

End Class
End Namespace
