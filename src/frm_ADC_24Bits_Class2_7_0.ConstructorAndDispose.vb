Imports NationalInstruments.NI4882           'National Instruments GPIB Library

Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_0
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
    ''' One stored delegate lets RemoveHandler detach exactly what AddHandler attached; a new lambda
    ''' would not match.
    ''' </summary>
    Dim _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)


    '# Form Structure...
    Dim bFormCompletelyLoaded As Boolean = False    '# Contains whether the form is completely loaded or not...


#Region " Global declarations, constants, and more... "

    '# Temperature Control...
    Dim lTemperatureControllerValuesMax As Int64 = 100
    ''' <summary>
    ''' Array bounds are inclusive, so an upper bound of 100 gives 101 elements, 0 to 100. Later
    ''' changes to lTemperatureControllerValuesMax do not resize it.
    ''' </summary>
    Dim strctTemperatureControllerValues(lTemperatureControllerValuesMax) As strct_TemperatureValues
    Dim zgppl_Temperature As New ZedGraph.PointPairList
    Dim zgppl_ControllerP As New ZedGraph.PointPairList
    Dim zgppl_ControllerI As New ZedGraph.PointPairList
    Dim zgppl_ControllerPI As New ZedGraph.PointPairList


#End Region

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
            ' Runs even if components.Dispose throws, so the base form is always disposed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
