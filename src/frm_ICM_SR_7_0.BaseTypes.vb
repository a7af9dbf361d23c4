Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_0
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

End Class
End Namespace
