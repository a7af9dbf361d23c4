Namespace Power_Config_Advanced
Partial Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeTFTSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTiggerSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeTriggerSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannelsOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeAnalogChannelsSettings As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_intScopeDigitalChannelsSettings As System.Windows.Forms.Label
    Friend WithEvents chk_Delta_I_AverrageActive As System.Windows.Forms.CheckBox
    Friend WithEvents tba_Delta_I_AverrageValueSlider As System.Windows.Forms.TrackBar
    Friend WithEvents cbo_ScopeTFT_Y_Scaling As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ScopeTFT_Y_Scaling As System.Windows.Forms.Label
    Friend WithEvents chk_Scope_ShowScopeOnTFT_Active As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ScopeTFTChannel_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTFTChannel_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTFTChannel_1 As System.Windows.Forms.Label
    Friend WithEvents cbo_ScopeTFTChannel_3_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeTFTChannel_2_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeTFTChannel_1_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ScopeAnalogChannel_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannel_4_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannel_3_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannel_2_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeDigitalChannel_1_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_8_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_7_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_6_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_5_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_4_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_3_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_2_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_1_Offset_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeAnalogChannel_1 As System.Windows.Forms.Label
    Friend WithEvents tbo_ScopeDigitalChannel_4_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_8_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeDigitalChannel_3_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_7_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeDigitalChannel_2_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_6_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_4_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_3_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_2_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeDigitalChannel_1_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_1_Offset As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ScopeAnalogChannel_5_Offset As System.Windows.Forms.TextBox
    Friend WithEvents Degaussing_OFF_VAL_VLabel As System.Windows.Forms.Label
    Friend WithEvents tba_ScopeTriggerPositionSlider As System.Windows.Forms.TrackBar
End Class
End Namespace
