Imports System.IO

Imports Power_Config_Advanced.mod_Structs

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_FPGA_QuD_7_0
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field works as a property. Assigning a new control to it detaches the
    ''' Handles-clause handlers from the old instance and attaches them to the new one. Assigning
    ''' Nothing leaves those events unhandled.
    ''' </summary>
    Friend WithEvents lbl_ParentFormName As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach this button and its properties
    ''' directly, not just this form. Renaming or removing it can therefore break callers outside
    ''' this class. Its Click event is raised by a mouse click, by the space key while it has focus,
    ''' and by a call to PerformClick.
    ''' </summary>
    Friend WithEvents btn_StartStopFSPDataRecording As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly and two ticks never run at the same time. A slow handler blocks the whole form
    ''' while it runs.
    ''' </summary>
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' With AutoCheck on, a RadioButton that becomes checked unchecks the other radio buttons in
    ''' the same parent container. If it is the only one in its container, a click can check it but
    ''' never uncheck it, so clearing it takes code that sets Checked to False.
    ''' </summary>
    Friend WithEvents rbtn_Recording As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' MuxControl comes from the ACU_Controls namespace rather than System.Windows.Forms. The four
    ''' fields from here down share that one type, so their events and members are defined outside
    ''' this class and the framework.
    ''' </summary>
    Friend WithEvents muxCtrl_OnExternalBoard_DAC1 As ACU_Controls.MuxControl
    Friend WithEvents muxCtrl_OnExternalBoard_DAC2 As ACU_Controls.MuxControl
    Friend WithEvents muxCtrl_OnExternalBoard_DAC3 As ACU_Controls.MuxControl
    Friend WithEvents muxCtrl_OnExternalBoard_DAC4 As ACU_Controls.MuxControl
    ''' <summary>
    ''' These four buttons and the four labels below form parallel sets numbered 1 to 4. A new
    ''' channel needs a field in each set, with the same number in every name, to keep them aligned.
    ''' </summary>
    Friend WithEvents btn_OnExternalBoard_DAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_OnExternalBoard_DAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_OnExternalBoard_DAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_OnExternalBoard_DAC4 As System.Windows.Forms.Button
    Friend WithEvents lbl_ExtDAC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtDAC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtDAC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtDAC4 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text always holds a string, so any threshold typed here must be parsed before it is
    ''' used, and that parse can fail on empty text or letters. The spelling in these four text box
    ''' names differs from the label names below, so each reference must match the name exactly as
    ''' declared.
    ''' </summary>
    Friend WithEvents tbo_FSP070_OnCarriereBoard_DAC1ThrsVal As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSP071__OnCarriereBoard_DAC2ThrsVal As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSP072__OnCarriereBoard_DAC3ThrsVal As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSP073__OnCarriereBoard_DAC4ThrsVal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FSP070_OnCarrierBoard_DAC1ThrsVal As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP071_OnCarrierBoard_DAC2ThrsVal As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP072_OnCarrierBoard_DAC3ThrsVal As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP073_OnCarrierBoard_DAC4ThrsVal As System.Windows.Forms.Label
    Friend WithEvents btn_Write_OnCarrierBoard_DACThresholdValuesIntoFSPs As System.Windows.Forms.Button
    Friend WithEvents btn_Write_FSP061_Dt2DAC_OnExternalBoard_Sel As System.Windows.Forms.Button
    Friend WithEvents btn_OnCarrierBoardDAC1 As System.Windows.Forms.Button
    Friend WithEvents btn_OnCarrierBoardDAC2 As System.Windows.Forms.Button
    Friend WithEvents btn_OnCarrierBoardDAC3 As System.Windows.Forms.Button
    Friend WithEvents btn_OnCarrierBoardDAC4 As System.Windows.Forms.Button
    Friend WithEvents lbl_OnCarrierBoardDAC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoardDAC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoardDAC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoardDAC4 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, whether by a click or by code. Setting
    ''' Checked from code to show a value read back can therefore run the same handler that a user
    ''' click would.
    ''' </summary>
    Friend WithEvents chk_Write_FSP083_Bit0_OnCarrierBoard_DACThrsConfig As System.Windows.Forms.CheckBox
    Friend WithEvents btn_OnCarrierBoardDAC1Source As System.Windows.Forms.Button
    Friend WithEvents btn_OnCarrierBoardDAC2Source As System.Windows.Forms.Button
    Friend WithEvents btn_OnCarrierBoardDAC3Source As System.Windows.Forms.Button
    Friend WithEvents btn_OnCarrierBoardDAC4Source As System.Windows.Forms.Button
    Friend WithEvents lbl_Write_FSP083_Bit0_OnCarrierBoardDACThrsConfig As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage shows its controls only while it is the selected page of its TabControl. Controls
    ''' on hidden pages still exist and can be read and written at any time. Five TabPage fields are
    ''' declared in this class, the EEPROM one further down.
    ''' </summary>
    Friend WithEvents tab_TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tab_TabPage_Environment As System.Windows.Forms.TabPage
    Friend WithEvents tab_TabPage_DACs As System.Windows.Forms.TabPage
    Friend WithEvents tab_TabPage_IO As System.Windows.Forms.TabPage
    Friend WithEvents tab_TabPage_ADCs As System.Windows.Forms.TabPage
    Friend WithEvents btn_CalibrateOnCarrierBoardDACs As System.Windows.Forms.Button
    Friend WithEvents chk_ADC_OnCarrierBoardADC7060_RefreshGaugeableValues As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The ADC7606 value labels count their channels CH1 to CH8, while the ADC128S002 labels below
    ''' count CH0 to CH7. A loop shared over both sets needs a one-step offset: loop index 0 maps to
    ''' CH1 here but to CH0 there.
    ''' </summary>
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH8 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH7 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH6 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_Label_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH8 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH7 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH6 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoard_ADC7606_ActualValue_CH1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each channel has two labels, one ending in Label_CHn and one in CHn, and they pair by that
    ''' number. In the ADC7606 set above the same pairing runs from CH1 to CH8.
    ''' </summary>
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_Label_CH0 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH7 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH6 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC128S002_ActualValue_CH0 As System.Windows.Forms.Label
    ''' <summary>
    ''' This checkbox name carries S022 while the label names above carry S002. References must use
    ''' each spelling exactly as declared.
    ''' </summary>
    Friend WithEvents chk_ADC128S022_RefreshGaugeableValues As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' There are eight pin labels here, Pin0 to Pin7, but only five pin checkboxes below, Pin0 to
    ''' Pin4. Code that walks both sets by index cannot use one shared bound; index 5, for example,
    ''' exists only among these labels.
    ''' </summary>
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin7 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin6 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin5 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin4 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin3 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin2 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin1 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_QuA_2_QuD_Pin0 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.ThreeState is False by default, so Checked has just two values. The Indeterminate
    ''' CheckState cannot be reached by clicking unless ThreeState is turned on.
    ''' </summary>
    Friend WithEvents chk_FSP084_QuD_2_QuA_Pin4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP084_QuD_2_QuA_Pin3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP084_QuD_2_QuA_Pin2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP084_QuD_2_QuA_Pin1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP084_QuD_2_QuA_Pin0 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP085_QuA_2_QuD_Pins_RefreshGaugeableValues As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_FSP085_BitClrInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP085_BitSetInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP084_BitClrInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP084_BitSetInfo As System.Windows.Forms.Label
    Friend WithEvents btn_FSP084_Read As System.Windows.Forms.Button
    Friend WithEvents lbl_FSP087_BitClrInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP087_BitSetInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' Reading or setting Checked from a thread other than the UI thread must go through
    ''' Control.Invoke. Windows Forms controls may only be touched from the thread that created
    ''' them.
    ''' </summary>
    Friend WithEvents chk_FSP087_OnExternalBoard_DAC_Switches_RefreshGaugeableValues As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_FSP087_OnExternalBoard_DAC_Switch1 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP087_OnExternalBoard_DAC_Switch2 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP087_OnExternalBoard_DAC_Switch3 As System.Windows.Forms.Label
    Friend WithEvents lbl_OnCarrierBoardDACxSource As System.Windows.Forms.Label
    ''' <summary>
    ''' The output checkboxes run CH1 to CH8, eight in all. They are declared out of order: CH1 and
    ''' CH2 appear here, and CH3 to CH8 appear after the read button and info labels.
    ''' </summary>
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH2 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_FSP088_OnExternalBoard_DAC_Outputs_ReadFSP As System.Windows.Forms.Button
    Friend WithEvents lbl_FSP088_BitClrInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP088_BitSetInfo As System.Windows.Forms.Label
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH7 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP088_OnExternalBoard_DAC_Outputs_CH8 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Read_FSP061_Dt2DAC_OnExternalBoard_Sel As System.Windows.Forms.Button
    Friend WithEvents tab_TabPage_EEPROM As System.Windows.Forms.TabPage
    Friend WithEvents lbl_WriteEEPROM_Details As System.Windows.Forms.Label
    Friend WithEvents lbl_WriteEEPROM_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_WriteEEPROM As System.Windows.Forms.Button
    Friend WithEvents btn_Read_OnCarrierBoard_DACThresholdValuesIntoFSPs As System.Windows.Forms.Button
    Friend WithEvents chk_Write_FSP066_Bit44_DataAcquisition_Cfg_SelStorageSource As System.Windows.Forms.CheckBox
    Friend WithEvents btn_DataInput_CH0 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInputSelectedSource_CH0 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_CH1 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInputSelectedSource_CH1 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_CH2 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInputSelectedSource_CH2 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_CH3 As System.Windows.Forms.Button
    Friend WithEvents lbl_DataInput_CH3 As System.Windows.Forms.Label
    Friend WithEvents btn_DataInputSelectedSource_CH3 As System.Windows.Forms.Button
    Friend WithEvents lbl_DataInput_CH0 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataInput_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataInput_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataInputSelectedSource_ As System.Windows.Forms.Label
    Friend WithEvents btn_DataInput_CH4 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_CH5 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_CH6 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_CH7 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInputSelectedSource_CH4 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInputSelectedSource_CH5 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInputSelectedSource_CH6 As System.Windows.Forms.Button
    Friend WithEvents btn_DataInputSelectedSource_CH7 As System.Windows.Forms.Button
    Friend WithEvents lbl_Tripline_n_Selected As System.Windows.Forms.Label
    Friend WithEvents lbl_DataReady_Selected As System.Windows.Forms.Label
    Friend WithEvents lbl_DataInput_CH7 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataInput_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataInput_CH6 As System.Windows.Forms.Label
    Friend WithEvents lbl_DataInput_CH5 As System.Windows.Forms.Label
    Friend WithEvents btn_DataReady_Selected As System.Windows.Forms.Button
    Friend WithEvents btn_Tripline_n_Selected As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_DataReadySource As System.Windows.Forms.Button
    Friend WithEvents btn_DataInput_TriplineSource As System.Windows.Forms.Button
    Friend WithEvents chk_Write_FSP066_Bit43_DataAcquisition_Cfg_TriplineEmulatorEnable As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Write_FSP066_and_FSP069 As System.Windows.Forms.Button
    Friend WithEvents lbl_FSP069_RAM_LocProCh As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP066_preTrigLocNr As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox accepts up to 32767 characters by default, and nothing in this declaration
    ''' restricts input to digits. Any number taken from it has to be checked after parsing.
    ''' </summary>
    Friend WithEvents tbo_FSP069_RAM_LocProCh As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSP066_lbl_FSP066_preTrigLocNr As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FSP066_nrSkippableValues As System.Windows.Forms.Label
    Friend WithEvents tbo_FSP066_nrSkippableValues As System.Windows.Forms.TextBox
    Friend WithEvents btn_Read_FSP067_DataAcquisition_Status As System.Windows.Forms.Button
    Friend WithEvents lbl_FSP067_SDRAM_Status_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP067_FIFO_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP067_FIFO_Status_Text As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP067_SDRAM_Status As System.Windows.Forms.Label
    Friend WithEvents btn_FSP030_SetValue_A_ForTripline_Emultation As System.Windows.Forms.Button
    Friend WithEvents tbo_FSP030_SetValue_A_ForTripline_Emultation As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FSP067_SDRAM_Status_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP067_FIFO_Status_Info As System.Windows.Forms.Label
    Friend WithEvents btn_Write_FSP066_Bit40_DataAcquisition_Cfg_ExternalTrigger As System.Windows.Forms.Button
    Friend WithEvents btn_Write_FSP066_Bit41_DataAcquisition_Cfg_ResetCommand As System.Windows.Forms.Button
    Friend WithEvents btn_Write_FSP066_Bit42_DataAcquisition_Cfg_ReadCommand As System.Windows.Forms.Button
    Friend WithEvents btn_Read_FSP068_RingBufferData As System.Windows.Forms.Button
    Friend WithEvents lbl_ReadRingBufferInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_RAM_Depth_Info As System.Windows.Forms.Label
    ''' <summary>
    ''' MyOwnProgressBar is written without a namespace, so its name is looked up in the enclosing
    ''' Power_Config_Advanced namespace and in the file's imports. Unlike the System.Windows.Forms
    ''' types above, its members are not defined by the framework.
    ''' </summary>
    Friend WithEvents pgb_MyOwnProgressBar As MyOwnProgressBar

#Region "Fields"
    ''' <summary>
    ''' This custom numeric format always shows exactly three decimal places and rounds the rest, so
    ''' 1.5 is shown as "1.500" and 0.1234 as "0.123". ToString with this format uses the current
    ''' culture's decimal separator unless a provider is passed, so on a German system 1.5 becomes
    ''' "1,500". Text parsed back must use the same culture.
    ''' </summary>
    Private Const csStandardFormatDACThresholds_3PostDecPos As String = "0.000"

    ''' <summary>
    ''' A ULong holds 64 bits, ranges from 0 to 18,446,744,073,709,551,615, and stays 0 until it is
    ''' assigned. Single bits are tested with And masks: with the value &amp;H5UL, (value And
    ''' &amp;H4UL) &lt;&gt; 0 is True, because bit 2 is set. Friend access lets other code in the
    ''' assembly change it without this form being told.
    ''' </summary>
    Friend FriendClass_ulFSP060_ModuleStatus As ULong
    ''' <summary>
    ''' A String field starts as Nothing. Len and string concatenation treat Nothing as empty, so
    ''' Len of it gives 0 and appending to it gives just the appended text. Calling a member such as
    ''' .Length on it before it is assigned throws a NullReferenceException.
    ''' </summary>
    Friend FriendClass_sFSP068_RingBufferData As String

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Dim at class level declares a Private field, so these two are visible only inside this
    ''' class, like the Private fields above.
    ''' </summary>
    Dim strctModulePosition As strct_USIModuleNbrModuleActive

    ' Writing of the recorded data into a file.
    Private _StreamWriter As StreamWriter
#End Region

End Class
End Namespace
