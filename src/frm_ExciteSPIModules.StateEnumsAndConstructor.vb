Imports System.Collections.Generic


Imports System.Windows.forms


Imports Power_Config_Advanced.clsText
Imports Power_Config_Advanced.clsQRCode

Namespace Power_Config_Advanced
Partial Public Class frm_ExciteSPIModules
    Inherits System.Windows.Forms.Form

    Private bFormCompletelyLoaded As Boolean = False
    Private sFSP017_DataStorageStatus_Data As String = String.Empty
    Private sFSP018_DataStorageCfg_Data As String = String.Empty
    Private sFSP095_ExtSPIEEPROMCfg_Data As String = String.Empty
    Private bFSP096_ExtSPI_ID_Read As Boolean = False
    Private sMFU_FSP242_CPUStatus_Data As String = String.Empty
    Private sMFU_FSP225_SWHighSpeedStreamSynchronized_Data As String = String.Empty

    Private bEEPROMProgrammingAbborted As Boolean = False
    Private lst_sEEPROMWriteAddress As New List(Of String)
    Private lst_sEEPROMWriteData As New List(Of String)
    Private uiExpectedDataFromDataStorageModul As UInteger = 0

    Private iListIndex As Integer = 0
    Private lst_lADCOffsets As New List(Of Long)
    Private lst_lADCGains As New List(Of Long)
    Private dNiosSWVersion As Double = 0
    Private iSomethingWentWrongTimer As Integer = 0

    Private iProgramEEPROMState As Integer = 0
    Private iProgramEEPROMNextState As Integer = 0  'for the state machine

    Private iADCCalibrationState As Integer = 0
    Private iADCCalibrationNextState As Integer = 0  'for the state machine
    Private iADCCalibrationDecodeState As Integer = 0

    Private iEEPROMContentToProgramm As Integer = 0
    Private iSomethingWentWrongInEEPROMContentToProgrammState As Integer = 0
    Private iSomethingWentWrongInProgramEEPROMState As Integer = 0
    Private iSomethingWentWrongInADCCalibrationState As Integer = 0

    ''' <summary>
    ''' States of the EEPROM programming machine in Timer_500ms_Tick, numbered from 0 without gaps: Idle = 0 (no write
    ''' running); btn_Write starts with 1.
    ''' </summary>
    Public Enum enum_ProgEEPROMState
        Idle
        ButtonProgEECfg__Click
        CheckIfModuleIDIsCorrect
        WaitingForFSPAnswer
        SPIEEPROMCfgRegRequest
        CheckCfgEEPROMBitState
        CheckSPIModulBusyState
        WaitForFSP106ExtSPSIDDReadCycleFinished
        SPIEEPROMCfgModifClearIt
        SPIEEPROMCfgEEPROMSelect
        SPIEEPROMCfgEEPROMData
        SPIEEPROMCfgEEPROMDataTrig
        SPIEEPROMCfgClearBitField
        SPIEEPROMCfgLaunchIt
        ProgrammationAborted
        AllDoneRstForNxtCycle
    End Enum

    ''' <summary>
    ''' States of the ADC calibration machine in Timer_500ms_Tick, numbered from 0 without gaps (the progress bar shows the
    ''' number): Idle = 0 (no calibration running); btn_Calibrate starts with 4 and aborts with 36.
    ''' </summary>
    Public Enum enum_ADCCalibrationState
        Idle
        AbortSuccess
        CalibrationSucess
        CalibrationFailed
        StartsCalibration = 4
        ModuleStatusRequestWaitAnswer
        SysPwRSTCheck
        SysPwRSTCheckWaitAnswer
        DataStorageRequestStatus
        DataStorageRequestStatusWaitAnswer
        DataStorageRequestConfig
        DataStorageRequestConfigComplete
        DataStorageRequestConfigProcessing
        DataStorageForcedTrigger1
        DataStorageSetForcedTrigger1
        DataStorageClearForcedTrigger1
        DataStorageStatusCheckForcedTrigger1
        DataStorageStartFirstMeasureCycle
        DataStorageCheckStatusAfterStartFirstMeasureCycle
        DataStorageStartDataTransfer
        DataStorageCheckStatusAfterDataTransfer
        DataStorageSetWriteFinished
        DataStorageStartTransferData
        DataStorageTransferDataToHost
        DataStorageWaitAnswer
        DataForFactoryBinnedOffsetSetupMeasurement
        ADCOffsetStartMeasurement
        ADCOffsetConnect50OhmLoad
        DecodeADCOffset
        SetupRawADCAverageOffsetGainReady
        ADCGainStartMeasurement
        DecodeADCGain
        SetupADCGainReady
        SetupEndOk
        WaitWriteEndOrTimeout
        SomethingWentWrong
        MeasurementAborted = 36
    End Enum

    ''' <summary>
    ''' Which EEPROM content the next Write puts into the module; each write moves on to the next one.
    ''' </summary>
    Public Enum enum_EEPROMContentToProgrammState
        OrginalCalibration
        RoundRobinMeasurement_dBmThreshNoOffset
        RoundRobinMeasurement_FixedThreshWithOffset
    End Enum

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's own cleanup still runs even if disposing
        ' the component container throws.
        Try
            ' Owned components are released only on an explicit Dispose call, not from the
            ' finalizer, where they may already be collected; the Nothing check skips a container
            ' that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

End Class
End Namespace
