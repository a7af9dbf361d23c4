Namespace Power_Config_Advanced
    Partial Class frm_ICMIII_7_1
        Inherits System.Windows.Forms.Form
        Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
        Implements IInterlockNotPending
        Implements IInterlockNotMemorized
        Implements Iplst_AllInterlockTexts
        Implements IpsModuleName
        Implements Ichk_AddConfigurationToParameters
        Implements ISendModuleConfiguration

        'Wird vom Windows Form-Designer benötigt.

        'local declarations
        Private _handler As EventHandler = New EventHandler(Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))

        Private bFormCompletelyLoaded As Boolean = False

        ''' <summary>
        ''' VB array bounds are inclusive, so (5) gives six entries, indices 0 to 5, one per
        ''' comparator.
        ''' </summary>
        Dim strctComparatorModule(5) As strct_ComparatorModule 'module is only an example: 6 comparator are combined together
        ''' <summary>
        ''' Upper bound 4 gives five sensor values, indices 0 to 4.
        ''' </summary>
        Dim dExtTempSensor(4) As Double ' para05
        Dim dWaterFlowMeasurement_ActValue(1) As Double 'two sensors for water flow measurement
        Dim bTheModuleSerialNumbersHaveBeenRead As Boolean = False

        Public Sub New()
            InitializeComponent()
        End Sub

        'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                ' The container is released only on explicit disposal, and it may be Nothing.
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                ' In Finally so the base form is disposed even when components.Dispose throws.
                MyBase.Dispose(disposing)
            End Try
        End Sub

    End Class
End Namespace
