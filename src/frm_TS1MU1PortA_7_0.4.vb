Namespace Power_Config_Advanced
    Partial Friend Class frm_TS1MU1PortA_7_0
        Inherits System.Windows.Forms.Form
        Implements ISendModuleConfiguration
        Implements Ichk_AddConfigurationToParameters

    End Class
End Namespace
