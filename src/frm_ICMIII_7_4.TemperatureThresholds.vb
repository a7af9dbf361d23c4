' Part of frm_ICMIII_7_4 (module temperature thresholds, FSP054), after frm_NC_TestFacility_7_1, whose
' threshold controls this form shares.
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Events

Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form

#Region "Module temperature thresholds"
    Private Sub tbo_xxxTemperatureValueThreshold_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_EnvironmentTemperatureValueThreshold.TextChanged, tbo_FPGATemperatureValueThreshold.TextChanged, tbo_RegulatorTemperatureValueThreshold.TextChanged

        Dim tbo_xxxTemperatureValueThreshold As System.Windows.Forms.TextBox = CType(sender, TextBox)
        ' Length - 4 drops the "tbo_" prefix for the name used in the check message.
        Dim sControlNameWithoutTbo As String = mod_Functions_StringRight(tbo_xxxTemperatureValueThreshold.Name, tbo_xxxTemperatureValueThreshold.Name.Length - 4)
        ' Only digits are kept, so the "°C" appended below is removed before the value is checked again.
        Dim sStringWithoutTbox As String = System.Text.RegularExpressions.Regex.Replace(tbo_xxxTemperatureValueThreshold.Text, "[^\d]+", String.Empty)

        If bFormCompletelyLoaded = True Then
            ' 0 to 127 °C, so every accepted value fits the two hex digits of FSP054.
            Dim sResult As String = mod_Strings_CheckAndFormatValue(sStringWithoutTbox, 127, 0, "The """ & sControlNameWithoutTbo & """ must not", "°C", "00", sControlNameWithoutTbo, False)
            tbo_xxxTemperatureValueThreshold.Text = sResult & "°C"
        End If

    End Sub

    Private Sub btn_WriteTemperatureThresholds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteTemperatureThresholds.Click
        Call WriteFSP054_ModuleTemperaturesComparationThresholds()
    End Sub

    ''' <summary>
    ''' One payload of three two-digit hex bytes in a fixed order: environment, FPGA, regulator. For
    ''' example, 85, 90 and 100 °C give "555A64".
    ''' </summary>
    Private Sub WriteFSP054_ModuleTemperaturesComparationThresholds()
        Dim sEnvironmentData As String = CInt(mod_Convert_StringToDouble(System.Text.RegularExpressions.Regex.Replace(tbo_EnvironmentTemperatureValueThreshold.Text, "[^\d]+", String.Empty))).ToString("X2")
        Dim sFPGAData As String = CInt(mod_Convert_StringToDouble(System.Text.RegularExpressions.Regex.Replace(tbo_FPGATemperatureValueThreshold.Text, "[^\d]+", String.Empty))).ToString("X2")
        Dim sRegulatorData As String = CInt(mod_Convert_StringToDouble(System.Text.RegularExpressions.Regex.Replace(tbo_RegulatorTemperatureValueThreshold.Text, "[^\d]+", String.Empty))).ToString("X2")

        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", sEnvironmentData & sFPGAData & sRegulatorData)
    End Sub

    Private Sub btn_ReadTemperatureThresholds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadTemperatureThresholds.Click
        ' A read request carries an empty payload.
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", "")
    End Sub
#End Region

End Class
End Namespace
