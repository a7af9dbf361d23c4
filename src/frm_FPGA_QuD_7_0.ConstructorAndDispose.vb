Imports NationalInstruments
Namespace Power_Config_Advanced
Partial Friend Class frm_FPGA_QuD_7_0
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters

    'Used to store to temporary variable
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    '****************************
    '*** Friend Class Section ***
    '****************************

    'definition of internal module variables
    '1.2.2
    'Boolean Variables
    Friend FriendClass_bImStillInitializing As Boolean = True
    Friend FriendClass_bFSP060_ModuleStatusUpdate As Boolean = False
    Friend FriendClass_sFSP067_DataAcquisition_Status As String = ""
    Friend FriendClass_bFSP067WaitUntil_DataAcquisition_StatusRead As Boolean = False
    Friend FriendClass_bFSP068_RingBufferDataReceived As Boolean = False
    Friend FriendClass_bFSP044_FSPImgReady As Boolean = False
    '2.4.8
    'private Boolean Variables
    Private bFormCompletelyLoaded As Boolean = False 'When the form has completely been loaded, at the end of the SubProcedure LoadThisForm, set this variable to true
    Private bWaitForResponse As Boolean = False
    Private ulCounter As ULong = 0

    ''' <summary>
    ''' Read once at construction, so later changes to the application path are not seen here.
    ''' </summary>
    Private sRecFilePathAndName As String = FriendGlobal_sApplicationPath '4.2.1.9720

    Public Sub New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A False disposing means a finalizer call, so managed components are left alone;
            ' components stays Nothing when no components were added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form still disposes itself even if disposing the
            ' component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
