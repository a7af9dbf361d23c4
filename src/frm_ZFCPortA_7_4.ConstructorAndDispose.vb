Namespace Power_Config_Advanced
Partial Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Kept in one field so RemoveHandler can get the same delegate instance AddHandler got; a new
    ''' lambda would not detach.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    ' global variables
    Private bFormCompletelyLoaded As Boolean = False
    Private bFormClickedForTheFirstTime As Boolean = False

    Private cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    ''' <summary>
    ''' Copied once from the constant, so later changes to this field leave the digital limit at
    ''' 4.8.
    ''' </summary>
    Private cdMinModuleAnalogPowerPos5_0V As Double = cdMinModuleDigitalPowerPos5_0V                    'for ZFC Phase 4 we use the same limit for the Digital power and the Analog power
    ''' <summary>
    ''' Limits sit below nominal: 5.0-4.8=0.2, 2.75-2.55=0.2, 15.0-14.7=0.3.
    ''' </summary>
    Private cdMinModuleAnalogPowerPos15_0V As Double = 14.7
    Private cdMinModuleAnalogPowerNeg15_0V As Double = -15.3

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so base cleanup runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
