#Region " Imports "

Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables
Imports ShowMessage
Imports ShowMessage.ShowMessage

#End Region ' Imports

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form

    ' Controls
    ' -------------------------------------------------------------------------
    ' Page2: ControllerSetting

    ' Page1: Udcorrection
    ' Page2: USI High speed transferchannel
    'Waterflow

    'Optical Driving Circuit


#Region " OnLoad "

    Private Sub DataLogger_Init()

        '------------------------------------------------------------------------------------------------------
        '- Add list to datalogger with all possible datalogger entrys
        '------------------------------------------------------------------------------------------------------
        Dim plstDataLoggerEntrys As New List(Of String)
        plstDataLoggerEntrys.Clear()
        ' The position in this list is the channel index. RecordData picks the USB read by testing
        ' the channel name for "supply", "Comp. CH", "Temperature", "Tempera. ext. sensor",
        ' "Controller1", "Controller2", "AdderSumOut" and "Waterflow", so renaming an entry can
        ' change or drop its read. A channel named "Disabled" matches none of them.
        plstDataLoggerEntrys.Add("Disabled")                    ' Index 0
        plstDataLoggerEntrys.Add("Temperature environment")     ' Index 1
        plstDataLoggerEntrys.Add("Temperature regulator")     ' Index 2
        plstDataLoggerEntrys.Add("Temperature FPGA")     ' Index 3
        plstDataLoggerEntrys.Add("+1,2V supply")     ' Index 4
        plstDataLoggerEntrys.Add("+2,5V supply")     ' Index 5
        plstDataLoggerEntrys.Add("+3,3V supply")     ' Index 6
        plstDataLoggerEntrys.Add("+5,0V supply")     ' Index 7
        plstDataLoggerEntrys.Add("+12,0V supply")     ' Index 8
        plstDataLoggerEntrys.Add("-12,0V supply")     ' Index 9
        plstDataLoggerEntrys.Add("+2,75 supply (Vref)")     ' Index 10
        ' The shortened "Tempera." keeps these names from containing "Temperature", which
        ' RecordData tests first. Renaming them to "Temperature ..." would send them to the module
        ' temperature read.
        plstDataLoggerEntrys.Add("Tempera. ext. sensor 1")   ' Index 11
        plstDataLoggerEntrys.Add("Tempera. ext. sensor 2")   ' Index 12
        plstDataLoggerEntrys.Add("Tempera. ext. sensor 3")   ' Index 13
        plstDataLoggerEntrys.Add("Tempera. ext. sensor 4")   ' Index 14
        plstDataLoggerEntrys.Add("Comp. CH1 meas. value")   ' Index 15
        plstDataLoggerEntrys.Add("Comp. CH1 filtered value")   ' Index 16
        plstDataLoggerEntrys.Add("Comp. CH1 tresh. value pos.")   ' Index 17
        plstDataLoggerEntrys.Add("Comp. CH1 tresh. value neg.")   ' Index 18
        plstDataLoggerEntrys.Add("Comp. CH2 meas. value")   ' Index 19
        plstDataLoggerEntrys.Add("Comp. CH2 filtered value")   ' Index 20
        plstDataLoggerEntrys.Add("Comp. CH2 tresh. value pos.")   ' Index 21
        plstDataLoggerEntrys.Add("Comp. CH2 tresh. value neg.")   ' Index 22
        plstDataLoggerEntrys.Add("Comp. CH3 meas. value")   ' Index 23
        plstDataLoggerEntrys.Add("Comp. CH3 filtered value")   ' Index 24
        plstDataLoggerEntrys.Add("Comp. CH3 tresh. value pos.")   ' Index 25
        plstDataLoggerEntrys.Add("Comp. CH3 tresh. value neg.")   ' Index 26
        plstDataLoggerEntrys.Add("Comp. CH4 meas. value")   ' Index 27
        plstDataLoggerEntrys.Add("Comp. CH4 filtered value")   ' Index 28
        plstDataLoggerEntrys.Add("Comp. CH4 tresh. value pos.")   ' Index 29
        plstDataLoggerEntrys.Add("Comp. CH4 tresh. value neg.")   ' Index 30
        plstDataLoggerEntrys.Add("Comp. CH5 meas. value")   ' Index 31
        plstDataLoggerEntrys.Add("Comp. CH5 filtered value")   ' Index 32
        plstDataLoggerEntrys.Add("Comp. CH5 tresh. value pos.")   ' Index 33
        plstDataLoggerEntrys.Add("Controller1 SetValue")   ' Index 34
        plstDataLoggerEntrys.Add("Controller1 ActualValue")   ' Index 35
        plstDataLoggerEntrys.Add("Controller1 SetValueDeviation")   ' Index 36
        plstDataLoggerEntrys.Add("Controller1 P_Output")   ' Index 37
        plstDataLoggerEntrys.Add("Controller1 I_Output")   ' Index 38
        plstDataLoggerEntrys.Add("Controller1 PI_Output")   ' Index 39
        plstDataLoggerEntrys.Add("Controller2 SetValue")   ' Index 40
        plstDataLoggerEntrys.Add("Controller2 ActualValue")   ' Index 41
        plstDataLoggerEntrys.Add("Controller2 SetValueDeviation")   ' Index 42
        plstDataLoggerEntrys.Add("Controller2 P_Output")   ' Index 43
        plstDataLoggerEntrys.Add("Controller2 I_Output")   ' Index 44
        plstDataLoggerEntrys.Add("Controller2 PI_Output")   ' Index 45
        plstDataLoggerEntrys.Add("AdderSumOut")   ' Index 46
        plstDataLoggerEntrys.Add("Waterflow 1")   ' Index 47
        plstDataLoggerEntrys.Add("Waterflow 2")   ' Index 48
        UserControl_DataLogger.plstDataLoggerEntrys = plstDataLoggerEntrys

    End Sub

