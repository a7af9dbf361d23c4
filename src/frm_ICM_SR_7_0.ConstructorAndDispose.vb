' Part of a Windows form: this file builds the designer controls in the constructor, releases them
' in Dispose, and declares the per-instance state fields of a form that implements several
' interlock and module-configuration interfaces.
Namespace Power_Config_Advanced
Partial Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.

    'temporär objekte erstellen , welche auch über die events verfügen.
    Private _handler As EventHandler = Sub(sender, e) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    ''' <summary>
    ''' Starts False for each new form instance.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' VB array bounds are upper indices, so this holds six elements, 0 to 5.
    ''' </summary>
    Private strctComparatorModule(5) As mod_Structs.strct_ComparatorModule
    ''' <summary>
    ''' Two elements, indices 0 and 1.
    ''' </summary>
    Private dAdderXSumOut(1) As Double
    Private dBalanceAdderXOut(1) As Double

    ''' <summary>
    ''' Four flags, indices 0 to 3.
    ''' </summary>
    Private bArraySPIModuleAvailable(3) As Boolean
    Private iTimeOutCounterForSPIxxxCheck As Integer = 0

    Friend uc_SPI_IO_Hub_AdministrationListAboutConnectedModules As New List(Of UserControl)
    Private bIgnoreComboBoxChanges As Boolean = False
    Private bTheModuleSerialNumbersHaveBeenRead As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not from a finalizer, and only if
            ' a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so base cleanup happens even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
