Namespace Power_Config_Advanced
Partial Class frm_FPGA_QuD_7_0
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters

#Region "Windows Form Designer generated code "

#End Region

End Class
End Namespace
