Namespace Power_Config_Advanced
Partial Class uc_MFUPSUData
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents tbo_PSU_AID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PSU_AID As System.Windows.Forms.Label
    Friend WithEvents chk_CopyFactor As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PSUIsFieldControlled As System.Windows.Forms.CheckBox
    Friend WithEvents tbo_ActualValueBFactor As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ActualValueBFactor As System.Windows.Forms.Label
    Friend WithEvents lbl_ValuesForDCCTCalculation As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValue_PhysicalQuantity_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValue_PhysicalQuantity_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValue_PhysicalQuantity_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValue_PhysicalQuantity_A As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_PhysicalQuantity_D As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_PhysicalQuantity_C As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_PhysicalQuantity_B As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_PhysicalQuantity_A As System.Windows.Forms.Label
    Friend WithEvents cbo_ActualValue_PhysicalQuantity_D As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ActualValue_PhysicalQuantity_C As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ActualValue_PhysicalQuantity_B As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ActualValue_PhysicalQuantity_A As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SetValue_PhysicalQuantity_D As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SetValue_PhysicalQuantity_C As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SetValue_PhysicalQuantity_B As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_PSUpolarity As System.Windows.Forms.Label
    Friend WithEvents lbl_PSUData_PhysicalQuantities As System.Windows.Forms.Label
    Friend WithEvents cbo_SetValue_PhysicalQuantity_A As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_PSUpolarity As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ULoad10VValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ULoadMax As System.Windows.Forms.Label
    Friend WithEvents lbl_ULoad10VValue_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ULoadMax_V As System.Windows.Forms.Label
    Friend WithEvents tbo_ULoad10VValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ULoadMax As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UdOpenCircuit As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Ud10VValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_IminNegative As System.Windows.Forms.TextBox
    Friend WithEvents tbo_IminPositive As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DCCT10Volts As System.Windows.Forms.TextBox
    Friend WithEvents tbo_H2OFlow As System.Windows.Forms.TextBox
    Friend WithEvents tbo_IEarthBurden As System.Windows.Forms.TextBox
    Friend WithEvents tbo_IPBurden As System.Windows.Forms.TextBox
    Friend WithEvents tbo_TransducerRatio As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Ip10VValue As System.Windows.Forms.TextBox
    Friend WithEvents tbo_LoadResistor As System.Windows.Forms.TextBox
    Friend WithEvents tbo_LoadName As System.Windows.Forms.TextBox
    Friend WithEvents tbo_LoadInductance As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AccuracyExponent As System.Windows.Forms.TextBox
    Friend WithEvents tbo_AccuracyBase As System.Windows.Forms.TextBox
    Friend WithEvents tbo_InominalNegative As System.Windows.Forms.TextBox
    Friend WithEvents tbo_InominalPositive As System.Windows.Forms.TextBox
    Friend WithEvents tbo_MaxRepetitionRate As System.Windows.Forms.TextBox
    Friend WithEvents tbo_MaxFlattop As System.Windows.Forms.TextBox
End Class
End Namespace
