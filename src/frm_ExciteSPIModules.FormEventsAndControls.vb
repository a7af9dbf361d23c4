' Drives a window for external SPI modules reached over a USB link: it reads a module's status and
' ID, writes the module ID and version (or other data) into its EEPROM, and controls ADC
' calibration and live view. Load fills the selectors, subscribes
' EvaluateResponseOfReadFSPxx_Event to the shared read-response event and starts Timer_500ms. Read
' buttons queue requests by raising evt_WriteIntoUSBSendBuffer, addressed by the USI and module
' numbers picked in the combo boxes. Write and calibrate buttons send nothing themselves; they
' only set iProgramEEPROMState or iADCCalibrationState. Hex text inputs are checked and forced to
' a fixed length when the user leaves them.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Public Class frm_ExciteSPIModules
    Inherits System.Windows.Forms.Form

#Region "Events"

#End Region

#Region "Form Events"

    ''' <summary>
    ''' The order matters here: controls are filled before the response handler is registered and
    ''' the timer is started, and bFormCompletelyLoaded is set only after all of that.
    ''' </summary>
    Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' For Timer_500ms_Tick
        rdo_EEPROMWriteInProgress.AutoCheck = False
        ' With AutoCheck off, a click does not toggle these indicators, so only code changes their
        ' Checked state.
        rdo_IncommingTripLineFromSPI.AutoCheck = False
        rdo_SlaveConnected.AutoCheck = False
        rdo_SPIPortBusy.AutoCheck = False
        Me.MyOwnProgressBar.Minimum = 0
        Me.MyOwnProgressBar.Value = 0

        Init_Controls()

        ' Register Subroutine
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Start the 500 ms timer
        Timer_500ms.Enabled = True

        ' Form loading done 
        bFormCompletelyLoaded = True

    End Sub

    ''' <summary>
    ''' Only a close by the user removes the handler and disposes the form; any other CloseReason
    ''' leaves the shared event still pointing at this form.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Select Case e.CloseReason
            Case CloseReason.UserClosing

                ' De-register Subroutine
                RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

                Me.Dispose()

        End Select

    End Sub

#End Region

#Region "Initialization"

    ''' <summary>
    ''' Selecting entries here fires the SelectedIndexChanged handlers below, so later lines can
    ''' overwrite what those handlers set.
    ''' </summary>
    Private Sub Init_Controls()

        ' Init. controls

        ' Status LEDs
        rdo_FSP017_ReadComplete.AutoCheck = False
        ' The indicators are both non-toggling and disabled, so they serve only as displays.
        rdo_FSP017_ReadComplete.Enabled = False
        rdo_FSP017_TriggerConditionDetected.AutoCheck = False
        rdo_FSP017_TriggerConditionDetected.Enabled = False
        rdo_FSP017_WriteComplete.AutoCheck = False
        rdo_FSP017_WriteComplete.Enabled = False

        ' Buttons ...
        btn_Write.Enabled = False

        ' Calibration specific -> initially disabled
        Init_CalibrationControls(False)

        'USI-Nr.
        cbo_USINr.Items.Clear()
        ' USI numbers are added as strings and module numbers as integers; both are turned back
        ' into numbers with CInt(SelectedItem) when requests are built.
        For i As Integer = 1 To 11
            cbo_USINr.Items.Add(i.ToString)
        Next
        ' Index 2 selects the third item, USI number "3".
        cbo_USINr.SelectedIndex = 2

        'Module-Nr.
        cbo_ModuleNr.Items.Clear()
        For i As Integer = 1 To 8
            cbo_ModuleNr.Items.Add(i)
        Next
        cbo_ModuleNr.SelectedIndex = 0
        ' Problem: the "GreenLED" of an SPi-Module is first switched on after an other bus-independent module has turned on. 
        '          --> I need some modification of the Power Configurator Parent Form!
        ' -> Thus, use for initialization a hardwired value

        ' SPI-ID
        tbo_DesiredModuleVersion.Text = "00"
        cbo_DesiredModuleID.Items.Clear()
        ' The upper bound is the count of enumSPIModuleType names minus 2, so with five names i
        ' runs 0 to 3 and adds "00" to "03". The two-digit form lets an ID join a two-digit
        ' version to make the four-character EEPROM data.
        For i As Integer = 0 To System.Enum.GetNames(GetType(enumSPIModuleType)).Length - 2 '-2 because only the first indizes count 
            cbo_DesiredModuleID.Items.Add(i.ToString("00"))
        Next i
        ' Moving from no selection to index 0 fires cbo_ModuleID_SelectedIndexChanged, which reads
        ' tbo_DesiredModuleVersion. That is why the version text is set to "00" just before this
        ' line.
        cbo_DesiredModuleID.SelectedIndex = 0

        ' SPI-Port
        cbo_SPIPort.Items.Clear()
        ' Ports 1 to 4 map to SelectedIndex 0 to 3, and later code uses that zero-based index
        ' directly.
        For i As Integer = 1 To 4
            cbo_SPIPort.Items.Add(i)
        Next
        cbo_SPIPort.SelectedIndex = 0

        ' Init. adress dependent .text field
        Init_cbo_EEPROMWriteAddress()

        ' Default value for writing
        tbo_EEPROMDataToWrite.Text = "0000"

    End Sub

    ''' <summary>
    ''' Enables or disables the calibration controls as a group. Setting Checked to False fires the
    ''' live-view handler only if the box was checked. When enabling, the handler is called
    ''' directly, so the colour and text match the unchecked state either way.
    ''' </summary>
    Private Sub Init_CalibrationControls(ByVal bEnabledCondition As Boolean)

        btn_Calibrate.Enabled = bEnabledCondition
        chk_LiveView_ADCx.Enabled = bEnabledCondition
        btn_ReadOffsetsGains.Enabled = bEnabledCondition
        chk_16xAverage_ADC.Enabled = bEnabledCondition

        ' chk_LiveView_ADCx does have a different behaviour when disabled, thus manually handle the EnabledCondition
        chk_LiveView_ADCx.Checked = False
        If bEnabledCondition = False Then
            chk_LiveView_ADCx.BackColor = btn_ReadOffsetsGains.BackColor
        Else
            Call chk_ADCLiveView_CheckedChanged(Nothing, Nothing)
        End If

        tbo_ReferenceVoltage.Enabled = bEnabledCondition

        For i As Integer = 1 To 4
            ' The labels are looked up by name among the form's direct child controls, so each
            ' name with suffix 1 to 4 must exist at that level. Otherwise Item returns Nothing and
            ' setting Enabled throws.
            DirectCast(Me.Controls.Item("lbl_LiveView_RawADC" & i.ToString("0")), Label).Enabled = bEnabledCondition
            DirectCast(Me.Controls.Item("lbl_LiveView_CorrectedADC" & i.ToString("0")), Label).Enabled = bEnabledCondition
            DirectCast(Me.Controls.Item("lbl_Offset_ADC" & i.ToString("0")), Label).Enabled = bEnabledCondition
            DirectCast(Me.Controls.Item("lbl_Gain_ADC" & i.ToString("0")), Label).Enabled = bEnabledCondition
        Next i

    End Sub

    Private Sub Init_cbo_EEPROMWriteAddress()
        ' Init. adress dependent .text field
        cbo_EEPROMWriteAddress.Items.Clear()
        ' All four IDs give the same single entry and select it. If no ID is selected (-1 + 1 = 0)
        ' or the ID is above 4, the list stays empty with no selection, and btn_Write_Click then
        ' refuses to write.
        Select Case cbo_DesiredModuleID.SelectedIndex + 1
            Case 1
                cbo_EEPROMWriteAddress.Items.Add("0x00 to 0x01 => Module ID and Module Version")
                cbo_EEPROMWriteAddress.SelectedIndex = 0 ' 0x00

            Case 2
                cbo_EEPROMWriteAddress.Items.Add("0x00 to 0x01 => Module ID and Module Version")
                cbo_EEPROMWriteAddress.SelectedIndex = 0 ' 0x00

            Case 3
                cbo_EEPROMWriteAddress.Items.Add("0x00 to 0x01 => Module ID and Module Version")
                cbo_EEPROMWriteAddress.SelectedIndex = 0 ' 0x00

            Case 4
                cbo_EEPROMWriteAddress.Items.Add("0x00 to 0x01 => Module ID and Module Version")
                cbo_EEPROMWriteAddress.SelectedIndex = 0 ' 0x00

        End Select
    End Sub

    ''' <summary>
    ''' Only top-level controls are visited; controls inside containers follow their container's
    ''' Enabled state. btn_Calibrate keeps whatever state it had.
    ''' </summary>
    Private Sub EnableDisableAllControls(ByVal bEnable As Boolean)

        ' "set_Enabled" all controls of this form except btn_Calibrate to bEnable
        For Each ctl As Control In Me.Controls
            If Not ctl.Name = "btn_Calibrate" Then
                ctl.Enabled = bEnable
            End If
        Next ctl

    End Sub

