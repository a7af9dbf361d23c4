' Turns the module status string held in FriendClass_sFSP001_ModuleStatus into the form's status
' display. DecodeFSP001 reads the string as two hexadecimal fields, a leading byte and an 8-digit
' word. It colours each status label green or coral from single bits, then names the command and
' the supply state from two nibbles of the word. The string is only read here, so it must be
' filled before the call, and each call repaints all the labels it touches.
Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Shortcut variables, Friend to USI and form form (necessary, because usisetcommand writes into those global variables"


    ''' <summary>
    ''' A string shorter than 10 characters makes both fields parse as 0. Characters after the tenth
    ''' are ignored.
    ''' </summary>
    Private Sub DecodeFSP001()
        Dim Value As ULong
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Characters 1 to 2 give the leading byte; for "1C00100037" this parses "1C" to 28.
            ' CULng with the &H prefix throws if these characters are not hex digits.
            Value = CULng("&H" & (Mid(FriendClass_sFSP001_ModuleStatus, 1, 2)))
        Else
            Value = 0
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 2) Then lbl_StatusTripLine1.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_StatusTripLine1.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 3) Then lbl_StatusTripLine2.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_StatusTripLine2.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 4) Then lbl_StatusTripLine3.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_StatusTripLine3.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 5) Then lbl_StatusTripLine4.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_StatusTripLine4.BackColor = ProjectWideConstants.cColorLightCoral

        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Characters 3 to 10 give the 32-bit word; in the example above "00100037" parses to
            ' 1048631, which a ULong holds without overflow.
            Value = CULng("&H" & (Mid(FriendClass_sFSP001_ModuleStatus, 3, 8)))
        Else
            Value = 0
        End If
        ' The slave high-speed labels 6 and 5 sit at bits 31 and 30, while slaves 1 and 2 are read
        ' much lower, at bits 7 and 8.
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 31) Then lbl_USISlaveHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USISlaveHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 30) Then lbl_USISlaveHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USISlaveHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightCoral

        If mod_Functions_CheckIfSpecificBitIsSet(Value, 29) Then lbl_USIMasterHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USIMasterHighspeedActive_6.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 28) Then lbl_USIMasterHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USIMasterHighspeedActive_5.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 27) Then lbl_USIMasterHighspeedActive_4.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USIMasterHighspeedActive_4.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 26) Then lbl_USIMasterHighspeedActive_3.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USIMasterHighspeedActive_3.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 25) Then lbl_USIMasterHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USIMasterHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightCoral
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 24) Then lbl_USIMasterHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USIMasterHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightCoral

        ' Bit 20 sets both the colour and the text, so the label's wording changes along with its
        ' colour.
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 20) Then lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen : lbl_ControllerEnable.Text = "Controller enabled" Else lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral : lbl_ControllerEnable.Text = "Controller locked"

        If mod_Functions_CheckIfSpecificBitIsSet(Value, 8) Then lbl_USISlaveHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USISlaveHighspeedActive_2.BackColor = ProjectWideConstants.cColorLightCoral

        If mod_Functions_CheckIfSpecificBitIsSet(Value, 7) Then lbl_USISlaveHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightGreen Else lbl_USISlaveHighspeedActive_1.BackColor = ProjectWideConstants.cColorLightCoral
        ' Bits 5 down to 0 each set a label's colour and wording, and for these the set state is
        ' the good one; for example, bit 4 set means no errors.
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 5) Then lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen : lbl_NoInterlock.Text = "Tripline OK" Else lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral : lbl_NoInterlock.Text = "Tripline tripped"
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 4) Then lbl_Errors.BackColor = ProjectWideConstants.cColorLightGreen : lbl_Errors.Text = "No Errors" Else lbl_Errors.BackColor = ProjectWideConstants.cColorLightCoral : lbl_Errors.Text = "Errors"
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 3) Then lbl_Warnings.BackColor = ProjectWideConstants.cColorLightGreen : lbl_Warnings.Text = "No Warnings" Else lbl_Warnings.BackColor = ProjectWideConstants.cColorLightCoral : lbl_Warnings.Text = "Warnings"
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 2) Then lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen : lbl_ModuleReady.Text = "Module Ready" Else lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral : lbl_ModuleReady.Text = "Moduled not Ready"
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 1) Then lbl_CheckSumm.BackColor = ProjectWideConstants.cColorLightGreen : lbl_CheckSumm.Text = "Checksumm OK" Else lbl_CheckSumm.BackColor = ProjectWideConstants.cColorLightCoral : lbl_CheckSumm.Text = "Chesumm failed"
        If mod_Functions_CheckIfSpecificBitIsSet(Value, 0) Then lbl_Parameter.BackColor = ProjectWideConstants.cColorLightGreen : lbl_Parameter.Text = "Parameter loaded" Else lbl_Parameter.BackColor = ProjectWideConstants.cColorLightCoral : lbl_Parameter.Text = "Parameter not ready"

        ' The nibble at offset 12 selects the command text. Values 0 to 4 have names, and any
        ' other value is shown with its number.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(Value, 12)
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
                ' Format pads to two digits, so a value of 7 appends "07".
                lbl_CommandOut.Text = "Unkown Command" & Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(Value, 12), "00")
        End Select

        ' The nibble at offset 16 selects the supply state. Each case sets the text and a fixed
        ' RGB back colour, and only state 7 is green.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(Value, 16)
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
        ' This must run after the Select because it prefixes the text just chosen with the
        ' two-digit state; state 7 gives "07 Controller free".
        lbl_PowerSupplyStatus.Text = Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(Value, 16), "00") & " " & lbl_PowerSupplyStatus.Text

    End Sub

    ''' <summary>
    ''' The values are fixed explicitly from 0 to 4, so converting a member to Integer gives a
    ''' stable number. The decoding method above does not use them.
    ''' </summary>
    Public Enum enum_TabNameIndex
        TabName_EnvironmentData = 0
        TabName_InterlockConfiguration = 1
        ControllerConfiguration = 2
        HighspeedConfiguration = 3
        ModuleConfiguration = 4
    End Enum
#End Region

End Class
End Namespace
