Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

End Class
End Namespace