#End Region

#Region "Buttons, comboboxes, textboxes, leave event, etc"

    Private Sub btn_Read_Click(sender As Object, e As System.EventArgs) Handles btn_Read.Click

        ' Status and then ID are queued, in that order, as read requests. The replies come back
        ' through evt_modEvents_ForwardReadFSPData, which was registered on load.
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", CInt(cbo_USINr.SelectedItem), CInt(cbo_ModuleNr.SelectedItem), "FSP106_ExtSPI_Status", ""))
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", CInt(cbo_USINr.SelectedItem), CInt(cbo_ModuleNr.SelectedItem), "FSP096_ExtSPI_ID", ""))

    End Sub

    ''' <summary>
    ''' The label takes the one-based ID: index 0 gives the first module name. The "&lt;= 0" test
    ''' also covers an empty address list (-1). Example: ID "01" with version "00" gives data
    ''' "0100".
    ''' </summary>
    Private Sub cbo_ModuleID_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbo_DesiredModuleID.SelectedIndexChanged

        ' cbo_DesiredModuleID -> lbl_DesiredModuleID
        Set_lbl_x_ConnectedModule(lbl_DesiredConnectedModule, cbo_DesiredModuleID.SelectedIndex + 1)

        ' Init. adress dependent .text field
        Init_cbo_EEPROMWriteAddress()

        ' write to EEPROM 0.00 -> 0x00 to 0x01 => Module ID and Module Version
        If cbo_EEPROMWriteAddress.SelectedIndex <= 0 Then
            ' init. text only for the "Module ID" and "Module Version"
            tbo_EEPROMDataToWrite.Text = (cbo_DesiredModuleID.SelectedItem.ToString & tbo_DesiredModuleVersion.Text.Substring(0, 2))
        End If

    End Sub

    ''' <summary>
    ''' Maps the one-based module index 1 to 4 to a module name; any other value, including 0, shows
    ''' the undefined text.
    ''' </summary>
    Private Sub Set_lbl_x_ConnectedModule(ByVal lbl As Label, ByVal iIndex As Integer)

        Select Case iIndex
            Case 1
                lbl.Text = "FG662_08x_SPI_IO_Extension"
            Case 2
                lbl.Text = "FG662_11x_SPI_Optical_IO_Extension"
            Case 3
                lbl.Text = "FG662_13x_SPI_MainsSync_Module"
            Case 4
                lbl.Text = "FG662_10x_SPI_ADC"
            Case Else
                lbl.Text = "undefined/not readable"
        End Select

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Leave. The version is forced to exactly two hex characters,
    ''' so Substring(0, 2) below cannot fail.
    ''' </summary>
    Private Sub tbo_DesiredModuleVersion_TextChanged(sender As Object, e As System.EventArgs) Handles tbo_DesiredModuleVersion.Leave
        ' Version
        tbo_DesiredModuleVersion.Text = CheckValueForAdmissibility(tbo_DesiredModuleVersion.Text, 2, mod_Functions_StringRight(tbo_DesiredModuleVersion.Name, tbo_DesiredModuleVersion.Name.Length - 4))

        ' write to EEPROM 0.00 -> 0x00 to 0x01 => Module ID and Module Version
        If cbo_EEPROMWriteAddress.SelectedIndex = 0 Then
            ' init. text only for the "Module ID" and "Module Version"
            tbo_EEPROMDataToWrite.Text = (cbo_DesiredModuleID.SelectedItem.ToString & tbo_DesiredModuleVersion.Text.Substring(0, 2))
        End If
    End Sub

    ''' <summary>
    ''' The data to write is forced to exactly four hex characters whenever the box loses focus.
    ''' </summary>
    Private Sub tbo_EEPROMDataToWrite_Leave(sender As Object, e As System.EventArgs) Handles tbo_EEPROMDataToWrite.Leave
        ' Data
        tbo_EEPROMDataToWrite.Text = CheckValueForAdmissibility(tbo_EEPROMDataToWrite.Text, 4, mod_Functions_StringRight(tbo_EEPROMDataToWrite.Name, tbo_EEPROMDataToWrite.Name.Length - 4))
    End Sub

    ''' <summary>
    ''' Returns sString in upper case, with each non-hex character replaced by "0", then cut or
    ''' left-padded to exactly iLength. Each change shows a message box. Examples: "1g" with length
    ''' 4 becomes "1G", then "10", then "0010"; "12345" becomes "1234"; an empty string becomes
    ''' "0000".
    ''' </summary>
    Private Function CheckValueForAdmissibility(ByVal sString As String, _
                                                ByVal iLength As Integer, _
                                                ByVal sCtlName As String) As String

        Dim cAr() As Char = sString.ToUpper.ToCharArray
        Dim sValue As String = String.Empty
        Dim cValue As Short

        For i As Integer = 0 To cAr.Length - 1
            ' Convert.ToInt16 on a Char gives its character code: 48 to 57 are the digits and 65
            ' to 70 are "A" to "F".
            cValue = Convert.ToInt16(cAr(i))
            If ((cValue >= 48 AndAlso cValue <= 57) OrElse _
                (cValue >= 65 AndAlso cValue <= 70) OrElse _
                (cValue >= 97 AndAlso cValue <= 102)) Then
                ' 0...9 and the Characters "A...F" and "a...f" are valid
                sValue += cAr(i)
            Else
                Call ShowMessage.ShowMessage.ShowMsg("""" + cAr(i).ToString + """ is not allowed be replaced by """"0.""", ShowMessage.ShowMsgImage.Exclamation, sCtlName + "-Illegal characters in data string", "Microsoft Sans Serif", 8)
                sValue += "0"
            End If
        Next i

        ' Truncation keeps the leftmost characters.
        If sValue.Length > iLength Then
            Call ShowMessage.ShowMessage.ShowMsg("The maximum string length is " + iLength.ToString + " characters." + vbNewLine + "The length will be truncated", ShowMessage.ShowMsgImage.Exclamation, sCtlName + "-data string too long", "Microsoft Sans Serif", 8)
            sValue = sValue.Substring(0, iLength)
        End If

        If sValue.Length < iLength Then
            Call ShowMessage.ShowMessage.ShowMsg("The string is too short, its length must be " + iLength.ToString + " characters." + vbNewLine + "Leading zeros are placed in front of the value", ShowMessage.ShowMsgImage.Exclamation, sCtlName + "-data string too short", "Microsoft Sans Serif", 8)
            sValue = sValue.PadLeft(iLength, Convert.ToChar("0"))
        End If

        CheckValueForAdmissibility = sValue

    End Function

    ''' <summary>
    ''' Index 0 makes the data box read-only and derives it from the ID and version. Any other
    ''' index, including -1 when the list is empty, makes the data editable and locks the ID and
    ''' version inputs.
    ''' </summary>
    Private Sub cbo_EEPROMWriteAddress_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbo_EEPROMWriteAddress.SelectedIndexChanged
        ' cbo_EEPROMWriteAddress(s] for read an write operations of the last "x * 2 Byte" of the EEPROM

        Select Case cbo_EEPROMWriteAddress.SelectedIndex
            Case 0
                ' prepare to write the "Module Id" and "Module Version" into the EEPROM

                ' init. text only for the "Module ID" and "Module Version"
                tbo_EEPROMDataToWrite.ReadOnly = True
                ' Item plus the first two characters of the version, e.g. "02" + "00" gives
                ' "0200".
                tbo_EEPROMDataToWrite.Text = (cbo_DesiredModuleID.SelectedItem.ToString & tbo_DesiredModuleVersion.Text.Substring(0, 2))

                cbo_DesiredModuleID.Enabled = True
                tbo_DesiredModuleVersion.Enabled = True

            Case Else
                ' prepare to write onto other parts of the EEPROM
                tbo_EEPROMDataToWrite.ReadOnly = False

                ' hint: do not enable DesiredModuleID, DesiredModuleVersion ... since they are now linked to tbo_ModuleID# and tbo_ModuleVersion#
                cbo_DesiredModuleID.Enabled = False
                tbo_DesiredModuleVersion.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Checks that an address is chosen and the data is not empty, in that order, then only sets
    ''' iProgramEEPROMState to 1. btn_Write starts disabled in Init_Controls.
    ''' </summary>
    Private Sub btn_Write_Click(sender As Object, e As System.EventArgs) Handles btn_Write.Click

        If cbo_EEPROMWriteAddress.SelectedIndex < 0 Then
            Call ShowMessage.ShowMessage.ShowMsg("""" + cbo_EEPROMWriteAddress.Name.Substring(4) + """ has to be set", ShowMessage.ShowMsgImage.Information, "Choose a destination EEPROM address", "Microsoft Sans Serif", 8)
        ElseIf tbo_EEPROMDataToWrite.Text = String.Empty Then
            Call ShowMessage.ShowMessage.ShowMsg("""" + tbo_EEPROMDataToWrite.Name.Substring(4) + """ must not be empty", ShowMessage.ShowMsgImage.Information, "Set EEPROM data", "Microsoft Sans Serif", 8)
        Else
            ' Ok, start the write
            iProgramEEPROMState = 1

        End If

    End Sub

    ''' <summary>
    ''' The bit number is the zero-based port index plus 16: port 1 gives bit 16 and port 4 gives
    ''' bit 19. The bit is set to the box's new Checked value.
    ''' </summary>
    Private Sub chk_16xAverage_ADCx_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_16xAverage_ADC.CheckedChanged

        ' Value handling via Timer_500ms_Tick
        mod_General_GenericFSP_BitManipulation(CInt(cbo_USINr.SelectedItem), CInt(cbo_ModuleNr.SelectedItem), "FSP086_SPI_Ext_Cfg", cbo_SPIPort.SelectedIndex + 16, DirectCast(sender, CheckBox).Checked)

    End Sub

    ''' <summary>
    ''' A state of 0 is treated as idle, so a click starts at state 4 and locks the live-view box.
    ''' Any other state is treated as running, and the click writes the abort state 36.
    ''' </summary>
    Private Sub btn_Calibrate_Click(sender As Object, e As System.EventArgs) Handles btn_Calibrate.Click

        If iADCCalibrationState = 0 Then
            ' function did finish, start again
            chk_LiveView_ADCx.Enabled = False
            iADCCalibrationState = 4
        Else
            ' abort
            iADCCalibrationState = 36
        End If

    End Sub

    Private Sub btn_ReadOffsetsGains_Click(sender As Object, e As System.EventArgs) Handles btn_ReadOffsetsGains.Click

        Dim sFSP_Name As String = String.Empty

        ' Only SPI ports 3 and 4 (indices 2 and 3) have an offset/gain parameter; for ports 1 and
        ' 2 the name stays empty and nothing is sent.
        Select Case cbo_SPIPort.SelectedIndex
            Case Is = 2
                ' SPI-Port 3 -> Offsets and gains 1..4
                sFSP_Name = "FSP115_ExtSPI_3_ADC_OffsetGain"
            Case Is = 3
                ' SPI-Port 4 -> Offsets and gains 1..4
                sFSP_Name = "FSP119_ExtSPI_4_ADC_OffsetGain"
        End Select

        ' Live view is switched off before the offset/gain and configuration reads are queued.
        If Not sFSP_Name = String.Empty Then
            chk_LiveView_ADCx.Checked = False
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", CInt(cbo_USINr.SelectedItem), CInt(cbo_ModuleNr.SelectedItem), sFSP_Name, ""))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", CInt(cbo_USINr.SelectedItem), CInt(cbo_ModuleNr.SelectedItem), "FSP086_SPI_Ext_Cfg", ""))
        End If

    End Sub

    Private Sub tbo_ReferenceVoltage_Leave(sender As Object, e As System.EventArgs) Handles tbo_ReferenceVoltage.Leave

        ' The entry is checked against the limits 10 and -10, with unit "V" and display format
        ' "0.00"; the result replaces the text.
        tbo_ReferenceVoltage.Text = mod_Strings_CheckAndFormatValue(tbo_ReferenceVoltage.Text, _
                                                                    10, _
                                                                    -10, _
                                                                    "The ""Reference voltage"" must not", _
                                                                    "V", _
                                                                    "0.00", _
                                                                    Me.Name & "-" & mod_Functions_StringRight(tbo_ReferenceVoltage.Name, _
                                                                                                              tbo_ReferenceVoltage.Name.Length - 4), _
                                                                    False)

    End Sub

    ''' <summary>
    ''' Sets the colour and text from Checked alone. Init_CalibrationControls calls it with Nothing
    ''' for sender and e, so it must not use either.
    ''' </summary>
    Private Sub chk_ADCLiveView_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_LiveView_ADCx.CheckedChanged

        If chk_LiveView_ADCx.Checked Then
            chk_LiveView_ADCx.BackColor = ProjectWideConstants.cColorLightGreen
            chk_LiveView_ADCx.Text = "Live View Enabled"
        Else
            chk_LiveView_ADCx.BackColor = ProjectWideConstants.cColorLightCoral
            chk_LiveView_ADCx.Text = "Live View Disabled"
        End If

    End Sub

#End Region

End Class
End Namespace
