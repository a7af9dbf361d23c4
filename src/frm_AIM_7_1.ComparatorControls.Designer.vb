Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured10 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator09 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdSetValue10 As System.Windows.Forms.Label
    Friend WithEvents lbl_InterlockNameComp09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdMeasured09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorOFFThresholdSetValue09 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator04_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator02_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator03_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator01_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADT7410ExternalTemperatureSensors As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_NegThresholdSetValueXn As System.Windows.Forms.Label
    Friend WithEvents lbl_PosThresholdSetValueXn As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorX1 As System.Windows.Forms.Label
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorPosThresholdSetValueX2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX6 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ComparatorNegThresholdSetValueX3 As System.Windows.Forms.TextBox
End Class
End Namespace
