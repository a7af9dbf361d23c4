' Backs a power-supply data entry panel: on load it fills its text boxes with default values, and
' when the user leaves each field it checks and reformats that field against unit-specific bounds.
' The two correction factors are kept in sync here. A is derived from the ImaxPositive and
' DCCT10Volts fields. B is either typed in or copied from A, depending on a checkbox, and both are
' published to shared ProjectWideVariables. Every Leave handler and the combo box handler do
' nothing until uc_MFUPSUData_Shown has set bParentFormCompletelyLoaded. Until then the default
' values written during Load are never validated.
Imports System.ComponentModel
Imports ShowMessage

Namespace Power_Config_Advanced
Partial Public Class uc_MFUPSUData
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

#Region " Properties "

    <DefaultValue("-1")> _
    <Description("USI-Nummer des Parent-Moduls")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
    End Property

    <DefaultValue("-1")> _
    <Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Loads the default values for all textboxes
    ''' </summary>
    Private Sub LoadThisUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load

        ' The shared flag stays True for the whole load and is reset at the end, so any code that
        ' reads it while the defaults below are being written sees True.
        ProjectWideVariables.bDoNotSetAsterisk = True
        ' Only direct children in Me.Controls are visited, so text boxes inside nested containers
        ' keep their designer text and back colour.
        For Each con As Control In Me.Controls
            If TypeOf con Is TextBox Then
                ' Branch order matters: tbo_IPBurden and tbo_IEarthBurden also start with "tbo_I",
                ' so the Burden test must come before the generic "tbo_I" branch or they would get
                ' ±10 instead of 100.
                If con.Name = "tbo_ImaxNegative" Then
                    con.Text = (-10).ToString(csStandardFormatForLiterPerMinute_0_00_)
                ElseIf con.Name = "tbo_LoadInductance" Then
                    con.Text = 1000.ToString("0.0")
                ElseIf con.Name = "tbo_MaxRepetitionRate" Then
                    con.Text = 1.ToString("0.0")
                ElseIf con.Name = "tbo_TransducerRatio" Then
                    con.Text = 1.ToString("0")
                ElseIf con.Name = "tbo_H2OFlow" Then
                    con.Text = 1.ToString(csStandardFormatForLiterPerMinute_0_00_)
                ElseIf con.Name = "tbo_AccuracyBase" Then
                    con.Text = 1.ToString("0")
                ElseIf con.Name = "tbo_AccuracyExponent" Then
                    con.Text = (-3).ToString("0")
                ElseIf con.Name.Contains("Burden") Then
                    con.Text = 100.ToString("0")
                ElseIf con.Name = "tbo_DCCT10Volts" Then
                    con.Text = 10.ToString(csStandardFormatForLiterPerMinute_0_00_)
                ElseIf con.Name.StartsWith("tbo_I") Then
                    ' Inside the "tbo_I" group, names containing Positive and Ip10VValue get +10;
                    ' every other current field gets -10. For example, tbo_IminNegative gets -10
                    ' and tbo_InominalPositive gets 10.
                    If con.Name.Contains("Positive") Or con.Name.Contains("Ip10VValue") Then
                        con.Text = 10.ToString(csStandardFormatForLiterPerMinute_0_00_)
                    Else
                        con.Text = (-10).ToString(csStandardFormatForLiterPerMinute_0_00_)
                    End If
                ElseIf con.Name.StartsWith("tbo_U") Then
                    con.Text = 10.ToString(csStandardFormatForLiterPerMinute_0_00_)
                ElseIf con.Name = "tbo_ActualValueBFactor" Then
                    con.Text = 1.ToString("0.000000")
                End If
                ' Text boxes matching none of the names keep their text but still get the
                ' unchanged colour.
                con.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next

        ' Writing ImaxPositive and DCCT10Volts above already raised TextChanged and computed A.
        ' This line forces A to 1.000000 whatever was computed; with the defaults 10 and 10 the
        ' ratio is 1 anyway.
        lbl_ActualValueAFactorValue.Text = 1.ToString("0.000000")
        ' Max controller deviation in mA = ImaxPositive × (AccuracyBase × 10^AccuracyExponent) ×
        ' 1000. With the defaults 10, 1 and -3 that is 10 × 0.001 × 1000 = 10, shown with "mA"
        ' appended.
        lbl_MaxControllerDeviationValue.Text = (mod_Convert_StringToDouble(tbo_ImaxPositive.Text) * (mod_Convert_StringToDouble(tbo_AccuracyBase.Text) * 10 ^ mod_Convert_StringToDouble(tbo_AccuracyExponent.Text)) * 1000).ToString(csStandardFormatForLiterPerMinute_0_00_) & "mA"

        chk_CopyFactor.Checked = False
        ' Setting Checked to False when it is already False raises no CheckedChanged event, so the
        ' handler is called directly to apply the unchecked look and enable the B box.
        chk_CopyFactor_CheckedChanged(chk_CopyFactor, Nothing)

        ' The module-level event is subscribed here and unsubscribed in Dispose. The immediate
        ' call below publishes A and B once without waiting for the event.
        AddHandler mod_Events.evt_modEvents_To_ucMFUPSUData_SendDCCT_CorrFactors, AddressOf SetDCCT_CorrFactorsGlobalVariable
        SetDCCT_CorrFactorsGlobalVariable(Me, EventArgs.Empty)
        ProjectWideVariables.bDoNotSetAsterisk = False

    End Sub

    ''' <summary>
    ''' Must be called from outside once the parent form is shown. It is the only place in this
    ''' class that sets bParentFormCompletelyLoaded, which unlocks field validation, the combo box
    ''' forwarding and the numeric warning.
    ''' </summary>
    Friend Sub uc_MFUPSUData_Shown()
        bParentFormCompletelyLoaded = True
    End Sub

    'uc_MFUPSUData overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The module's event holds a delegate to this instance, so the handler is removed before
        ' disposal to stop the module from calling into a disposed control.
        RemoveHandler mod_Events.evt_modEvents_To_ucMFUPSUData_SendDCCT_CorrFactors, AddressOf SetDCCT_CorrFactorsGlobalVariable
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' For setting the GlobalVariables used by the AddXYZ Form
    ''' </summary>
    Private Sub SetDCCT_CorrFactorsGlobalVariable(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' A is read from the label because it is always computed, never typed. B is read from the
        ' text box, which holds either a user value or a copy of A.
        ProjectWideVariables.sCorrectionFactor_A = lbl_ActualValueAFactorValue.Text
        ProjectWideVariables.sCorrectionFactor_B = tbo_ActualValueBFactor.Text

    End Sub

    ''' <summary>
    ''' Like Load, this touches only direct child controls. ComboBoxes are included here but not in
    ''' Load.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()

        For Each con As Control In Me.Controls
            If TypeOf con Is TextBox Or TypeOf con Is ComboBox Then
                con.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each keystroke in the name boxes is copied straight to the shared variable, without
    ''' validation.
    ''' </summary>
    Private Sub tbo_PSUName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_PSUName.TextChanged
        ProjectWideVariables.sPowerConverterDeviceName = tbo_PSUName.Text
    End Sub

    Private Sub tbo_LoadName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_LoadName.TextChanged
        ProjectWideVariables.sPowerConverterLoadName = tbo_LoadName.Text
    End Sub

    Private Sub cbo_SetValue_PhysicalQuantity_X_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cbo_SetValue_PhysicalQuantity_A.SelectedIndexChanged, cbo_SetValue_PhysicalQuantity_B.SelectedIndexChanged, _
    cbo_SetValue_PhysicalQuantity_C.SelectedIndexChanged, cbo_SetValue_PhysicalQuantity_D.SelectedIndexChanged
        Try
            If bParentFormCompletelyLoaded Then
                Dim cbo As ComboBox = CType(sender, ComboBox)
                ' The last character of the combo box name (A to D) selects the matching target
                ' text box. The last character of the selected item text is what gets written into
                ' it.
                Dim sIndex As String = mod_Functions_StringRight(cbo.Name, 1)
                mod_Functions_FindUserControlTextBoxAndSetItsTextProperty(Me.ParentForm, "TabRemoteControl", "UserControl_MFURemoteControl", "tbo_SetValue_PhysicalQuantity_" & sIndex, mod_Functions_StringRight(cbo.Text, 1))
            End If
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFUPSUData - cbo_SetValue_PysicalQuantity_X.SelectedIndexChanged", ShowMessage.ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub tbo_PSUData_with_A_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_ImaxPositive.Leave, tbo_ImaxNegative.Leave, tbo_IminPositive.Leave, tbo_IminNegative.Leave, _
    tbo_InominalPositive.Leave, tbo_InominalNegative.Leave, tbo_Ip10VValue.Leave, tbo_DCCT10Volts.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            ' sFieldName, the right part of the control name with a count of Length - 4, is used
            ' only in the validation message and as the field label.
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' The deviation is recomputed from the current raw text before this field is
            ' reformatted below.
            lbl_MaxControllerDeviationValue.Text = (mod_Convert_StringToDouble(tbo_ImaxPositive.Text) * (mod_Convert_StringToDouble(tbo_AccuracyBase.Text) * 10 ^ mod_Convert_StringToDouble(tbo_AccuracyExponent.Text)) * 1000).ToString(csStandardFormatForLiterPerMinute_0_00_) & "mA"
            ' ImaxPositive and DCCT10Volts feed factor A. After reformatting, A is recomputed
            ' explicitly even if the text did not change, then the copy state is reapplied so B
            ' follows A when the checkbox is checked.
            If tbo.Name = "tbo_ImaxPositive" Or tbo.Name = "tbo_DCCT10Volts" Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 200000, 0, "The " & sFieldName & " value must not", "A", csStandardFormatForLiterPerMinute_0_00_, sFieldName, False)
                tbo_ForActualValueAFactorCalculation_TextChange(Nothing, Nothing)
                chk_CopyFactor_CheckedChanged(Nothing, Nothing)
            ElseIf tbo.Name.Substring(0, "tbo_I".Length) = "tbo_I" Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdPosCurrentMaxValue, cdNegCurrentMaxValue, "The " & sFieldName & " value must not", "A", csStandardFormatForLiterPerMinute_0_00_, sFieldName, False)
            End If
        End If
    End Sub

    Private Sub tbo_PSUData_with_V_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_ULoad10VValue.Leave, tbo_ULoadMax.Leave, tbo_Ud10VValue.Leave, tbo_UdOpenCircuit.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' All four voltage fields share the same bounds, cdPosVoltageMaxValue and 0, and the
            ' unit "V".
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdPosVoltageMaxValue, 0, "The " & sFieldName & " value must not", "V", csStandardFormatForLiterPerMinute_0_00_, sFieldName, False)
        End If
    End Sub

    Private Sub tbo_PSUData_with_ms_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_MaxFlattop.Leave, tbo_MaxRampDown.Leave, tbo_MaxRampUp.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            Dim bCheckAndFormat As Boolean = True
            ' MaxFlattop is only checked and formatted when its text parses as an Integer. Text
            ' such as "12.5" or an empty box is left as typed, with no message. The two ramp
            ' fields always go through the check.
            If tbo.Name = "tbo_MaxFlattop" Then
                Dim iFlattop As Integer
                If Not Integer.TryParse(tbo.Text, iFlattop) Then
                    bCheckAndFormat = False
                End If
            End If
            If bCheckAndFormat Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdMilliSecondsMaxValue, 0, "The " & sFieldName & " value must not", "ms", csStandardFormatForTimesInMilliSeconds_0_, sFieldName, False)
            End If
        End If
    End Sub

    Private Sub tbo_PSUData_with_Ohm_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_IPBurden.Leave, tbo_IEarthBurden.Leave, tbo_LoadResistor.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' The burden fields are labelled in Ω and the load resistor in mΩ. The bounds and
            ' format are the same for both.
            If tbo.Name.Contains("Burden") Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdResistorsMaxValue, 0, "The " & sFieldName & " value must not", "Ω", csStandardFormatForResistors_0_, sFieldName, False)
            Else
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdResistorsMaxValue, 0, "The " & sFieldName & " value must not", "mΩ", csStandardFormatForResistors_0_, sFieldName, False)
            End If
        End If
    End Sub

    Private Sub tbo_PSUData_with_mH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_LoadInductance.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' Inductance is bounded by ciInductanceMaxValue and 0.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, ciInductanceMaxValue, 0, "The " & sFieldName & " value must not", "mH", csStandardFormatForMilliHenry_0_0_, sFieldName, False)
        End If
    End Sub

    Private Sub tbo_PSUData_with_Hz_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_MaxRepetitionRate.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' Repetition rate is bounded by ciHertzMaxValue and 0.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, ciHertzMaxValue, 0, "The " & sFieldName & " value must not", "Hz", csStandardFormatForHertz_0_0_, sFieldName, False)
        End If
    End Sub

    Private Sub tbo_PSUData_with_LitersPerMin_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_H2OFlow.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' Water flow is bounded by ciLitersPerMinuteMaxValue and 0.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, ciLitersPerMinuteMaxValue, 0, "The " & sFieldName & " value must not", "l/min", csStandardFormatForLiterPerMinute_0_00_, sFieldName, False)
        End If
    End Sub

    Private Sub tbo_PSUData_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_TransducerRatio.Leave, tbo_AccuracyBase.Leave, tbo_AccuracyExponent.Leave, tbo_ActualValueBFactor.Leave, _
    tbo_PSUName.Leave, tbo_LoadName.Leave
        If bParentFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sFieldName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' While B is independent, leaving any field routed here rewrites a numeric B with six
            ' decimals and republishes it.
            If Not chk_CopyFactor.Checked Then
                ' If B does not parse, its text is left unchanged but is still published as it
                ' stands.
                Dim dBFactor As Double
                If Double.TryParse(tbo_ActualValueBFactor.Text, dBFactor) Then
                    tbo_ActualValueBFactor.Text = dBFactor.ToString("0.000000")
                End If
                ProjectWideVariables.sCorrectionFactor_B = tbo_ActualValueBFactor.Text
            End If
            ' PSUName, LoadName and ActualValueBFactor match none of these branches; for them only
            ' the B handling above and the deviation below run.
            If tbo.Name = "tbo_TransducerRatio" Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 10000, 0, "The current value must not", "", csStandardFormatForTransducorRatio_0_, sFieldName, False)
            ElseIf tbo.Name = "tbo_AccuracyBase" Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 999, 0, "The " & mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4) & " value must not", "A", csStandardFormatForAccuracy_0_, sFieldName, False)
            ElseIf tbo.Name = "tbo_AccuracyExponent" Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 9, -9, "The actual value B factor value must not", "", csStandardFormatForAccuracy_0_, sFieldName, False)
            End If
            ' Recomputed after reformatting. For example, Imax 100, base 5 and exponent -4 give
            ' 100 × 0.0005 × 1000 = 50 mA.
            lbl_MaxControllerDeviationValue.Text = (mod_Convert_StringToDouble(tbo_ImaxPositive.Text) * (mod_Convert_StringToDouble(tbo_AccuracyBase.Text) * 10 ^ mod_Convert_StringToDouble(tbo_AccuracyExponent.Text)) * 1000).ToString(csStandardFormatForLiterPerMinute_0_00_) & "mA"
        End If
    End Sub

    Private Sub chk_CopyFactor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chk_CopyFactor.CheckedChanged
        ' When checked, B is locked and overwritten with A's current text and published. When
        ' unchecked, B keeps whatever text it had, and publishing is left to other handlers.
        If chk_CopyFactor.Checked Then
            tbo_ActualValueBFactor.Enabled = False
            chk_CopyFactor.BackColor = ProjectWideConstants.cColorLightGreen
            chk_CopyFactor.Text = "Adopt factor B from A"
            tbo_ActualValueBFactor.Text = lbl_ActualValueAFactorValue.Text
            ProjectWideVariables.sCorrectionFactor_B = lbl_ActualValueAFactorValue.Text
        Else
            chk_CopyFactor.BackColor = ProjectWideConstants.cColorLightCoral
            tbo_ActualValueBFactor.Enabled = True
            chk_CopyFactor.Text = "Don't adopt factor B from A"
        End If
    End Sub

    Private Sub tbo_ForActualValueAFactorCalculation_TextChange(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tbo_ImaxPositive.TextChanged, tbo_DCCT10Volts.TextChanged
        Dim dImaxPositive, dDCCT10Volts As Double
        ' Both TryParse calls always run because And does not short-circuit. A is updated only
        ' when both texts parse.
        If Double.TryParse(tbo_ImaxPositive.Text, dImaxPositive) And Double.TryParse(tbo_DCCT10Volts.Text, dDCCT10Volts) Then
            ' Zero or negative inputs give A = 1.000000 instead of a ratio. For example,
            ' DCCT10Volts 10 and ImaxPositive 200 give 10 / 200 = 0.050000.
            If dImaxPositive > 0 And dDCCT10Volts > 0 Then
                lbl_ActualValueAFactorValue.Text = (mod_Convert_StringToDouble(tbo_DCCT10Volts.Text) / mod_Convert_StringToDouble(tbo_ImaxPositive.Text)).ToString("0.000000")
            Else
                lbl_ActualValueAFactorValue.Text = 1.ToString("0.000000")
            End If
        Else
            ' The warning is suppressed during Load, when one box may still be unparsed while the
            ' other is being filled.
            If bParentFormCompletelyLoaded Then
                ShowMessage.ShowMessage.ShowMsg("The values " & ChrW(&H200B) & ChrW(&H200B) & "in the TextBoxes {ImaxPositive} and {DCCT10Volts} must be numeric, positive and may not contain any other characters.", ShowMessage.ShowMsgImage.Warning, "Only numeric, postive values are allowed", "Microsoft Sans Serif", 8)
            End If
        End If
        ' Runs on every TextChanged, so on each keystroke B follows A when copying is on, and both
        ' factors are republished.
        chk_CopyFactor_CheckedChanged(Nothing, Nothing)
        SetDCCT_CorrFactorsGlobalVariable(Me, EventArgs.Empty)
    End Sub

End Class
End Namespace
