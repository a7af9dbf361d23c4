' Holds the constructor, the disposal logic and the shared fields for a form that has ADC,
' temperature and controller data. The fields include a reusable change handler, a load flag, a
' fixed-size array of temperature values and four ZedGraph point lists. The constructor builds the
' designer controls. Dispose releases the component container before the base form.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_2

    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Required by the Windows Form Designer

#Region "User Code 'General Declarations' - Do not modify Section comment line"

    ''' <summary>
    ''' Forwards the sender, the event arguments and this form to a shared module routine, so one
    ''' delegate instance can serve many controls.
    ''' </summary>
    Private _handler As System.EventHandler = Sub(sender As Object, e As System.EventArgs)
                                                  mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                              End Sub

    Private bFormCompletelyLoaded As Boolean = False
    Private lTemperatureControllerValuesMax As Int64 = 100

    ''' <summary>
    ''' VB array bounds are inclusive, so this array holds 101 elements (indices 0 to 100). It reads
    ''' the field above, which is already set because field initializers run in declaration order.
    ''' </summary>
    Private strctTemperatureControllerValues(lTemperatureControllerValuesMax) As strct_TemperatureValues
    ''' <summary>
    ''' Each of the four point lists is a separate ZedGraph data series.
    ''' </summary>
    Private zgppl_Temperature As New ZedGraph.PointPairList
    Private zgppl_ControllerP As New ZedGraph.PointPairList
    Private zgppl_ControllerI As New ZedGraph.PointPairList
    Private zgppl_ControllerPI As New ZedGraph.PointPairList

    Private bchk_INA237TempSensEnableCheckedChanged As Boolean = False
    Private sFSP067_INA237_cfgContent As String = "007FF0"

#End Region 'User Code 'General Declarations' - Do not modify Section comment line

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the components throws.
        Try
            ' When disposing is False, managed components are left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class 'frm_ADC_24Bits_Class2_7_2
End Namespace
