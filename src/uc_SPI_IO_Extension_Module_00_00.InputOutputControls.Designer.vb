Namespace Power_Config_Advanced
Partial Class uc_SPI_IO_Extension_Module_00_00
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btn_DeselectRelease As System.Windows.Forms.Button
    Friend WithEvents lbl_SetOutputsDescription As System.Windows.Forms.Label
    Friend WithEvents chk_Out01 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out02 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out03 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out04 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out05 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out06 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out07 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out08 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Out09 As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_Functionality As System.Windows.Forms.ComboBox
    Friend WithEvents chk_Out10 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Functionality As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut01 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut02 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut03 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut04 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut05 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut06 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut07 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut08 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut09 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetOut10 As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleID As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleID_HeadLine As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleSerialNumber_HeadLine As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents pb_ModuleImage As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_ActOut01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActOut10 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputsDescriptionSet As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputsDescriptionActual As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputsDescription3 As System.Windows.Forms.Label
    Friend WithEvents lbl_InputsDescription1 As System.Windows.Forms.Label
    Friend WithEvents chk_Output10UsedAsPSS As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ActIn10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn09 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn08 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn07 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn06 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActIn01 As System.Windows.Forms.Label
    Friend WithEvents lbl_InputsDescriptionActual As System.Windows.Forms.Label
    Friend WithEvents cbo_TimeGapBetweenTwoCommands As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_TimeGapBetweenTwoCommands As System.Windows.Forms.Label
    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
    Friend WithEvents chk_LiveView As System.Windows.Forms.CheckBox
End Class
End Namespace
