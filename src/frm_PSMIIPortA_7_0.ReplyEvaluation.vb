' Turns the module status text held in FriendClass_sFSP001_ModuleStatus into colors and captions
' on the form's status labels. DecodeFSP001 reads two hex fields from that string into the same
' ULong: the first two characters, then characters 3 to 10. It checks single bits of each field
' with mod_Functions_CheckIfSpecificBitIsSet and paints each bit-driven label light green when its
' bit is set and light coral otherwise. Two further values taken from the second field with
' mod_Functions_ExtractNibbleAndGetItsValueAsInteger select the command text and the power supply
' state text. The string must be filled before the call, since the method only reads it.
Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements Power_Config_Advanced.ISendModuleConfiguration
    Implements Power_Config_Advanced.Ichk_AddConfigurationToParameters
    ' Member variables that should get persistent

#Region "Check and Sendstuff"
    ''' <summary>
    ''' None of the members has an explicit value, so they number 0 to 4 in the order declared, and
    ''' reordering them changes the integer each name stands for.
    ''' </summary>
    Public Enum enum_TabNameIndex
        TabName_EnvironmentData
        TabName_InterlockConfiguration
        ControllerConfiguration
        HighspeedConfiguration
        ModuleConfiguration
    End Enum

#Region ""
    ''' <summary>
    ''' Runs top to bottom with no early exit, so when it completes every label below has been
    ''' rewritten in one branch or the other.
    ''' </summary>
    Private Sub DecodeFSP001()
        Dim aMPSStatusLine As ULong

        ' Both fields lie within the first ten characters, so a shorter or empty string gives 0
        ' instead of a partial field from Mid. The string must hold hex digits in the positions
        ' read, since CULng of "&H" followed by non-hex text raises an exception.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Mid is 1-based, so this takes the first two characters; for example "0C" becomes
            ' &H0C, which is 12, binary 1100.
            aMPSStatusLine = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 1, 2))
        Else
            aMPSStatusLine = 0
        End If
        ' Bits 2 to 5 of the first field drive trip line labels 1 to 4 in order.
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 2) Then
            lbl_StatusTripLine1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 3) Then
            lbl_StatusTripLine2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 4) Then
            lbl_StatusTripLine3.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 5) Then
            lbl_StatusTripLine4.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_StatusTripLine4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

        ' Overwrites aMPSStatusLine, so every check from here on reads the second field and not
        ' the first, including the later checks of bits 2 to 5.
        If Len(FriendClass_sFSP001_ModuleStatus) >= 10 Then
            ' Characters 3 to 10 give a 32-bit value; for example "00100000" becomes 1048576,
            ' which is 2 to the power 20, so counted from the least significant bit only bit 20 is
            ' set, and of the single-bit checks below only the controller enable check would pass.
            aMPSStatusLine = CULng("&H" & Mid(FriendClass_sFSP001_ModuleStatus, 3, 8))
        Else
            aMPSStatusLine = 0
        End If
        'Slave Highspeed actives
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 31) Then
            ' Slave labels 6 and 5 come from bits 31 and 30, slave labels 2 and 1 come from bits 8
            ' and 7 further down, and master labels 6 to 1 follow bits 29 down to 24.
            lbl_USISlaveHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 30) Then
            lbl_USISlaveHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

        'Master Highspeed actives
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 29) Then
            lbl_USIMasterHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_6.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 28) Then
            lbl_USIMasterHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_5.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 27) Then
            lbl_USIMasterHighspeedActive_4.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 26) Then
            lbl_USIMasterHighspeedActive_3.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 25) Then
            lbl_USIMasterHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 24) Then
            lbl_USIMasterHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USIMasterHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

        'Controller Enable
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 20) Then
            ' Unlike the highspeed labels, this label and the six below driven by bits 5 to 0 also
            ' get a caption, so their text and color change together.
            lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_ControllerEnable.Text = "Controller enabled"
        Else
            lbl_ControllerEnable.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_ControllerEnable.Text = "Controller locked"
        End If

        'Slave Highspeed actives
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 8) Then
            lbl_USISlaveHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 7) Then
            lbl_USISlaveHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        Else
            lbl_USISlaveHighspeedActive_1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

        'Interlock Highspeed active
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 5) Then
            ' Bits 5 to 0 map in order to trip line, errors, warnings, module ready, checksum and
            ' parameter, and each label shows its good caption when its bit is set.
            lbl_NoInterlock.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_NoInterlock.Text = "Tripline OK"
        Else
            lbl_NoInterlock.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_NoInterlock.Text = "Tripline tripped"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 4) Then
            lbl_Errors.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_Errors.Text = "No Errors"
        Else
            lbl_Errors.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_Errors.Text = "Errors"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 3) Then
            lbl_Warnings.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_Warnings.Text = "No Warnings"
        Else
            lbl_Warnings.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_Warnings.Text = "Warnings"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 2) Then
            lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_ModuleReady.Text = "Module Ready"
        Else
            lbl_ModuleReady.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_ModuleReady.Text = "Moduled not Ready"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 1) Then
            lbl_CheckSumm.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_CheckSumm.Text = "Checksumm OK"
        Else
            lbl_CheckSumm.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_CheckSumm.Text = "Chesumm failed"
        End If
        If mod_Functions_CheckIfSpecificBitIsSet(aMPSStatusLine, 0) Then
            lbl_Parameter.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            lbl_Parameter.Text = "Parameter loaded"
        Else
            lbl_Parameter.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            lbl_Parameter.Text = "Parameter not ready"
        End If

        ' The helper is called with 12 here and with 16 below, giving two separate small values
        ' from the second field; only the values 0 to 4 have command texts.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(aMPSStatusLine, 12)
            Case 0 : lbl_CommandOut.Text = "No Action"
            Case 1 : lbl_CommandOut.Text = "Command ON"
            Case 2 : lbl_CommandOut.Text = "Command OFF"
            Case 3 : lbl_CommandOut.Text = "Command Reset"
            Case 4 : lbl_CommandOut.Text = "Controller Lock"
            ' The unknown value is appended with two digits and no space, so a value of 13 gives
            ' "Unkown Command13".
            Case Else : lbl_CommandOut.Text = "Unkown Command" & Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(aMPSStatusLine, 12), "00")
        End Select

        ' Each state sets both a caption and a fixed RGB background instead of the green and coral
        ' constants. States 0 to 11 are named, and any other value falls to the default.
        Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(aMPSStatusLine, 16)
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
        ' Runs after the Select, so every state, named or not, gets its two-digit number in front;
        ' state 7 shows as "07 Controller free".
        lbl_PowerSupplyStatus.Text = Format(mod_Functions_ExtractNibbleAndGetItsValueAsInteger(aMPSStatusLine, 16), "00") & " " & lbl_PowerSupplyStatus.Text
    End Sub

#End Region

#End Region

End Class
End Namespace