#End Region ' OnLoad

#Region "DataLogger"

    ''' <summary>
    ''' This routine is called by the datalogger timer if it is enabled.
    ''' It adds commands to the sent buffer that are needed to capture datalogger data for this module
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '----------------------------------------------------------------------
        '- Update module position from where the datalogger is capturing data
        '-
        '- The datalogger should only request data when it is enabled,
        '- he USB connection is open, and the current power supply is correct selected.
        '----------------------------------------------------------------------
        If bDataLoggerCapturesData Then
            ' Reads are queued only while the USB device is open; otherwise this tick queues
            ' nothing.
            If bFT_DeviceOpen Then
                ' Data-logger slots are numbered 1 to 20, so the global array must hold index 20.
                ' A slot is served only when it is in use and its owner text is contained in this
                ' form's name, which is a substring test, not equality.
                For DLnr As Int32 = 1 To 20
                    If FriendGlobal_strctDataLogger(DLnr).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(DLnr).sDLChannelInUseByThisForm) Then
                        ' The checks run in this order and the first match wins; AdderSumOut is
                        ' read together with the controller 1 values. Each matching slot queues
                        ' its own read, so two slots from one group queue the same read twice per
                        ' tick.
                        If FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("supply") Then
                            ' Add USB data for supply monitoring see "FSP050_SupplyMonitoring"
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' Add USB data for potentiometer values
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            ' Comparator channels need both the potentiometer values and the
                            ' comparator values, so two reads are queued for each of them.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("Temperature") Then
                            ' Add USB data for temperatures
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("Tempera. ext. sensor") Then
                            ' Add USB data for temperatures
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("Controller1") Or
                            FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("AdderSumOut") Then
                            ' Add USB data controller settings
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("Controller2") Then
                            ' Add USB data controller settings
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(DLnr).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' Add USB data controller settings
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next

            End If
        End If

    End Sub

#End Region ' DataLogger

#Region " Send parameters "

#Region " FSP_062 - FSP_091 community "

    ''' <summary>
    ''' Write the function parameters into the sendbuffer
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()

        ' This is reused as the invert-flag value for each multiplexer write. Each block assigns
        ' it anew with = before adding more bits, which clears what the previous block left.
        Dim lNewValue As Int64 = 0L
        Dim sNewValue As String = String.Empty

        ' A charging time that converts to zero or less triggers the prompt. Answering No leaves
        ' the text unchanged, and the send still goes ahead with it. FSP060 is then queued with
        ' four width-2 fields in this order: reclosing blocking time, blocking time before the
        ' controller enables, a fixed 1, charging time.
        If mod_Convert.mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.",
                    "Should a standard charging time of 5 seconds be entered?",
                    ShowMsgImage.Warning,
                    ShowMsgButtons.YesNo,
                    ShowMsgDefaultButton.Button1,
                    "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' The Integer 5 is converted implicitly to the text "5". This must happen before
                ' the FSP060 write below, which reads the text box again.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        ' Send blocking times parameters to hardware
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP060_ValCounter",
                mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) &
                mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) &
                mod_Convert_LongToHexString(Convert.ToInt32(1), 2) &
                mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        ' Send PI_1 parameters to hardware
        lNewValue = mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
        ' The set-value invert is in bit 0 and the actual-value invert in bit 1, matching the bit
        ' table of the controller blocks.
        lNewValue += mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)
        ' The data is the flag field, then the actual-value multiplexer, then the set-value
        ' multiplexer. The concatenation order fixes each field's position, so swapping the two
        ' multiplexer arguments swaps the sources.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP070_Controller_1_InputSourceSelectionMultiplexer",
                mod_Convert_LongToHexString(lNewValue, 2) &
                muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue &
                muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue)

        '------------------------------------------------------------------------------------------------------
        'Bit FSP071_Controller1_DifferenceCalculatorMultiplier
        '   0	    r/w	Multiplikator Set-Value-Deviation	0 ... 7	    1	
        '   7:1	    r/w	RESERVED	
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP071_Controller1_DifferenceCalculatorMultiplier",
                dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue())

        '------------------------------------------------------------------------------------------------------
        'FSP072_Controller1_PI_Settings
        'Standard values are:
        '   Value 1:+1023
        '   Value 2:+20
        '   Value 3:+1
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP072_Controller1_PI_Settings",
                picc_PIController1.f_sPI_ControllerSettings())

        '------------------------------------------------------------------------------------------------------
        '- Write the output U limits  into the sendbuffer
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP073_Controller1_Limits",
                picc_PIController1.f_sPI_ControllerUoLimits())

#Region "FSP074_Controller1_ComparatorLimits"

        '------------------------------------------------------------------------------------------------------
        '- Send comparator last value disable values FSP074_Controller1_ComparatorLimits
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP074_Controller1_ComparatorLimits",
                picc_PIController1.f_sI_DisableComparatorThresholds() &
                    picc_PIController1.f_sP2_EnableComparatorThresholds())
#End Region ' FSP074_Controller1_ComparatorLimits

        ' Send PI_1 parameters to hardware
        lNewValue = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Summand 1's invert flag takes bit 0 and summand 2's takes bit 1.
        lNewValue += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        ' In the data, summand 2's multiplexer comes before summand 1's, the reverse of the order
        ' of their flag bits.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP077_Controller1_AdderSourceSelectionMultiplexer",
                mod_Convert_LongToHexString(lNewValue, 2) &
                muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue &
                muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)

        ' Send control parameters to hardware
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP078_Controller1_AdderLimits",
                mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits())


        '------------------------------------------------------------------------------------------------------
        'FSP080_Controller2_InputSourceSelectionMultiplexer
        '   0	r/w	Set-Value_C1 invert	                0 = Non inverted (normal), 
        '                                               1 = Inverted (normal)
        '   1	r/w	Actual-Value_C1 invert	            0 = Non inverted (normal), 
        '                                               1 = Inverted (normal
        '   2	    w	Set-Value_C1 multiplexer (6Bit)	    See table below
        '   3	    w	Actual-Value_C1 multiplexer (6Bit)	See table below
        '   4	    w	Set-Value_C2 multiplexer (4Bit)	    See table above
        '   5	    w	RESERVED	
        '------------------------------------------------------------------------------------------------------
        lNewValue = mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
        ' Controller 2 uses the same flag layout as controller 1: set-value invert in bit 0,
        ' actual-value invert in bit 1.
        lNewValue += mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)
        ' The field order is the same as FSP070: flags, actual-value multiplexer, set-value
        ' multiplexer.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP080_Controller_2_InputSourceSelectionMultiplexer",
                mod_Convert_LongToHexString(lNewValue, 2) &
                muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue &
                muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue)

        '------------------------------------------------------------------------------------------------------
        'FSP081_Controller2_DifferenceCalculatorMultiplier
        '   0	    r/w	Multiplikator Set-Value-Deviation	0 ... 7	    1	
        '   7:1	    r/w	RESERVED	
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
            strctModulePosition.iUSINr,
            strctModulePosition.iModuleNr,
            "FSP081_Controller2_DifferenceCalculatorMultiplier",
            dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue())

        '------------------------------------------------------------------------------------------------------
        'FSP082_Controller2_PI_Settings
        'Standard values are:
        '   Value 1:+1023
        '   Value 2:+20
        '   Value 3:+1
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP082_Controller2_PI_Settings",
                picc_PIController2.f_sPI_ControllerSettings())

        '------------------------------------------------------------------------------------------------------
        '- Write the output U limits  into the sendbuffer
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP083_Controller2_Limits",
                picc_PIController2.f_sPI_ControllerUoLimits())

#Region "FSP084_Controller2_ComparatorLimits"

        '------------------------------------------------------------------------------------------------------
        '- Send comparator last value disable values
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP084_Controller2_ComparatorLimits",
                picc_PIController2.f_sI_DisableComparatorThresholds() &
                    picc_PIController2.f_sP2_EnableComparatorThresholds())
#End Region ' FSP084_Controller2_ComparatorLimits

        '------------------------------------------------------------------------------------------------------
        ' FSP090_UdCorrection_InputSourceSelectionMultiplexer
        '   0	    r/w	UdCorrection C_Correction invert	    0 = Non inverted (normal), 
        '                                                       1 = Inverted (normal)
        '   1	    r/w	UdCorrection C_Actual invert	        0 = Non inverted (normal), 
        '                                                       1 = Inverted (normal)
        '   5:2	    w	UdCorrection C_Correction multiplexer	See table below
        '   9:6	    w	UdCorrection C_Actual multiplexer	    See table below
        '   10	    w	RESERVED	
        '   15:11	w	RESERVED	
        '------------------------------------------------------------------------------------------------------
        lNewValue = mod_Functions_GenerateBitValue(0, muxc_UdCorrection_0_CtrlValue.pbInvertedOutput)
        ' The correction-value invert goes to bit 0 and the actual-value invert to bit 1.
        lNewValue += mod_Functions_GenerateBitValue(1, muxc_UdCorrection_0_ActualValue.pbInvertedOutput)
        ' Here the correction multiplexer comes before the actual-value multiplexer, unlike the
        ' controller blocks, where the actual value comes first.
        mod_Events_WriteIntoUSBSendBuffer("WR",
            strctModulePosition.iUSINr,
            strctModulePosition.iModuleNr,
            "FSP090_UdCorrection_InputSourceSelectionMultiplexer",
            mod_Convert_LongToHexString(lNewValue, 2) &
                             muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue &
                             muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue)

        '------------------------------------------------------------------------------------------------------
        ' FSP092_UdCorrection_Control
        '   7:0	    r/w	UdCorrection Enabled	    0 = UdCorrection (DCCT) is Disabled (normal, Standard)              
        '                                               1 = UdCorrection (DCCT) is Enabled, DCCT is active
        '   15:8	w	UdCorrection CD Correction	signed 8Bit
        '   23:16	w	UdCorrection CD Actual  	signed 8Bit
        '------------------------------------------------------------------------------------------------------
        lNewValue = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)
        ' Only bit 0 is set, from the active flag. It is formatted with width 2 to fill bits 7:0
        ' and is followed by the control's two correction values.
        mod_Events_WriteIntoUSBSendBuffer("WR",
             strctModulePosition.iUSINr,
             strctModulePosition.iModuleNr,
             "FSP092_UdCorrection_Control",
             mod_Convert_LongToHexString(lNewValue, 2) &
                          udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues)

        '------------------------------------------------------------------------------------------------------
        'FSP093_UdCorrection_Limits                 
        '15:0 	    r/w	    UdCorrection Difference output Minimum Value	    signed 16Bit	    0	
        '31:16	    r/w	    UdCorrection Difference output Maximum Value	    signed 16Bit	    0	
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
             strctModulePosition.iUSINr,
             strctModulePosition.iModuleNr,
             "FSP093_UdCorrection_Limits",
             udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits)

#Region "FSP102_WaterValve_Config"

        'FSP102_WaterValve_Config
        'Standard values are:
        '   
        '   1:0	    r/w	WatervalveControl Mode 			See description MODE	    0	
        '   2	    r/w	-	invert output bit                                           0	
        '   7:3	    r/w	Watervalve multiplexer signal		                            0	
        '   15:8	r/w	Digital On time of the watervalve 	0...255 20ms Units 	        0	
        '   23:16	r/w	HSC TON delay time	                0...255 20ms Units	        0	
        '   31:24	r/w	Minimum Voff delay time	            0...255 20ms Units	        100	(2 sec)

        lNewValue = mod_Functions_GenerateBitValue(0, muxc_WaterValve.pbInvertedOutput)

        ' The control's value string is split around the invert bit and the valve multiplexer: its
        ' first 2 characters, then one hex character for the invert bit, then the multiplexer
        ' value, then its characters 2 to 25. That string must be at least 26 characters long, or
        ' Substring throws ArgumentOutOfRangeException before the write is queued.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP102_WaterValve_Config",
                wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(0, 2) &
                                mod_Convert_LongToHexString(lNewValue, 1) &
                muxc_WaterValve.f_sMuxSelectedIndexAsHexValue &
                wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(2, 24))

#End Region ' FSP102_WaterValve_Config

        '------------------------------------------------------------------------------------------------------
        '- Set a selected variable as input value for the last optical multiplexer "LastOpticOutputDrivingCircuit"
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
            strctModulePosition.iUSINr,
            strctModulePosition.iModuleNr,
            "FSP107_LastOpticOutputDrivingCircuit",
            muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue() &
            muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue())

        '------------------------------------------------------------------------------------------------------
        '- FSP108_PWM_CLEBT_Config
        '- Pay atention, first you have to send the "Configuration" for the PWM, because you will also set the  
        '- frequency, and not only the working conditions. 
        '- After send this, you have to save in a local variable again the resulting value "Tpwm_clk" when 
        '- function "ps_CalcPLLValues" is called.
        '------------------------------------------------------------------------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP108_PWM_CLEBT_Config",
                pwmc_PWM1.f_sPWM_CLEBT_Config)

        ' The PLL values are recalculated right after FSP108 is queued. The FSP109 phase shift
        ' below is counted in Tpwm_clk units, so it must use the clock that matches the
        ' configuration just sent.
        pwmc_PWM1.ps_CalcPLLValues()

#Region "FSP109_PWM_PhaseShift_Reconf"

        'FSP109_PWM_PhaseShift_Reconf()
        'Standard values are:
        '   
        '   0	    r/w	PLL Phase Shift Start	0 = Phase shift immediated executed (Standard-working mode) 1 = Phase shift executed on next CLEBT (only possibile while the PWM is in Automatik Mode – PWM is on)	    0	
        '   7:1	    w	PLL_CounterReset(only high for one pulse bevor the PhaseShift is executed; to avoid PLL shift overflow)		                                                                                                0	
        '   15:8	r/w	PLL Phase Shift reconfiguration resolution in Tpwm_clk	0-254 shifting rang: 4 - 1020ns (254 is max) Tpwm_clk=250MHz: Min = 4,0 ns / Max = 1020,0 ns Tpwm_clk=125MHz: Min = 8,0 ns / Max =2040,0 ns Tpwm_clk=62,5Mhz: Min = 16,0 ns / Max = 4080,0 ns Tpwm_clk=31,25MHz: Min = 32,0 ns / Max = 8160,0 ns		0	
        '   23:16	r/w	PLL Phase Shift reconfiguration CLEBT cycles	0 - (Tpwm/Tpwm_clk) -1 Tpwm=7,69us: Min = 0 / Max = 7,69 / (1/Tpwm_clk) -1 = 1934 Tpwm=15,38us: Min = 0 / Max = 15,38/(1/Tpwm_clk) -1 = 3868 Tpwm=30,77us: Min = 0 / Max = 30,77/(1/Tpwm_clk) -1 = 7736		        0
        '------------------------------------------------------------------------------------------------------

        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP109_PWM_PhaseShift_Reconf",
                pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ' The trailing flag byte is 16, plus 1 when high precision mode is active, so it is 16 or
        ' 17 before hex formatting. Convert.ToInt32(1.0R) and Convert.ToInt32(16.0R) are just 1
        ' and 16.
        Dim lTempVal As Int64 = 0

        If pwmc_PWM1.pbHighPresicionModeActive Then lTempVal += Convert.ToInt32(1.0R)
        lTempVal += Convert.ToInt32(16.0R)

        ' FSP109 is queued twice with the same phase-shift prefix. The first write ends in "00"
        ' and the second ends in the flag byte, so the module sees that trailing byte go from zero
        ' to its value. Keep both writes and keep them in this order.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP109_PWM_PhaseShift_Reconf",
                    pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig &
                                 mod_Convert_LongToHexString(lTempVal, 2))

        ' The PLL values are recalculated again after both FSP109 writes, so the control's values
        ' match what was queued last.
        pwmc_PWM1.ps_CalcPLLValues()

#End Region ' FSP109_PWM_PhaseShift_Reconf

        '------------------------------------------------------------------------------------------------------
        ' Send FSP110_PWM_Config
        ' Pay atention, first you have to send the "Configuration" for the PWM, because you will also set the  
        ' frequency, and not only the working conditions. 
        ' After send this, you have to save in a local variable again the resulting value "Tpwm_clk" when 
        ' function "ps_CalcPLLValues" is called.
        ' 
        '   0	    r/w	PWM_Enabled invert	                0 = EnbPWM (normal), 
        '                                                   1 = Inverted (EnbPWM)
        '   6:1	    -	RESERVED	                        0	
        '   14:7	r/w	PWM_Frequency	                    0 = 61,04kHz, 
        '                                                   0x01 = 122 Hz 
        '                                                   0xff = 15625 Hz
        '   23:15	r/w	PWM_Setvalue                        0x000000 - 0xFFFFFF	
        '   31:24	r/w	multiplexer (0 = HEX 0x00)	        See table below	
        '------------------------------------------------------------------------------------------------------

        Dim cTotalValue As String

        ' FSP110 is built by prepending from the right. First comes the 24-bit configuration, then
        ' the multiplexer value is put in front of it, then one hex character for the invert bit
        ' is put in front of that. The final order is invert, multiplexer, configuration, and
        ' swapping the two prepend steps swaps those fields.
        cTotalValue = pwmc_PWM1.f_sPWM_Config_23to0

        cTotalValue = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue() & cTotalValue
        cTotalValue = mod_Convert_LongToHexString(
            mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & cTotalValue

        mod_Events_WriteIntoUSBSendBuffer("WR",
            strctModulePosition.iUSINr,
            strctModulePosition.iModuleNr,
            "FSP110_PWM_Config",
            cTotalValue)

        ' The prompt appears only when both limits are exactly zero. Answering No only shows a
        ' hint, and FSP111 below is still queued with the zero limits. All earlier writes are
        ' already in the send buffer either way.
        If (pwmc_PWM1.pdUoMaxValue = 0 And pwmc_PWM1.pdUoMinValue = 0) Then
            If ShowMsg("No PWM Limits set.",
                        "Do you want to use the default value +/-10V?",
                        ShowMsgImage.Warning,
                        ShowMsgButtons.YesNo,
                        ShowMsgDefaultButton.Button1,
                        "No PWM Limits set.", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' These are set before f_sPWMLimits is called below, so the +10/-10 defaults go
                ' into this same FSP111 write.
                pwmc_PWM1.pdUoMaxValue = 10
                pwmc_PWM1.pdUoMinValue = -10
            Else
                ShowMsg("Please set your own PWM limits and send the parameters again",
                        ShowMsgImage.Information)
            End If

        End If

        ' Send values to hardware
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP111_PWMLimits",
                    pwmc_PWM1.f_sPWMLimits())

        ' Send values to hardware
        mod_Events_WriteIntoUSBSendBuffer("WR",
                strctModulePosition.iUSINr,
                strctModulePosition.iModuleNr,
                "FSP112_PWMInhibitValue",
                pwmc_PWM1.f_sPWMInhibitValue())

    End Sub

#End Region ' FSP_062 - FSP_091 community

#Region "FSP113_HS_TransferChannelCfg"

    ''' <summary>
    ''' FSP113 is queued only from its own button; SendControllerConfigTabParameters does not
    ''' include it.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        ' This sends the USI module high data of 14 bit
        ' Bit setzung
        ' FSP113_USIHighSpeedTransferChannel_InputSourceSelectionMultiplexer
        ' 3:0 w MuxSignalLower14bit See table below
        ' 7:4 w MuxSignalUpper14bit See table below
        ' 15:8 w RESERVED   
        ' With USI mux high speed transfer
        Dim lNewValue As Int64 = 0L
        ' The upper channel's invert goes to bit 0 and the lower channel's to bit 1. In the data,
        ' the lower multiplexer comes before the upper.
        lNewValue = mod_Functions_GenerateBitValue(0, MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutput)
        lNewValue += mod_Functions_GenerateBitValue(1, MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR",
                        strctModulePosition.iUSINr,
                        strctModulePosition.iModuleNr,
                        "FSP113_USIHighSpeedTransferChannel_InputSourceSelectionMultiplexer",
                        mod_Convert_LongToHexString(lNewValue, 2) &
                                     MuxControlUSIHighSpeedTransferChannelLower14Bits.f_sMuxSelectedIndexAsHexValue &
                                     MuxControlUSIHighSpeedTransferChannelUpper14Bits.f_sMuxSelectedIndexAsHexValue)

    End Sub

