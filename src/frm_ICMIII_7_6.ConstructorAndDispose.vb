' Builds the form's designer-created controls on construction, releases its component container on
' disposal, and declares state fields that the form's other partial parts share.
Imports System.Data.OleDb


Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "Deklarationen"

    ''' <summary>
    ''' One stored delegate forwards each change event, with this form, to the shared change
    ''' handler.
    ''' </summary>
    Private _handler As EventHandler = New EventHandler(Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, Me))
    Private bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' Visual Basic array bounds are upper indices, so (5) gives six entries, indexed 0 to 5.
    ''' </summary>
    Dim strctComparatorModule(5) As strct_ComparatorModule
    Dim dExtTempSensor(4) As Double
    Dim dWaterFlowMeasurement_ActValue(5) As Double
    Dim bArraySPIModuleAvailable(3) As Boolean
    Dim iTimeOutCounterForSPIxxxCheck As Int32 = 0
    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New List(Of UserControl)
    Dim bIgnoreComboBoxChanges As Boolean = False
    Dim bTheModuleSerialNumbersHaveBeenRead As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally means the base form is disposed even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
