' Declares part of a Windows form for entering per-DAC offset and gain values digit by digit, one
' text box per place, with labels for each DAC's connection and a check box for adopting changes
' automatically. It exposes a close event and a value-changed event, keeps two readiness flags and
' a list of backed-up original strings, and fixes each digit's allowed range as constants.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Gain digits for DAC4 are split into separate text boxes per decimal place, so the fourth
    ''' decimal has its own box.
    ''' </summary>
    Friend WithEvents tbo_ThirdDecimalPlace_GainDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FourthDecimalPlace_GainDAC4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OffsetHeadLine As System.Windows.Forms.Label
    Friend WithEvents lbl_GainHeadLine As System.Windows.Forms.Label
    Friend WithEvents chk_AutoAdoptChanges As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Desc_Connection_DAC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Desc_Connection_DAC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Desc_Connection_DAC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Desc_Connection_DAC4 As System.Windows.Forms.Label

    '#####################################################################################
    '#####################    Begin: Event Declaration and Handling  #####################
    '#####################################################################################


    Public Event evtConvenientDACSettingClose As evtConvenientDACSettingCloseEventHandler

    Public Event evtConvenientDACSettingValueChanged As evtConvenientDACSettingValueChangedEventHandler


    '#####################################################################################
    '#####################       End: Event Declaration and Handling  ####################
    '#####################################################################################


    Private bFormCompletelyLoaded As Boolean
    ''' <summary>
    ''' Both flags start as False, as Boolean fields do in Visual Basic, until code sets them.
    ''' </summary>
    Private bTBOInizialisationDone As Boolean
    ''' <summary>
    ''' Holds Nothing until a list is created and assigned, so any use before that fails.
    ''' </summary>
    Private lst_sBackUpOriginalValues As List(Of String)

    '##################################################################
    '######################  Begin: Value Range definition  ###########################
    '##################################################################
    '
    '
    '
    '   Tens and Unit Place of each Off-Set
    Private Const dtbo_Tens_OffsetDACx_Max As Double = 1
    ''' <summary>
    ''' The offset tens digit may only be 0 or 1.
    ''' </summary>
    Private Const dtbo_Tens_OffsetDACx_Min As Double = 0
    '
    '   Unit Place and first, second, third and fourth decimal place of each OffSet
    Private Const dtbo_UnitPlace_and_xxxDecimalPlace_OffsetDACx_Max As Double = 9
    ''' <summary>
    ''' With the tens digit at 1 and the unit and four decimal digits at 9, the largest offset read
    ''' as one number is 19.9999.
    ''' </summary>
    Private Const dtbo_UnitPlace_and_xxxDecimalPlace_OffsetDACx_Min As Double = 0
    '
    '   UnitPlace of each gain
    Private Const dtbo_UnitPlace_GainDACx_Max As Double = 1
    Private Const dtbo_UnitPlace_GainDACx_Min As Double = 0
    '
    '   xxxDecimal Place of each gain
    Private Const dtbo_xxxDecimalPlace_GainDACx_Max As Double = 9
    ''' <summary>
    ''' A gain unit digit of 1 and four decimal digits of 9 give 1.9999 as the largest gain.
    ''' </summary>
    Private Const dtbo_xxxDecimalPlace_GainDACx_Min As Double = 0
    '
    '
    '##################################################################
    '######################  End: Value Range definication  ###########################
    '##################################################################

End Class
End Namespace