#End Region ' FSP113_HS_TransferChannelCfg

#Region "Button_Click Events"

    ''' <summary> 
    ''' Handles the click of the "HS_TransferChannel" button. 
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As System.Object, e As System.EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

#End Region ' Button_Click Events

#End Region ' Send parameters

#Region "WaterValve Communication"

    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged

        ' DirectCast throws InvalidCastException when the sender is not a CheckBox, so only check
        ' boxes may raise this handler.
        Dim chkSender As CheckBox = DirectCast(sender, CheckBox)
        If chkSender.Checked Then
            chkSender.BackColor = cColorLightGreen
            chkSender.Text = "Live View Enabled"
        Else
            chkSender.BackColor = cColorLightCoral
            chkSender.Text = "Live View Disabled"
        End If

        ' Both water measurement controls always follow the same check state; live view is not set
        ' per channel.
        WaterMeasurementControl01.pbLiveViewEnabled = chkSender.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = chkSender.Checked

    End Sub

    Private Sub btn_WriteWaterflowConfiguration_Click() Handles btn_WriteWaterflowConfiguration.Click

        Dim lDataIn As Int64 = 0L
        Dim sSingleEntry As String = ""

        ' FSP101 carries control 02's thresholds before control 01's, so swapping the operands
        ' swaps the two channels.
        mod_Events_WriteIntoUSBSendBuffer(
            "WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds",
            WaterMeasurementControl02.f_sFSPxxx_MaxMinFlowTime &
            WaterMeasurementControl01.f_sFSPxxx_MaxMinFlowTime)

    End Sub

#End Region ' WaterValve Communication

End Class
End Namespace
