Imports Power_Config_Advanced

' Further cases of the ADC family: what the forms show once opened or once a reply has come in.
Partial Public Class ADCFamilyTests

    ' The power stage live views start switched off, so their labels show "- - -" from the start.
    <Theory>
    <InlineData("cPCAModuleType_ResonanceSextupole_7_1", 7, 1)>
    <InlineData("cPCAModuleType_ChromaticitySextupole_7_0", 7, 2)>
    <InlineData("cPCAModuleType_Gamma_t_Jump_7_0", 7, 3)>
    Public Sub SextupoleAndGammaFormsStartWithBlankPowerStageLabels(ByVal sType As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer)
        Dim frm As Form = OpenModuleForm(sType, iUSINr, iModuleNr)
        Assert.Equal("- - -", Find(Of Label)(frm, "lbl_FSP060_CurrentPowerStage01").Text)
        Assert.Equal("- - -", Find(Of Label)(frm, "lbl_FSP061_OffsetCorrectionPowerStage01").Text)
    End Sub

    ' FSP062 carries the ADC7606 codes in 4 hex digits of 20 V / (2^16 - 1); &H8000 is 10 V.
    <Fact>
    Public Sub FPGAQuDDecoderShowsTheUpperHalfOfTheADC7606Range()
        Dim frm As Form = OpenModuleForm("cPCAModuleType_FPGA_QuD_7_0", 7, 4)

        HandReply(7, 4, 62, "8000" & "0000" & "0000" & "0000")

        Assert.Equal("10,000V", Find(Of Label)(frm, "lbl_OnCarrierBoard_ADC7606_ActualValue_CH4").Text)
    End Sub

    ' A cleared chip averaging box is corrected when the user leaves it, as the other boxes are.
    <Fact>
    Public Sub ADC24BitClass2CalibrationTakesAClearedChipAveragingBox()
        Dim tbo As TextBox = Find(Of TextBox)(OpenModuleForm("cPCAModuleType_ADC24BitsClass2_7_0", 7, 5), "tbo_ChipAveragingDetermination")
        tbo.Text = ""

        MFUFamilyTests.LeaveBox(tbo)

        Assert.Equal("0", tbo.Text)
    End Sub

End Class
