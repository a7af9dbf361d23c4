Namespace Power_Config_Advanced
Partial Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    Friend WithEvents lbl_ComparatorFilteredInputValue09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator09 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue10 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured08 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured07 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured07 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue06 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator06 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured05 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorToleranceBand_mV As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorToleranceBand As System.Windows.Forms.Label
    Friend WithEvents tbo_AIMExpectedModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExtesionExpectedModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtesionModuleID_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtesionReadModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_AIM_SN_Text As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents lbl_AIMReadModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp05 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp04 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp03 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp02 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp01 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator05 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue05 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorExpectedModuleSN04 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorExpectedModuleSN03 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorExpectedModuleSN02 As System.Windows.Forms.TextBox
End Class
End Namespace
