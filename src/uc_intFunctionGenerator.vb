Namespace Power_Config_Advanced
Partial Friend Class uc_intFunctionGenerator

#Region " uc_intFunctionGenerator - Enums, Types and Classes "
    ''' <summary>
    ''' Values match the UserButtonAsTrigger argument of f_WriteConfigurationIntoMFU: 1 = rising
    ''' edge, 2 = falling edge, 0 = neither.
    ''' </summary>
    Public Enum enum_FGButtontrigger
        cNeutral = 0
        cRisingEdge = 1
        cFallingEdge = 2
    End Enum

#End Region
#Region " uc_intFunctionGenerator - Constants "
    Private Const csStandardFormatForTimes_0_ As String = "0"
    ''' <summary>
    ''' Every duration is capped at 30000, below 65536. That keeps the µS flag added at bit 16 apart
    ''' from the value, so the reader can recover the value with "And 65535". The largest field sent
    ''' is 30000 + 65536 = 95536, which still fits in 6 hex digits.
    ''' </summary>
    Private Const ciMaximumValueForTimes As Integer = 30000

#End Region
#Region " uc_intFunctionGenerator - Variables, Properites ... "
    Dim bParentFormCompletelyLoaded As Boolean = False
    Dim bUserControlCompletelyLoaded As Boolean = False


    ''' <summary>
    ''' The write and decode code rely on fixed positions: 0 = pulse, 1 = ramp, 2 = manual. A
    ''' replacement list must keep that order. An empty Value gives a zero-length array, which
    ''' leaves the list empty.
    ''' </summary>
    Public Property pcbo_FGModeSelectionItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            Return Me.cbo_FGModeSelection.Items
        End Get
        Set(ByVal Value As System.Windows.Forms.ComboBox.ObjectCollection)
            Me.cbo_FGModeSelection.Items.Clear()
            Dim aFGModeSelectionItems(Value.Count - 1) As Object
            Value.CopyTo(aFGModeSelectionItems, 0)
            Me.cbo_FGModeSelection.Items.AddRange(aFGModeSelectionItems)
        End Set
    End Property


    ''' <summary>
    ''' Positions 0..4 must stay None, User button, Internal Scope, Lemo 1, Lemo 2. The write maps
    ''' them to trigger codes, and the decode maps those codes back to these indices.
    ''' </summary>
    Public Property pcbo_FGTriggerSourceItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            Return Me.cbo_FGTriggerSource.Items
        End Get
        Set(ByVal Value As System.Windows.Forms.ComboBox.ObjectCollection)
            Me.cbo_FGTriggerSource.Items.Clear()
            Dim aFGTriggerSourceItems(Value.Count - 1) As Object
            Value.CopyTo(aFGTriggerSourceItems, 0)
            Me.cbo_FGTriggerSource.Items.AddRange(aFGTriggerSourceItems)
        End Set
    End Property

#Region " USI-Number, Module-Number"
    ''' <summary>
    ''' -1 means not yet set by the parent form. uc_intFunctionGenerator_Shown refuses to enable the
    ''' control while either number is negative.
    ''' </summary>
    Dim iParentUSINr As Integer = -1
    Dim iParentModuleNr As Integer = -1

    <System.ComponentModel.DefaultValue("-1")> _
 <System.ComponentModel.Description("USI-Nummer des Parent-Moduls")> _
  Friend Property piParentUSINr() As Integer     'FriendClass_uC_ = FriendClass_USIWork_uC_
        Get
            Return iParentUSINr
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue("-1")> _
     <System.ComponentModel.Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer     'FriendClass_uC_ = FriendClass_USIWork_uC_
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
    End Property

#End Region

    'Working registers
    Dim sFSPxxx_intFunctionGenerator As String = String.Empty   'FriendClass_uC_  'This FSP varies from module to module and thus has to be defined in the Form and then passed to the UserControl.

#End Region

