Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form

End Class
End Namespace
