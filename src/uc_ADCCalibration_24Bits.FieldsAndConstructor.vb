' Declares the fields of a Windows Forms user control for ADC calibration and flash programming:
' string buffers for device data, integer state and next-state pairs for three sequences,
' error-state and timeout counters, before and after lists of offset and gain values, and lists of
' controls, with a constructor that builds the designer layout.
Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The exponent is computed as a Double and then converted to Integer, giving 8388608.
    ''' </summary>
    Private iGainResolution As Integer = 2 ^ 23

    Private sFSPxxx_ADCConfiguration As String = String.Empty
    Private sFSPxxx_ADCCalibrationGAIN As String = String.Empty
    Private sFSPxxx_ADCCalibrationOFFSET As String = String.Empty
    Private sFSPxxx_ADCFAVResult As String = String.Empty
    Private sFSPxxx_FSPImageStatus As String = String.Empty
    Private sFSPxxx_FSPImageGenerator As String = ""
    Private sFSPxxx_OnChipADCScale As String = ""
    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1
    Private sParentName As String = String.Empty

    Private sMFU_FSP225_SWHighSpeedStreamSynchronized_Data As String = String.Empty

    ''' <summary>
    ''' This counter starts at zero, and the field below holds 40 as its paired limit.
    ''' </summary>
    Private iSomethingWentWrongTimer As Integer = 0
    Private iSomethingWrongTimerMax As Integer = 40

    Private bSecondMeasurementRun As Boolean = False

    Private bUserControlCompletelyLoaded As Boolean = False
    Private bParentFormCompletelyLoaded As Boolean = False

    Private iSomethingWentWrongInProgramFlashWriteContentState As Integer = 0
    Private iSomethingWentWrongInProgFlashState As Integer = 0
    Private iSomethingWentWrongInADCCalibrationState As Integer = 0

    ''' <summary>
    ''' Each sequence keeps a current state and a next state, both starting at 0.
    ''' </summary>
    Private iProgramFlashState As Integer = 0
    Private iProgramFlashNextState As Integer = 0

    Private iProgramFlashWriteContentState As Integer = 0
    Private iProgramFlashWriteContentNextState As Integer = 0

    Private iADCCalibrationState As Integer = 0
    Private iADCCalibrationNextState As Integer = 0
    Private iADCCalibrationDecodeState As Integer = 0


    Private bProgrammingProcessHasEnded As Boolean = False
    ''' <summary>
    ''' These lists are created empty at construction, so they are never Nothing before first use.
    ''' </summary>
    Private lst_lADCOffsetBEFORECalibration As New List(Of Int64)
    Private lst_lADCGainBEFORECalibration As New List(Of Int64)
    Private lst_lADCOffsetAFTERCalibration As New List(Of Int64)
    Private lst_lADCGainAFTERCalibration As New List(Of Int64)

    Private lst_lADCMeassuredValues As New List(Of Int64)

    Private bContentIsWritten As Boolean = False
    Private bJustMeassureValuesDontCalibrate As Boolean = False

    Private sFSPNumberForImageGenerator As String = String.Empty

    Private sFSP017_DataStorageStatus_Data As String = String.Empty
    Private sFSP018_DataStorageCfg_Data As String = String.Empty
    Private iExpectedDataFromDataStorageModul As Integer = 0

    Private bJustReadSettings As Boolean = False

    Private sMem_tbo_ExtTimeBasePeriod As String = String.Empty
    Private sMem_tbo_ChipAveragingDetermination As String = String.Empty

    ''' <summary>
    ''' These lists start empty and have the type List(Of Control).
    ''' </summary>
    Private lstOfEnabledControlsWhenCalibrationStarts As New List(Of Control)
    Private lstOfEnabledControlsWhenProgrammingStarts As New List(Of Control)

    ''' <summary>
    ''' InitializeComponent creates the designer's child controls, so it must run before any code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
