Namespace Power_Config_Advanced
Partial Class frm_ResonanceSextupole_7_0
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_FSP053_TemperatureControlMaster_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatures As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP053_Temperatures_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP070_WaterFlowMeasurement As System.Windows.Forms.Label
    Friend WithEvents chk_FSP070_WaterFlowMeasurement_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_WaterFlowMeasurement_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_WaterFlowMeasurement_Rect As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControlVII_7_1 As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents TabPowerStages As System.Windows.Forms.TabPage
    Friend WithEvents lbl_FSP060_CurrentPowerStage16 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage15 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage14 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage13 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage12 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage11 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage10 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage09 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage08 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage07 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage06 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage05 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage04 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage03 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage02 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage01 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage16_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage15_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage14_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage13_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage12_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage11_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage10_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage09_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage08_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage07_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage06_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage05_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage04_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage03_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage02_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage01_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStages_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStages_Rect As System.Windows.Forms.Label
    Friend WithEvents chk_FSP060_CurrentPowerStages_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP061_OffsetCorrectionPowerStages_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage16 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage15 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage14 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage13 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage12 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage11 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage10 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage09 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage08 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage07 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage06 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage05 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage04 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage03 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage02 As System.Windows.Forms.Label
End Class
End Namespace