#Region " FriendClass_uC_ - Properites "


    <System.ComponentModel.DefaultValue("")> _
   <System.ComponentModel.Description("Dieser FSP unterscheidet sich mitunter von Modul zu Modul und muss daher im Form festgelegt und an das UserControl übergeben werden")> _
  Friend Property psFSPxxx_intFunctionGenerator() As String     'FriendClass_uC_ = FriendClass_USIWork_uC_
        Get
            Return sFSPxxx_intFunctionGenerator
        End Get
        Set(ByVal value As String)
            sFSPxxx_intFunctionGenerator = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue("")> _
   <System.ComponentModel.Description("")> _
  Friend Property pbtn_ReadFGConfig_Visible() As Boolean
        Get
            Return btn_ReadFGConfig.Visible
        End Get
        Set(ByVal value As Boolean)
            btn_ReadFGConfig.Visible = value
        End Set
    End Property

#End Region

#Region " FG - Control Code "

#Region " Form Code Loading"


    Private Sub LoadThisUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'All loading into Form controls have to be done with the current module option set to True as otherwise potential errors in writing, as setting back controls when a wrong value appears, write wrong values into the module.
        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = True   'Make sure that initial load of values does not cause a Save-Asterisk.

        ' Hidden at start. Only choosing "User button" as the trigger source makes this button
        ' visible.
        Me.btn_HalfPeriodGeneration.Visible = False

        ' Applies the visibility set for the current mode once at load. Otherwise the pulse and
        ' ramp controls would all show until the user changes the mode.
        Call cbo_FGModeSelection_SelectedIndexChanged()
        Call FG_SetFunctionGeneratorControls()

        'Move here as it wrte once the current connected USI and module number before, thus overwirting the connection with each file writing
        'even though this USI and module is not even open
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = False   'As setting was made at the beginning of this loading part, set it back to flag valid entries.

    End Sub

    Friend Sub uc_intFunctionGenerator_Shown()

        ' Until every value passes this check, bParentFormCompletelyLoaded stays False. Writes and
        ' reads are then not sent, except while a PARA text file is being generated.
        If sFSPxxx_intFunctionGenerator = String.Empty Or iParentUSINr < 0 Or iParentModuleNr < 0 Then
            Const csTxt As String = "Not all 'uc_intFunctionGenerator.FriendClass_uC_' variables initialized - DEBUG!"
            Const csTitle As String = "Debug"
            Call ShowMessage.ShowMessage.ShowMsg(csTxt, ShowMessage.ShowMsgImage.cError_Image, csTitle, "Microsoft Sans Serif", 8)
        Else
            bParentFormCompletelyLoaded = True
            bUserControlCompletelyLoaded = True
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Only direct children are visited. TextBoxes or ComboBoxes nested inside another container
    ''' keep their colour.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()

        For Each ctrl As System.Windows.Forms.Control In Me.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Or TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                ctrl.BackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds a 32 hex character payload: mode (1), trigger (1), ramp step time (6), low duration
    ''' (6), high duration (6), low voltage (6), top voltage (6).
    ''' </summary>
    Friend Sub f_WriteConfigurationIntoMFU(Optional ByVal UserButtonAsTrigger As Integer = 0)

        Dim TriggerMetaInput As Integer = 0
        Dim TriggerMode As Integer = 0

        ' And binds tighter than Or. So when a PARA text file is being generated, the payload is
        ' sent even if the control is not loaded or the device is closed.
        If bParentFormCompletelyLoaded And mod_Variables.ProjectWideVariables.bFT_DeviceOpen And mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False Or mod_Variables.ProjectWideVariables.bGeneratingPARATextFile = True Then

            '----------------------------------------------------------------------------
            '   cbo_FGModeSelection IndexChanged
            '   0 = Pulse mode pbo_FunctionGenerator
            '   1 = Ramp mode PictureBox_Rampe
            '   2 = Manual mode (Lemo 1, 2)
            '------------------------------------------------------------------------------
            Select Case Me.cbo_FGModeSelection.SelectedIndex
                Case 0 'Pulse mode
                    TriggerMode = 0 'x = 0000
                Case 1 'Ramp mode
                    TriggerMode = 0
                Case 2 'Lemo 1/2 mode
                    TriggerMode = 1 'Triggermode Lemo - x = 1xxx
                    TriggerMetaInput = 0 'Triggermetaquelle
            End Select

            '----------------------------------------------------------------------------
            '   cbo_FGTriggerSource IndexChanged
            '------------------------------------------------------------------------------
            If Me.cbo_FGModeSelection.SelectedIndex <> 2 Then ' TriggerMode 2 is for the Lemo I/O Mode
                Select Case Me.cbo_FGTriggerSource.SelectedIndex
                    Case 0 '"None (free running)"
                        TriggerMetaInput = 0 'Triggerquelle None - 000x

                    Case 1 '"User button"
                        ' Both 0 (the plain write button) and 2 select the falling edge. Only 1
                        ' selects the rising edge.
                        If UserButtonAsTrigger = 1 Then
                            TriggerMetaInput = 14  '000E User button = Rising edge
                        ElseIf UserButtonAsTrigger = 2 Then
                            TriggerMetaInput = 15     '000F User button = Falling edge
                        Else
                            TriggerMetaInput = 15     '000F User button = Falling edge
                        End If

                        'Set StopOsci Mode
                        TriggerMode = 2 'StopOsci-Mode = 2

                    Case 2 '"Internal Scope"
                        TriggerMetaInput = 13   'Triggerquelle Internal Oscilloscope - Received with 12 + 1 (ID of the module itself)

                        'Set StopOsci Mode
                        TriggerMode = 2 'StopOsci-Mode = 2

                    Case 3 '"Front lemo 1 ( X3 )" 'lemos on front =4 
                        TriggerMetaInput = 12     'Triggerquelle Lemo 1 = slot 3 x1

                        'Set StopOsci Mode
                        TriggerMode = 2 'StopOsci-Mode = 2

                    Case 4 '"Front lemo 2 ( X4 )" 'lemos on front =4 
                        TriggerMetaInput = 11     'Triggerquelle Lemo 2 = slot 4 = x2

                        'Set StopOsci Mode
                        TriggerMode = 2 'StopOsci-Mode = 2
                End Select
            End If


            '----------------------------------------------------------------------------
            '   Read values out of Form and generate Variables
            '------------------------------------------------------------------------------
            Dim xLowLengthTime As Long = Convert.ToInt64(Convert.ToDouble(tbo_FGLowermostValueDurationTime.Text))
            ' Index 0 is "µS". Example: 1000 µS gives 1000 + 65536 = 66536, which is sent as
            ' "0103E8". 1000 mS is sent as "0003E8".
            If cbo_FGLowermostValueDurationTimeUnit.SelectedIndex = 0 Then
                'Unit flag: add 65536 (bit 16)
                xLowLengthTime = Convert.ToInt64(xLowLengthTime + 65536.0)
            End If

            Dim xHighLengthTime As Long = Convert.ToInt64(Convert.ToDouble(tbo_FGTopValueDurationTime.Text))
            If cbo_FGTopValueDurationTimeUnit.SelectedIndex = 0 Then
                'Unit flag: add 65536 (bit 16)
                xHighLengthTime = Convert.ToInt64(xHighLengthTime + 65536.0)
            End If

            ' These two values feed only the ramp step below. The voltages in the payload are
            ' parsed again from the text boxes.
            Dim TopVolt As Double
            TopVolt = mod_Convert.mod_Convert_StringToDouble(tbo_FGTopValue.Text)
            Dim LowVolt As Double
            LowVolt = mod_Convert.mod_Convert_StringToDouble(tbo_FGLowermostValue.Text)

            Dim RampUpTime As Double
            RampUpTime = mod_Convert.mod_Convert_StringToDouble(tbo_FGRampRiseTime.Text)

            'Here we are converting the values into the bit values for the calculation
            Dim DifVoltBit As Double = TopVolt - LowVolt
            'Variable for the DeltaVoltBit Calculation = 11 V/32768
            Dim DeltaVoltBit As Double = DifVoltBit / 0.000335693359375

            'Polarity does nothing with the DeltaVoltTime
            Dim DeltaVoltTime As Double = (RampUpTime * 100000) / DeltaVoltBit
            'DeltaVoltTime int:
            Dim xDeltaVoltTime As Long = Convert.ToInt64(DeltaVoltTime)

            'USB send buffer to MDU or MFU(Module FPGA UART)
            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", iParentUSINr, iParentModuleNr, Me.sFSPxxx_intFunctionGenerator, mod_Convert.mod_Convert_LongToHexString(TriggerMode, 1) & mod_Convert.mod_Convert_LongToHexString(TriggerMetaInput, 1) & mod_Convert.mod_Convert_LongToHexString(xDeltaVoltTime, 6) &
                                                       mod_Convert.mod_Convert_LongToHexString(xLowLengthTime, 6) & mod_Convert.mod_Convert_LongToHexString(xHighLengthTime, 6) &
                                                       mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_FGLowermostValue.Text), 6, 11, -11, 32, 5.122274161577754E-09) &
                                                       mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_FGTopValue.Text), 6, 11, -11, 32, 5.122274161577754E-09))

        End If

    End Sub

    Private Sub FG_SetFunctionGeneratorControls()

    End Sub


    '----------------------------------------------------------------------------
    '   cbo_FGModeSelection IndexChanged
    '   0 = Pulse mode 
    '   1 = Ramp mode 
    '   2 = Manual mode (Lemo 1,2) 
    '------------------------------------------------------------------------------    
    Private Sub cbo_FGModeSelection_SelectedIndexChanged() Handles cbo_FGModeSelection.SelectedIndexChanged
        Select Case Me.cbo_FGModeSelection.SelectedIndex
            Case 0 'Pulse mode
                Me.tbo_FGRampRiseTime.Visible = False
                ' Forces the ramp field to zero so that a read back decodes this as pulse mode.
                Me.tbo_FGRampRiseTime.Text = 0
                Me.tbo_FGTopValueDurationTime.Visible = True
                Me.cbo_FGTopValueDurationTimeUnit.Visible = True
                Me.lbl_FGTopValueDurationTime.Visible = True
                Me.tbo_FGLowermostValueDurationTime.Visible = True
                Me.cbo_FGLowermostValueDurationTimeUnit.Visible = True
                Me.lbl_FGLowermostValueDurationTime.Visible = True
                Me.lbl_FG_RampRiseTime.Visible = False
                Me.FG_Label_Ramp.Visible = False
                Me.PictureBox_Rampe.Visible = False
                Me.pbo_FunctionGenerator.Visible = True
                Me.cbo_FGTriggerSource.Visible = True
                Me.lbl_TriggerSource.Visible = True
                Me.btn_HalfPeriodGeneration.Visible = (Me.cbo_FGTriggerSource.SelectedIndex = 1)
                Me.lbl_ManualMode.Visible = False
            Case 1 'Ramp mode
                Me.tbo_FGRampRiseTime.Visible = True
                Me.tbo_FGTopValueDurationTime.Visible = True
                Me.cbo_FGTopValueDurationTimeUnit.Visible = True
                Me.lbl_FGTopValueDurationTime.Visible = True
                Me.tbo_FGLowermostValueDurationTime.Visible = True
                Me.cbo_FGLowermostValueDurationTimeUnit.Visible = True
                Me.lbl_FGLowermostValueDurationTime.Visible = True
                Me.lbl_FG_RampRiseTime.Visible = True
                Me.FG_Label_Ramp.Visible = True
                Me.PictureBox_Rampe.Visible = True
                Me.pbo_FunctionGenerator.Visible = False
                Me.cbo_FGTriggerSource.Visible = True
                Me.lbl_TriggerSource.Visible = True
                Me.btn_HalfPeriodGeneration.Visible = (Me.cbo_FGTriggerSource.SelectedIndex = 1)
                Me.lbl_ManualMode.Visible = False
            Case 2 'Lemo 1/2 mode
                Me.tbo_FGRampRiseTime.Visible = False
                Me.tbo_FGRampRiseTime.Text = 0
                Me.lbl_FG_RampRiseTime.Visible = False
                Me.tbo_FGTopValueDurationTime.Visible = False
                Me.cbo_FGTopValueDurationTimeUnit.Visible = False
                Me.lbl_FGTopValueDurationTime.Visible = False
                Me.tbo_FGLowermostValueDurationTime.Visible = False
                Me.cbo_FGLowermostValueDurationTimeUnit.Visible = False
                Me.lbl_FGLowermostValueDurationTime.Visible = False
                Me.FG_Label_Ramp.Visible = False
                Me.PictureBox_Rampe.Visible = True
                Me.pbo_FunctionGenerator.Visible = False
                Me.cbo_FGTriggerSource.Visible = False
                Me.lbl_TriggerSource.Visible = False
                ' The trigger combo box keeps its index while hidden. Switching back to pulse or
                ' ramp mode restores the previous trigger source without raising its handler.
                Me.btn_HalfPeriodGeneration.Visible = False
                Me.lbl_ManualMode.Visible = True
        End Select

    End Sub

    '----------------------------------------------------------------------------
    '   cbo_FGTriggerSource IndexChanged
    '------------------------------------------------------------------------------    
    Private Sub cbo_FGTriggerSource_SelectedIndexChanged() Handles cbo_FGTriggerSource.SelectedIndexChanged
        Select Case Me.cbo_FGTriggerSource.SelectedIndex
            Case 0 ' None (free running), 
                Me.btn_HalfPeriodGeneration.Visible = False
                Me.lbl_HalfPeriodGenerationPulseRamp.Visible = False
            Case 1 ' User button, 
                Me.btn_HalfPeriodGeneration.Visible = True
                Me.lbl_HalfPeriodGenerationPulseRamp.Visible = True
            Case 2 ' Internal Scope,
                Me.btn_HalfPeriodGeneration.Visible = False
                Me.lbl_HalfPeriodGenerationPulseRamp.Visible = False
            Case 3 ' Front lemo 1 ( X3 )" 'lemos on front=4", 
                Me.btn_HalfPeriodGeneration.Visible = False
                Me.lbl_HalfPeriodGenerationPulseRamp.Visible = False
            Case 4 'Front lemo 2 ( X4 )" 'lemos on front =4 
                Me.btn_HalfPeriodGeneration.Visible = False
                Me.lbl_HalfPeriodGenerationPulseRamp.Visible = False
        End Select
    End Sub

    '----------------------------------------------------------------------------
    '   Decode FSPxxx_Reply
    '------------------------------------------------------------------------------   
    Private Sub Decode_FSPxxx_Reply(ByVal sDataToBeDecoded As String)

        ' The first hex digit is the TriggerMode written above: 0 pulse/ramp free running, 1
        ' manual, 2 StopOsci. Any other digit leaves mode and trigger unchanged, but the remaining
        ' fields are still decoded.
        Select Case Convert.ToInt32(sDataToBeDecoded.Substring(0, 1), 16)
            Case 0 'pulse mode                        00000001000153395E0000000B23
                ' A zero ramp step field means pulse mode, matching the 0 forced into the rise
                ' time when pulse mode is selected.
                If Convert.ToInt32(sDataToBeDecoded.Substring(2, 6), 16) = 0 Then
                    Me.cbo_FGModeSelection.SelectedIndex = 0 'pulse mode

                Else
                    Me.cbo_FGModeSelection.SelectedIndex = 1 'ramp mode

                End If

                Me.cbo_FGTriggerSource.SelectedIndex = 0
            Case 1 'Manual mode (Lemo 0,1)
                Me.cbo_FGModeSelection.SelectedIndex = 2
                Me.cbo_FGTriggerSource.SelectedIndex = 0

            Case 2 'StopOsci mode                        002EE000000000002710FFFF0000400045FC45FC
                If Convert.ToInt32(sDataToBeDecoded.Substring(2, 6), 16) = 0 Then
                    Me.cbo_FGModeSelection.SelectedIndex = 0
                Else
                    Me.cbo_FGModeSelection.SelectedIndex = 1
                End If

                ' The trigger letter is taken from character 1 of the reply. E and F both map to
                ' "User button", so the edge chosen at write time is not restored.
                Select Case sDataToBeDecoded.Substring(1, 1)
                    Case "F", "E"
                        Me.cbo_FGTriggerSource.SelectedIndex = 1 'User button FallingEdge (x = 000F) or RisingEdge (x = 000E)
                    Case "D" 'Internal Oscilloscope, Trigger Quelle
                        Me.cbo_FGTriggerSource.SelectedIndex = 2 '000D 'Internal Oscilloscope, Trigger Quelle
                    Case "C" '"Front lemo 1 ( X3 )" 'lemos on front =4", 
                        Me.cbo_FGTriggerSource.SelectedIndex = 3 '000C 'Front lemo 1 ( X3 )" 'lemos on front =4", 
                    Case "B" '"Front lemo 2 ( X4 )" 'lemos on front =4 "
                        Me.cbo_FGTriggerSource.SelectedIndex = 4 '000B '"Front lemo 2 ( X4 )" 'lemos on front =4 "
                End Select
        End Select

        'See MFU_Modules_CustomerSpecials.vhd command processor to understand
        'why above expressions are not the same.

        Me.tbo_FGLowermostValueDurationTime.Text = Convert.ToString(Convert.ToInt32(sDataToBeDecoded.Substring(8, 6), 16) And 65535)

        ' Hex digit 9 holds bits 16..19 of the 24-bit duration field, so its bit 0 is the µS flag
        ' added on write. The text above takes only the low 16 bits. Example: "0103E8" gives 1000
        ' and µS.
        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(sDataToBeDecoded.Substring(9, 1), 16), 0) = True Then
            Me.cbo_FGLowermostValueDurationTimeUnit.SelectedIndex = 0
        Else
            Me.cbo_FGLowermostValueDurationTimeUnit.SelectedIndex = 1
        End If

        'Check tbo_FGTopValueDurationTime value
        Me.tbo_FGTopValueDurationTime.Text = Convert.ToString(Convert.ToInt32(sDataToBeDecoded.Substring(14, 6), 16) And 65535)
        If mod_Functions.mod_Functions_CheckIfSpecificBitIsSet(Convert.ToUInt64(sDataToBeDecoded.Substring(15, 1), 16), 0) = True Then
            Me.cbo_FGTopValueDurationTimeUnit.SelectedIndex = 0
        Else
            Me.cbo_FGTopValueDurationTimeUnit.SelectedIndex = 1
        End If


        'Check tbo_FGLowermostValue value
        Me.tbo_FGLowermostValue.Text = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(sDataToBeDecoded.Substring(20, 6) & "00", 16)).ToString("0.00")


        ' As for the lowermost value above, the 6 digits are the upper 24 bits of a 32-bit value,
        ' so "00" restores the low byte. Parsing 8 hex digits into Int32 makes values from
        ' 80000000 upward negative, which is how negative voltages come back.
        Me.tbo_FGTopValue.Text = mod_Convert.mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(sDataToBeDecoded.Substring(26, 6) & "00", 16)).ToString("0.00")


        ' Must run after both voltage boxes are filled, because it reads them back. It inverts the
        ' ramp step formula. Example: 1678 * 59578.18 / 100000 = 999.72, which is shown as 1000.
        Me.tbo_FGRampRiseTime.Text = Convert.ToString(Convert.ToInt32(((Convert.ToInt32(sDataToBeDecoded.Substring(2, 6), 16) * ((Convert.ToDouble(Me.tbo_FGTopValue.Text) - Convert.ToDouble(Me.tbo_FGLowermostValue.Text)) / 0.000335693359375) / 100000))))

    End Sub

#End Region

''' <summary>
''' Added in Load and removed in Dispose. Every live instance receives every forwarded reply, so
''' each one filters on its own USI, module and FSP. A reply too short for the Substring offsets in
''' Decode_FSPxxx_Reply throws, and the exception is shown here rather than rethrown.
''' </summary>
Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        Try
            If Me.Parent IsNot Nothing And e.iUSINr = iParentUSINr And e.iModuleNr = iParentModuleNr Then

                'Process only if parameter e = FSPxxx, that is the final FSP otherwise control would be updated to often or too few.
                Select Case e.iFSP
                    Case mod_Convert.mod_Convert_FSPStringIntoInteger(sFSPxxx_intFunctionGenerator)
                        Decode_FSPxxx_Reply(e.sData)
                End Select

            End If

        Catch ex As Exception
            Call ShowMessage.ShowMessage.ShowMsg(ex, "uc_intFunctionGenerator - EvaluateResponseOfReadFSPxx_Event", ShowMessage.ShowMsgImage.cError_Image)
        End Try
    End Sub

