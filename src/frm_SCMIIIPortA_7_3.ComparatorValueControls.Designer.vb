Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' The Private comparator labels can be read or set only inside this class. The Friend
    ''' DirectValue labels are reachable from any code in the assembly, so changing either modifier
    ''' changes who may update the displayed values.
    ''' </summary>
    Private WithEvents lbl_ComparatorModuleNegThresholdValue4 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue4 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue4 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue3 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue3 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue3 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue2 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue2 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue2 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue1 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue1 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue1 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue5 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue5 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue5 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue6 As System.Windows.Forms.Label

End Class
End Namespace
