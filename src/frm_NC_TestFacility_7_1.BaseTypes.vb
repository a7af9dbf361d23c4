Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1

#Region "Instances"

    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#End Region

#Region "Methods"


#End Region

End Class
End Namespace