#Region " Control Functions"

    ''' <summary>
    ''' This only queues the request. The controls are filled later, when the reply arrives through
    ''' EvaluateResponseOfReadFSPxx_Event.
    ''' </summary>
    Private Sub btn_ReadFGConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadFGConfig.Click

        If bParentFormCompletelyLoaded And mod_Variables.ProjectWideVariables.bFT_DeviceOpen Then
            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", iParentUSINr, iParentModuleNr, sFSPxxx_intFunctionGenerator, "")
        End If

    End Sub


    ''' <summary>
    ''' Keeps Top strictly above Lowermost and within -11..11 V. The name with its first 6
    ''' characters dropped ("TopValue") is used as the option name and in the message title.
    ''' </summary>
    Private Sub tbo_FGTopValue_Leave() Handles tbo_FGTopValue.Leave

        'The top value cannot exist alone, it always needs the tbo_FGLowermostValue value as reference.
        'So when tbo_FGTopValue shall be changed, it has to be checked against the existing valid tbo_FGLowermostValue.

        Dim sFSPxxxModuleOption As String = mod_Functions.mod_Functions_StringRight(Me.tbo_FGTopValue.Name, Me.tbo_FGTopValue.Name.Length - 6) 'FriendClass_uC_ = FriendClass_USIWork_uC_

        If mod_Convert.mod_Convert_StringToDouble(Me.tbo_FGTopValue.Text) > mod_Convert.mod_Convert_StringToDouble(Me.tbo_FGLowermostValue.Text) Then
            Me.tbo_FGTopValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(Me.tbo_FGTopValue.Text, 11, -11, "The ""Top value"" may not", "V", "0.00", sFSPxxxModuleOption, False)
        Else
            Const csTxt As String = "You can not set the ""Top value"" equal or lower than the ""Lowermost value""" & vbNewLine &
                                    """Top value"" is automatically set to ""Lowermost value + 1"""
            Call ShowMessage.ShowMessage.ShowMsg(csTxt, ShowMessage.ShowMsgImage.cError_Image, Me.Name & "-" & sFSPxxxModuleOption, "Microsoft Sans Serif", 8)

            Me.tbo_FGTopValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(CStr(mod_Convert.mod_Convert_StringToDouble(Me.tbo_FGLowermostValue.Text) + 1), 11, -11, "The ""Top value"" may not", "V", "0.00", sFSPxxxModuleOption, False)

        End If

    End Sub


    ''' <summary>
    ''' Mirror of the Top value check. On a conflict, Lowermost becomes Top - 1, again limited to
    ''' -11..11 V.
    ''' </summary>
    Private Sub tbo_FGLowermostValue_Leave() Handles tbo_FGLowermostValue.Leave
        Dim sFSPxxxModuleOption As String = mod_Functions.mod_Functions_StringRight(tbo_FGLowermostValue.Name, tbo_FGLowermostValue.Name.Length - 6)

        If mod_Convert.mod_Convert_StringToDouble(Me.tbo_FGLowermostValue.Text) < mod_Convert.mod_Convert_StringToDouble(Me.tbo_FGTopValue.Text) Then

            Me.tbo_FGLowermostValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(Me.tbo_FGLowermostValue.Text, 11, -11, "The ""Lowermost value"" may not", "V", "0.00", sFSPxxxModuleOption, False)
        Else
            Dim csTxt As String = "You can not set the ""Top value"" equal or higher than the ""Lowermost value""" & vbNewLine &
                                   """Lowermost value"" is automatically set to ""Top value - 1"""
            Call ShowMessage.ShowMessage.ShowMsg(csTxt, ShowMessage.ShowMsgImage.cError_Image, Me.Name & "-" & sFSPxxxModuleOption, "Microsoft Sans Serif", 8)

            Me.tbo_FGLowermostValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(CStr(mod_Convert.mod_Convert_StringToDouble(Me.tbo_FGTopValue.Text) - 1), 11, -11, "The ""Lowermoste value"" may not", "V", "0.00", sFSPxxxModuleOption, False)
        End If
    End Sub

    ''' <summary>
    ''' Limited to 0..30000 with no decimals, so the unit flag added at bit 16 cannot overlap the
    ''' value.
    ''' </summary>
    Private Sub tbo_FGTopValueDurationTime_Leave() Handles tbo_FGTopValueDurationTime.Leave

        tbo_FGTopValueDurationTime.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_FGTopValueDurationTime.Text, ciMaximumValueForTimes, 0, "The ""Top value duration"" may not", "", "0", mod_Functions.mod_Functions_StringRight((tbo_FGTopValueDurationTime.Name), tbo_FGTopValueDurationTime.Name.Length - 6), False)

    End Sub

    Private Sub tbo_FGLowermostValueDurationTime_Leave() Handles tbo_FGLowermostValueDurationTime.Leave

        tbo_FGLowermostValueDurationTime.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_FGLowermostValueDurationTime.Text, ciMaximumValueForTimes, 0, "The ""Lowermost duration"" may not", "", "0", mod_Functions.mod_Functions_StringRight((tbo_FGLowermostValueDurationTime.Name), tbo_FGLowermostValueDurationTime.Name.Length - 6), False)

    End Sub

    Private Sub tbo_FGRampRiseTime_Leave() Handles tbo_FGRampRiseTime.Leave

        tbo_FGRampRiseTime.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_FGRampRiseTime.Text, ciMaximumValueForTimes, 0, "The ""Ramp rise time"" may not", "", "0", mod_Functions.mod_Functions_StringRight((tbo_FGRampRiseTime.Name), tbo_FGRampRiseTime.Name.Length - 6), False)

    End Sub


    Private Sub btn_HalfPeriodGeneration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_HalfPeriodGeneration.Click

        ' Sends two complete configurations, rising edge first and then falling edge. The falling
        ' edge write is the last one the module receives.
        Call f_WriteConfigurationIntoMFU(1)
        Call f_WriteConfigurationIntoMFU(2)

    End Sub


    Private Sub btn_WriteFGConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteFGConfigurationIntoModuleRAM.Click
        '0 = Nothing or wrong pressed as Button, 1 = Rising edge, 2 = Falling edge

        Call f_WriteConfigurationIntoMFU(0)

    End Sub


#End Region

End Class
End Namespace
