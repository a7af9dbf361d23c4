' Lets the user configure one SPI I/O extension module on a hub port, turns that setup into values
' for parameters FSP055, FSP086, FSP097 and FSP101, and shows the replies read back from the
' device. Mode and PSS changes raise a write request for FSP086, and the single-output handler
' raises one for FSP097. The payloads come from the private Generate functions, which the public
' fl/fs wrappers expose. The reply handler filters replies by USI number, module number and
' selected tab, then decodes this port's slice of each reply. An FSP106 status reply is stored in
' a field and can trigger an FSP096 read, whose reply is checked against the expected module ID
' and version.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Public Class uc_SPI_IO_Extension_Module_00_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected


#Region " Definition of controls events"
    ''' <summary>
    ''' Keeps the project-wide load-switch list in step with the selected mode. Outside file
    ''' loading, it also rebuilds the ten output checkboxes for that mode. The entry is removed
    ''' first and added back only for index 3, so selecting load-switch mode again never duplicates
    ''' it, and leaving that mode drops it. While the file-loading flag is set, only the list and
    ''' the time-gap visibility change; captions, enabled states and the FSP086 write are skipped.
    ''' </summary>
    Private Sub cbo_Functionality_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Functionality.SelectedIndexChanged
        ' The key combines USI number, module number and hub port, so IndexOf looks for this exact
        ' module; IndexOf gives -1 when it is not in the list.
        Dim strct_SPIExtensionModuleIsInLoadSwitchMode As New ProjectWideVariables.strct_SPIExtensionModuleIsInLoadSwitchMode(iParentUSINr, iParentModuleNr, iMySPIHubPortNumber)
        Dim iResult As Int32 = ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.IndexOf(strct_SPIExtensionModuleIsInLoadSwitchMode)

        ' Hidden first and shown again only for index 3, so every other selection ends with the
        ' time-gap controls hidden.
        lbl_TimeGapBetweenTwoCommands.Visible = False
        cbo_TimeGapBetweenTwoCommands.Visible = False

        If Not iResult = -1 Then
            'Remove it to prevent adding it within the list more often.
            ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.RemoveAt(iResult)
        End If

        If cbo_Functionality.SelectedIndex = 3 Then
            ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.Add(strct_SPIExtensionModuleIsInLoadSwitchMode)
            lbl_TimeGapBetweenTwoCommands.Visible = True
            cbo_TimeGapBetweenTwoCommands.Visible = True
        End If

        If ProjectWideVariables.bCurrentlyLoadingFile = False Then
            'Reset the CheckBoxes within the Form.
            chk_Output10UsedAsPSS.Checked = False
            ' Called directly with an empty EventArgs, so the outputs are cleared through the same
            ' path as a button press before the captions switch to the new mode.
            btn_DeselectRelease_Click(Me, System.EventArgs.Empty)

            Select Case cbo_Functionality.SelectedIndex
                ' Index 0 is the placeholder: every output and the PSS option are disabled, and
                ' the captions only ask for a choice.
                Case 0 'Functionality
                    For i As Integer = 1 To 10
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Enabled = False
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text = "Select functionality " & i.ToString("00")

                        DirectCast(Me.Controls("tbo_Out" & i.ToString("00")), TextBox).Text = DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text
                    Next i
                    chk_Output10UsedAsPSS.Enabled = False

                    btn_DeselectRelease.Text = "Select functionality"
                    btn_DeselectRelease.Enabled = False

                ' Cases 1 and 2 set up the outputs identically apart from the caption text.
                Case 1 'Generic I/0
                    For i As Integer = 1 To 10
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Enabled = True
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text = "Generic I/0 " & i.ToString("00")

                        DirectCast(Me.Controls("tbo_Out" & i.ToString("00")), TextBox).Text = DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text
                    Next i
                    chk_Output10UsedAsPSS.Enabled = True

                    btn_DeselectRelease.Text = "Deselect all Outputs"
                    btn_DeselectRelease.Enabled = True

                Case 2 'Single I/O
                    For i As Integer = 1 To 10
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Enabled = True
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text = "Single I/0 " & i.ToString("00")

                        DirectCast(Me.Controls("tbo_Out" & i.ToString("00")), TextBox).Text = DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text
                    Next i
                    chk_Output10UsedAsPSS.Enabled = True

                    btn_DeselectRelease.Text = "Deselect all Outputs"
                    btn_DeselectRelease.Enabled = True

                ' Outputs form ON/OFF pairs per load: odd numbers switch a load on, the following
                ' even number switches it off, and the counter advances after each OFF. Tracing i
                ' = 1 to 4 gives "Load 1 ON", "Load 1 OFF", "Load 2 ON", "Load 2 OFF", so the ten
                ' outputs cover loads 1 to 5.
                Case 3 'Load Switchers
                    Dim iCounter As Int32 = 1

                    For i As Integer = 1 To 10
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Enabled = True
                        If i Mod 2 <> 0 Then
                            DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text = "Load " & iCounter.ToString("0") & " ON"
                        Else
                            DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text = "Load " & iCounter.ToString("0") & " OFF"
                            iCounter += 1
                        End If

                        DirectCast(Me.Controls("tbo_Out" & i.ToString("00")), TextBox).Text = DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Text
                    Next i
                    chk_Output10UsedAsPSS.Enabled = True

                    btn_DeselectRelease.Text = "Release all Loads"
                    btn_DeselectRelease.Enabled = True
            End Select

            ' The text box mirrors the button caption, just as each tbo_Out box mirrors its
            ' checkbox caption.
            tbo_DeselectRelease.Text = btn_DeselectRelease.Text

            ' Sent after the mode is set, so the FSP086 payload carries the new load-switch bit
            ' and the PSS flag that was just cleared.
            SendCommandToFSP086()
        End If
    End Sub

    ''' <summary>
    ''' While output 10 is used as PSS, it is disabled, except in mode 0 where all outputs stay
    ''' disabled anyway. The handler then refreshes colours and status and writes FSP086, whose PSS
    ''' bit follows this checkbox. This write is not held back during file loading, so any change to
    ''' the checkbox sends it, including a change made by the FSP086 reply branch.
    ''' </summary>
    Private Sub chk_Output10UsedAsPSS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Output10UsedAsPSS.CheckedChanged
        If Not cbo_Functionality.SelectedIndex = 0 Then
            If chk_Output10UsedAsPSS.Checked = True Then
                chk_Out10.Enabled = False
            Else
                chk_Out10.Enabled = True
            End If
        End If

        BackColorsForAllOutCheckBoxes()
        ShowCheckBoxSetValueStatus()
        SendCommandToFSP086()
    End Sub

#End Region

#Region " Definition of methods"
    ''' <summary>
    ''' Raises a write request naming FSP086 with an empty value string, so the value itself is not
    ''' built here. Nothing is raised when the parent form's name contains the not-connected text.
    ''' </summary>
    Private Sub SendCommandToFSP086()
        If Me.ParentForm.Name.Contains("PCA defined module not connected!") = False Then
            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP086_SPI_Ext_Cfg", ""), Nothing))
        End If
    End Sub


    ''' <summary>
    ''' Works like the FSP086 sender but is also held back while the file-loading flag is set, so
    ''' output states restored from a file send nothing.
    ''' </summary>
    Private Sub SendCommandToFSP097()
        If Me.ParentForm.Name.Contains("PCA defined module not connected!") = False And ProjectWideVariables.bCurrentlyLoadingFile = False Then
            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP097_ExtSPI_IO_Outputs", ""), Nothing))
        End If
    End Sub

    ''' <summary>
    ''' Packs both flow-meter types into one value, with meter 2 in the upper nibble and meter 1 in
    ''' the lower. With meter 2 type 3 and meter 1 type 5, the result is (3 &lt;&lt; 4) + 5 = 53, or
    ''' 0x35. A disabled meter contributes 0. Meter 1's type is added rather than masked, so the two
    ''' fields stay apart only while it is below 16.
    ''' </summary>
    Private Function GenerateCommandToFSP055() As Int64
        Dim lResult As Int64 = 0

        If chk_EnableInputAsFlowMeterPWM2.Checked = True Then
            ' Assigned rather than added because lResult is still 0 at this point.
            lResult = Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType) << 4
        End If

        If chk_EnableInputAsFlowMeterPWM1.Checked = True Then
            lResult += Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType)
        End If

        Return lResult
    End Function
    ''' <summary>
    ''' Joins the two meters' minimum pulse-gap strings with meter 2 first, so meter 2 fills the
    ''' leading characters. A disabled meter contributes "0000", so with both disabled the result is
    ''' "00000000".
    ''' </summary>
    Private Function GenerateCommandToFSP101() As String
        Dim sFSP101Flowmeter01 As String = "0000"
        Dim sFSP101Flowmeter02 As String = "0000"

        If chk_EnableInputAsFlowMeterPWM1.Checked = True Then
            sFSP101Flowmeter01 = WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us()
        End If

        If chk_EnableInputAsFlowMeterPWM2.Checked = True Then
            sFSP101Flowmeter02 = WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us()
        End If

        Return sFSP101Flowmeter02 & sFSP101Flowmeter01
    End Function
    ''' <summary>
    ''' Each hub port owns two bits starting at bit 8. For example, port 2 gets offset (2 - 1) * 2 +
    ''' 8 = 10, so bit 10 marks load-switch mode and bit 11 carries the PSS flag. The value holds
    ''' only this port's two bits.
    ''' </summary>
    Private Function GenerateCommandToFSP086() As Int64
        Dim lResult As Int64 = 0
        Dim iPortOffset As Int32 = (iMySPIHubPortNumber - 1) * 2 + 8

        'Set the according bit within FSP086
        If cbo_Functionality.SelectedIndex = 3 Then
            lResult += mod_Functions_GenerateBitValue(iPortOffset, True)
        End If
        lResult += mod_Functions_GenerateBitValue(iPortOffset + 1, chk_Output10UsedAsPSS.Checked)

        'Generate output
        Return lResult
    End Function
    ''' <summary>
    ''' Encodes outputs 1 to 10 as bits 0 to 9 and formats them as four hex digits. With outputs 1
    ''' and 10 checked, the value is 1 + 512 = 513, giving "0201". Ten bits reach at most 0x3FF, so
    ''' four digits always suffice.
    ''' </summary>
    Private Function GenerateCommandToFSP097() As String
        Dim lResult As Int64 = 0

        lResult = mod_Functions_GenerateBitValue(0, chk_Out01.Checked)
        lResult += mod_Functions_GenerateBitValue(1, chk_Out02.Checked)
        lResult += mod_Functions_GenerateBitValue(2, chk_Out03.Checked)
        lResult += mod_Functions_GenerateBitValue(3, chk_Out04.Checked)
        lResult += mod_Functions_GenerateBitValue(4, chk_Out05.Checked)
        lResult += mod_Functions_GenerateBitValue(5, chk_Out06.Checked)
        lResult += mod_Functions_GenerateBitValue(6, chk_Out07.Checked)
        lResult += mod_Functions_GenerateBitValue(7, chk_Out08.Checked)
        lResult += mod_Functions_GenerateBitValue(8, chk_Out09.Checked)
        lResult += mod_Functions_GenerateBitValue(9, chk_Out10.Checked)

        Return mod_Convert_LongToHexString(lResult, 4)
    End Function

    ''' <summary>
    ''' These public wrappers let other code fetch the current payloads without calling the private
    ''' generators.
    ''' </summary>
    Public Function flGenerateFSP055Content() As Int64
        Return GenerateCommandToFSP055()
    End Function
    Public Function flGenerateFSP086Content() As Int64
        Return GenerateCommandToFSP086()
    End Function
    Public Function fsGenerateFSP097Content() As String
        Return GenerateCommandToFSP097()
    End Function
    Public Function fsGenerateFSP101Content() As String
        Return GenerateCommandToFSP101()
    End Function

    ''' <summary>
    ''' Gives single mode radio-style behaviour: the changed box keeps its state and every other
    ''' output is unchecked, so at most one output is on when FSP097 is written. The output number
    ''' comes from the last two characters of the name, so names must end in 01 to 10.
    ''' </summary>
    Private Sub chkSingleONOFFCheckChanged(ByVal chk_ChkBox As CheckBox)
        Dim clrDefaultBackGroundColor As Color = btn_DeselectRelease.BackColor
        ' For example, "chk_Out07" yields "07", which converts to 7.
        Dim iNumberOutputChanged As Int32 = Convert.ToInt32(mod_Functions_StringRight(chk_ChkBox.Name, 2))

        'Set the Color of Infra Color is ON, set default color is OFF
        If chk_ChkBox.Checked = True Then
            chk_ChkBox.BackColor = ProjectWideConstants.cColorLightGreen
        Else
            chk_ChkBox.BackColor = clrDefaultBackGroundColor
        End If

        'Uncheck all other CheckBoxes
        For i As Integer = 1 To 10
            If Not i = iNumberOutputChanged Then
                DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Checked = False
            End If

        Next
        ' Runs after the loop, so the colours reflect the final state of all ten boxes.
        BackColorsForAllOutCheckBoxes()

        SendCommandToFSP097()
    End Sub
    ''' <summary>
    ''' Handles an ON box (odd number n), whose OFF partner is n + 1. Turning a load on releases
    ''' every other load by unchecking their ON boxes and checking their OFF boxes. Turning it off
    ''' checks its OFF box, so the pair keeps exactly one box checked. For example, checking Out03
    ''' unchecks Out04, 01, 05, 07 and 09 and checks Out02, 06, 08 and 10.
    ''' </summary>
    Private Sub chkLoadSwitchONCheckChanged(ByVal chk_ChkBox As CheckBox)
        Dim iNumberOutputChanged As Int32 = Convert.ToInt32(mod_Functions_StringRight(chk_ChkBox.Name, 2))
        Dim clrDefaultBackGroundColor As Color = btn_DeselectRelease.BackColor
        Dim iCounterPartner As Int32 = iNumberOutputChanged + 1

        If chk_ChkBox.Checked = True Then
            'Uncheck the counterpart
            DirectCast(Me.Controls("chk_Out" & iCounterPartner.ToString("00")), CheckBox).Checked = False

            'Switch all other loads off
            For i As Integer = 1 To 10
                ' Skips the changed pair itself; in every other pair the odd ON box is cleared and
                ' the even OFF box is set.
                If Not i = iNumberOutputChanged And Not i = iCounterPartner Then
                    If i Mod 2 <> 0 Then
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Checked = False
                    Else
                        DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Checked = True
                    End If
                End If

            Next
        Else
            ' A cleared ON box means the load is off, so the OFF partner is checked to show that.
            If DirectCast(Me.Controls("chk_Out" & iCounterPartner.ToString("00")), CheckBox).Checked = False Then
                DirectCast(Me.Controls("chk_Out" & iCounterPartner.ToString("00")), CheckBox).Checked = True
            End If

        End If

        BackColorsForAllOutCheckBoxes()
    End Sub
    ''' <summary>
    ''' Mirrors the ON handler for an OFF box (even number n, partner n - 1). Checking it clears the
    ''' ON partner, while clearing it checks the ON partner, so the load turns on. Unlike the ON
    ''' handler, the release loop runs in both cases. For Out06, it checks Out02, 04, 08 and 10 and
    ''' unchecks Out01, 03, 07 and 09.
    ''' </summary>
    Private Sub chkLoadSwitchOFFCheckChanged(ByVal chk_ChkBox As CheckBox)
        Dim sStringNumberOutputChanged As String = mod_Functions_StringRight(chk_ChkBox.Name, 2)
        Dim clrDefaultBackGroundColor As Color = btn_DeselectRelease.BackColor
        Dim iCounterPartner As Int32 = Convert.ToInt32(sStringNumberOutputChanged) - 1

        If chk_ChkBox.Checked = True Then
            DirectCast(Me.Controls("chk_Out" & iCounterPartner.ToString("00")), CheckBox).Checked = False
        Else
            chk_ChkBox.BackColor = clrDefaultBackGroundColor
            DirectCast(Me.Controls("chk_Out" & iCounterPartner.ToString("00")), CheckBox).Checked = True
        End If

        'Switch all other loads off
        For i As Integer = 1 To 10
            If Not i = Convert.ToInt32(sStringNumberOutputChanged) And Not i = iCounterPartner Then
                If i Mod 2 = 0 Then
                    DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Checked = True
                Else
                    DirectCast(Me.Controls("chk_Out" & i.ToString("00")), CheckBox).Checked = False
                End If
            End If
        Next

        BackColorsForAllOutCheckBoxes()
    End Sub

    ''' <summary>
    ''' Decodes replies for this module's port, with each FSP number reading its own slice of the
    ''' hex data. Replies are ignored while the form is minimized, while another tab is selected, or
    ''' when they belong to another USI or module.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        If Not Me.Parent Is Nothing And Not Me.ParentForm Is Nothing Then
            ' The control must sit on a TabPage inside a TabControl, otherwise these casts throw.
            Dim myTabPage As TabPage = CType(Me.Parent, TabPage)
            Dim myTabControl As TabControl = CType(myTabPage.Parent, TabControl)

            If Not Me.ParentForm.WindowState = FormWindowState.Minimized And sParentName = myTabControl.SelectedTab.Name And e.iUSINr = iParentUSINr And e.iModuleNr = iParentModuleNr Then
                Select Case e.iFSP
                    Case 86
                        ' Reads the byte before the last one: with a depth of 4 bytes,
                        ' Substring(4, 2) takes characters 4 and 5 of eight. Read as a big-endian
                        ' hex string, that byte holds bits 8 to 15, so bit (n - 1) * 2 within it
                        ' matches bit (n - 1) * 2 + 8 from the generator.
                        Dim ulUnsignedLongResult As UInt64 = Convert.ToUInt64(e.sData.Substring(iDepthInBytesOfFSP086 * 2 - 4, 2), 16)
                        ' Here the port comes from the last character of the parent's name; a
                        ' parent name ending in 2 gives bits 2 and 3.
                        Dim iFirstBit As Int32 = (Convert.ToInt32(mod_Functions_StringRight(Me.Parent.Name, 1)) - 1) * 2
                        Dim iSecondBit As Int32 = (Convert.ToInt32(mod_Functions_StringRight(Me.Parent.Name, 1)) - 1) * 2 + 1

                        ' A set bit switches the combo to load-switch mode, which runs its change
                        ' handler; a cleared bit leaves the current mode unchanged.
                        If mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, iFirstBit) = True And Not cbo_Functionality.SelectedIndex = 3 Then
                            cbo_Functionality.SelectedIndex = 3
                        End If

                        'Handle the bit which decides whether the generic I/O 10 is used as PSS output  (0: No, 1: Yes)
                        chk_Output10UsedAsPSS.Checked = mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, iSecondBit)
                    Case 96
                        ' Depends on the FSP106 branch having stored the hub status first; runs
                        ' only while flag 0x40 is clear and this port's bit (port + 7) is clear.
                        If (ProjectWideVariables.iStatusFlags_ReadingMDS And &H40) = 0 Then
                            If mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, iMySPIHubPortNumber + 7) = False Then
                                ' Each port owns a 12-character block, with port 4 first. The
                                ' offset (3 - (port - 1)) * 12 gives 36 for port 1 and 0 for port
                                ' 4.
                                Dim sID_Version As String = e.sData.Substring((3 - (iMySPIHubPortNumber - 1)) * 12, 12)

                                ' The four branches cover every combination of ID and version
                                ' match. The level passed to MyGenericEventArgs is 0 for a match,
                                ' 1 for a single mismatch and 2 for both, and any mismatch
                                ' unchecks and disables live view.
                                If sID_Version.Substring(0, 2) = iMyModuleID And sID_Version.Substring(2, 2) = iMyModuleVersion Then
                                    chk_LiveView.Enabled = True
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 0, "The module defined by PCA corresponds to the connected one.", Nothing)))
                                ElseIf Not sID_Version.Substring(0, 2) = iMyModuleID And sID_Version.Substring(2, 2) = iMyModuleVersion Then
                                    chk_LiveView.Checked = False
                                    chk_LiveView.Enabled = False
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 1, "Warning: The module ID determined by PCA (" & iMyModuleID & ") does not match the connected module (" & sID_Version.Substring(0, 2) & ").", Nothing)))
                                ElseIf sID_Version.Substring(0, 2) = iMyModuleID And Not sID_Version.Substring(2, 2) = iMyModuleVersion Then
                                    chk_LiveView.Checked = False
                                    chk_LiveView.Enabled = False
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 1, "Warning: The module version determined by PCA (" & iMyModuleVersion & ") does not match the connected module (" & sID_Version.Substring(2, 2) & ").", Nothing)))
                                ElseIf Not sID_Version.Substring(0, 2) = iMyModuleID And Not sID_Version.Substring(2, 2) = iMyModuleVersion Then
                                    chk_LiveView.Checked = False
                                    chk_LiveView.Enabled = False
                                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 2, "Error: Neither the module ID nor the module version specified by PCA (" & iMyModuleID & "/" & iMyModuleVersion & ") match those of the connected module (" & sID_Version.Substring(0, 2) & "/" & sID_Version.Substring(2, 2) & ").", Nothing)))
                                End If

                                ' Refreshed only while live view is on; after a mismatch it has
                                ' just been cleared, so the labels keep their previous text.
                                If chk_LiveView.Checked = True Then
                                    'One board has 12 bytes of data, where 2 bytes stand for the module ID, 2 bytes for the version number and 8 bytes for the serial number.
                                    lbl_SPIModuleID.Text = sID_Version.Substring(0, 2)
                                    lbl_SPIModuleVersion.Text = sID_Version.Substring(2, 2)
                                    lbl_SPIModuleSerialNumber.Text = sID_Version.Substring(4, 8)
                                End If
                            End If
                        End If
                    ' Uses 4 hex characters per port, again with port 4 first, so port 1 reads
                    ' characters 12 to 15. Bits 0 to 8 colour outputs 1 to 9 green when set and
                    ' coral when clear.
                    Case 97
                        If chk_LiveView.Checked = True Then
                            Dim ulUnsignedLongResult As UInt64 = Convert.ToUInt64(e.sData.Substring((3 - (iMySPIHubPortNumber - 1)) * 4, 4), 16)

                            lbl_ActOut01.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 0), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut02.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 1), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut03.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 2), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut04.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 3), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut05.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 4), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut06.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 5), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut07.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 6), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut08.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 7), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActOut09.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 8), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)

                            ' In PSS mode, output 10 shows yellow whatever bit 9 holds.
                            If chk_Output10UsedAsPSS.Checked = True Then
                                lbl_ActOut10.BackColor = ProjectWideConstants.cColorLightYellow
                            Else
                                lbl_ActOut10.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 9), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            End If
                        End If
                    ' Uses the same layout as the FSP097 reply, but all ten bits map to inputs.
                    Case 98
                        If chk_LiveView.Checked = True Then
                            Dim ulUnsignedLongResult As UInt64 = Convert.ToUInt64(e.sData.Substring((3 - (iMySPIHubPortNumber - 1)) * 4, 4), 16)

                            lbl_ActIn01.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 0), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn02.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 1), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn03.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 2), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn04.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 3), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn05.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 4), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn06.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 5), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn07.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 6), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn08.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 7), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn09.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 8), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                            lbl_ActIn10.BackColor = mod_Functions_ChooseColorDependantOnBooleanValue(mod_Functions_CheckIfSpecificBitIsSet(ulUnsignedLongResult, 9), ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
                        End If
                    ' Flow-meter pulse counts, processed even with live view off, unlike outputs
                    ' and inputs; the data must be longer than 12 characters.
                    Case 100
                        If e.sData.Length > 12 Then
                            Dim iDataOffset As Int32 = 0

                            ' Port 1 reads from offset 8, and any other port from 0.
                            If iMySPIHubPortNumber = 1 Then
                                iDataOffset = 8
                            End If

                            For i As Int32 = 0 To 1
                                ' When i = 0 (meter 1), it reads characters 4 to 7 after the
                                ' offset; when i = 1 (meter 2), characters 0 to 3. So meter 2
                                ' comes first, as in FSP101, and for port 1 meter 1 sits at 12 to
                                ' 15.
                                Dim sTemporaryString As String = e.sData.Substring((1 - i) * 4 + iDataOffset, 4)
                                Dim lPulses As Int64 = Convert.ToInt64(sTemporaryString, 16)
                                Dim dLiterValue As Double

                                ' Each meter control converts its own count to litres, stores the
                                ' value for display, then refreshes itself.
                                dLiterValue = DirectCast(Me.Controls("WaterMeasurementControl" & (i + 1).ToString("00")), WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(lPulses)

                                DirectCast(Me.Controls("WaterMeasurementControl" & (i + 1).ToString("00")), WaterMeasurementControl_7_0).pdValueToBeShownInLiveView = dLiterValue
                                DirectCast(Me.Controls("WaterMeasurementControl" & (i + 1).ToString("00")), WaterMeasurementControl_7_0).chk_ExpandControl_DoWork()
                            Next
                        End If
                    Case 106
                        If (ProjectWideVariables.iStatusFlags_ReadingMDS And &H40) = 0 Then
                            ' The whole string is parsed as one hex number and kept in the field
                            ' that the FSP096 branch tests.
                            ulFSP106_ExtSPI_Status = Convert.ToUInt64(e.sData, 16)

                            If mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, 16) = False Then   ' Test if there is an extended SPI Hub connected 
                                If mod_Functions_CheckIfSpecificBitIsSet(ulFSP106_ExtSPI_Status, iMySPIHubPortNumber + 7) = False Then       'check if there is a module defind by PCA SPI_Cfg connected
                                    ' With both bits clear (for port 1, bits 16 and 8), an FSP096
                                    ' read is requested to check the module's identity, and Exit
                                    ' Select skips the error report below.
                                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP096_ExtSPI_ID", ""), Nothing))
                                    Exit Select
                                End If
                            End If

                            ' Reached when bit 16 or this port's bit is set: live view is turned
                            ' off and a level-2 message is raised.
                            chk_LiveView.Checked = False
                            chk_LiveView.Enabled = False
                            RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, 2, "No connection status available - Please check whether a module is connected.", Nothing)))
                        End If
                    Case 99
                End Select
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
