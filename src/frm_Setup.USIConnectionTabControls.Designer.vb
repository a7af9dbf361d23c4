Namespace Power_Config_Advanced
Partial Class frm_Setup
    Inherits System.Windows.Forms.Form

    Friend WithEvents MuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents tp_USIConnections As System.Windows.Forms.TabPage

    Friend WithEvents lb_ModuleTypeSelection As System.Windows.Forms.ListBox

    Friend WithEvents rtf_ModuleInfoAndMDSContent As System.Windows.Forms.RichTextBox
    Friend WithEvents USI_10_07 As System.Windows.Forms.Button
    Friend WithEvents USI_10_03 As System.Windows.Forms.Button
    Friend WithEvents USI_10_06 As System.Windows.Forms.Button
    Friend WithEvents USI_10_02 As System.Windows.Forms.Button
    Friend WithEvents USI_10_08 As System.Windows.Forms.Button
    Friend WithEvents USI_10_04 As System.Windows.Forms.Button
    Friend WithEvents USI_10_05 As System.Windows.Forms.Button
    Friend WithEvents USI_10_01 As System.Windows.Forms.Button
    Friend WithEvents USI_09_07 As System.Windows.Forms.Button
    Friend WithEvents USI_09_03 As System.Windows.Forms.Button
    Friend WithEvents USI_09_06 As System.Windows.Forms.Button
    Friend WithEvents USI_09_02 As System.Windows.Forms.Button
    Friend WithEvents USI_09_08 As System.Windows.Forms.Button
    Friend WithEvents USI_09_04 As System.Windows.Forms.Button
    Friend WithEvents USI_09_05 As System.Windows.Forms.Button
    Friend WithEvents USI_09_01 As System.Windows.Forms.Button
    Friend WithEvents USI_08_07 As System.Windows.Forms.Button
    Friend WithEvents USI_08_03 As System.Windows.Forms.Button
    Friend WithEvents USI_08_06 As System.Windows.Forms.Button
    Friend WithEvents USI_08_02 As System.Windows.Forms.Button
    Friend WithEvents USI_08_08 As System.Windows.Forms.Button
    Friend WithEvents USI_08_04 As System.Windows.Forms.Button
    Friend WithEvents USI_08_05 As System.Windows.Forms.Button
    Friend WithEvents USI_08_01 As System.Windows.Forms.Button
    Friend WithEvents USI_07_07 As System.Windows.Forms.Button
    Friend WithEvents USI_07_03 As System.Windows.Forms.Button
    Friend WithEvents USI_07_06 As System.Windows.Forms.Button
    Friend WithEvents USI_07_02 As System.Windows.Forms.Button
    Friend WithEvents USI_07_08 As System.Windows.Forms.Button
    Friend WithEvents USI_07_04 As System.Windows.Forms.Button
    Friend WithEvents USI_07_05 As System.Windows.Forms.Button
    Friend WithEvents USI_07_01 As System.Windows.Forms.Button
    Friend WithEvents USI_11_01 As System.Windows.Forms.Button
    Friend WithEvents btn_CompareExpectedUSIModuleConnection As System.Windows.Forms.Button
    Friend WithEvents chk_EnableUSIConnectionSetup As System.Windows.Forms.CheckBox
    Friend WithEvents USI_06_07 As System.Windows.Forms.Button
    Friend WithEvents USI_05_07 As System.Windows.Forms.Button
    Friend WithEvents USI_04_07 As System.Windows.Forms.Button
    Friend WithEvents USI_03_07 As System.Windows.Forms.Button
    Friend WithEvents USI_02_07 As System.Windows.Forms.Button
    Friend WithEvents USI_01_07 As System.Windows.Forms.Button
    Friend WithEvents USI_06_03 As System.Windows.Forms.Button
    Friend WithEvents USI_05_03 As System.Windows.Forms.Button
    Friend WithEvents USI_04_03 As System.Windows.Forms.Button
    Friend WithEvents USI_03_03 As System.Windows.Forms.Button
    Friend WithEvents USI_02_03 As System.Windows.Forms.Button
    Friend WithEvents USI_01_03 As System.Windows.Forms.Button
    Friend WithEvents USI_06_06 As System.Windows.Forms.Button
    Friend WithEvents USI_05_06 As System.Windows.Forms.Button
    Friend WithEvents USI_04_06 As System.Windows.Forms.Button
    Friend WithEvents USI_03_06 As System.Windows.Forms.Button
    Friend WithEvents USI_02_06 As System.Windows.Forms.Button
    Friend WithEvents USI_01_06 As System.Windows.Forms.Button
    Friend WithEvents USI_06_02 As System.Windows.Forms.Button
    Friend WithEvents USI_05_02 As System.Windows.Forms.Button
    Friend WithEvents USI_04_02 As System.Windows.Forms.Button
    Friend WithEvents USI_03_02 As System.Windows.Forms.Button
    Friend WithEvents USI_02_02 As System.Windows.Forms.Button
    Friend WithEvents USI_01_02 As System.Windows.Forms.Button
    Friend WithEvents USI_06_08 As System.Windows.Forms.Button
    Friend WithEvents USI_05_08 As System.Windows.Forms.Button
    Friend WithEvents USI_04_08 As System.Windows.Forms.Button
    Friend WithEvents USI_03_08 As System.Windows.Forms.Button
    Friend WithEvents USI_02_08 As System.Windows.Forms.Button
    Friend WithEvents USI_01_08 As System.Windows.Forms.Button
    Friend WithEvents USI_06_04 As System.Windows.Forms.Button
    Friend WithEvents USI_05_04 As System.Windows.Forms.Button
    Friend WithEvents USI_04_04 As System.Windows.Forms.Button
    Friend WithEvents USI_03_04 As System.Windows.Forms.Button
    Friend WithEvents USI_02_04 As System.Windows.Forms.Button
    Friend WithEvents USI_01_04 As System.Windows.Forms.Button
    Friend WithEvents USI_06_05 As System.Windows.Forms.Button
    Friend WithEvents USI_05_05 As System.Windows.Forms.Button
    Friend WithEvents USI_04_05 As System.Windows.Forms.Button
End Class
End Namespace
