' Declares the event delegate signatures and the state numbering for a 24-bit ADC calibration
' control. It covers a flash programming state machine, its content write sub-sequence, and a
' calibration and readout state machine, plus small enums for button checks and histogram
' selection and a value/count pair. Each state enum holds two sets of names with matching numbers:
' a descriptive set numbered implicitly from 0, and an st/ADCCal set with explicit values. So
' either name can stand for the same state. The button enums alias chosen calibration and flash
' state numbers, so their values equal those states.
Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The event data for this handler signature is an ACU_Controls.USICommunication rather than an
    ''' EventArgs-derived object.
    ''' </summary>
    Friend Delegate Sub evt_WriteIntoUSBSendBufferEventHandler(sender As Object, e As ACU_Controls.USICommunication)

    ''' <summary>
    ''' This start/end delegate and the next one share the same signature and MyGenericEventArgs
    ''' payload, so one handler method can be attached to both.
    ''' </summary>
    Friend Delegate Sub evt_uc_StartOrEndOfCalibrationDetectedEventHandler(sender As Object, e As MyGenericEventArgs)

    Friend Delegate Sub evt_uc_StartOrEndOfDataMeasurementDetectedEventHandler(sender As Object, e As MyGenericEventArgs)

    ''' <summary>
    ''' Implicit members run from 0 to 13 in declaration order, so Idle = 0, InitFSPImgGen = 5 and
    ''' Done = 13. The explicit st values reuse the same numbers, e.g. stProgFlash_AllDone = 10
    ''' equals LoadFlashData, so converting a value to text may give either name.
    ''' </summary>
    Public Enum enum_ProgFlashState           'State values for program flash process
        Idle                                  '  0 Nothing will happen
        ReturnToIdle
        StartFlashProgramming
        Read_FSPxxx_FSPImageStatus
        Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set
        InitFSPImgGen
        BulkErase
        WRFSPxxx_ADCCalibrationGAIN
        WRFSPxxx_ADCCalibrationOFFSET
        WaitUntilContentIsWritten
        LoadFlashData

        ''' <summary>
        ''' The blank line above does not affect numbering: this is 11, the same number as
        ''' stProgFlash_WaitToBeAborted, which enumProgramFlashState uses as its error value.
        ''' </summary>
        FlashingProcessWasStoppedManually
        Aborted
        Done                                  ' 13 Done

        ' States of the flash programming state machine [1] (TimerXXXms_Tick); stIdle = 0 is the start value of iProgramFlashState
        stIdle = 0
        stProgFlash_Init = 1
        stProgFlash_PrepareProgramming = 2
        stProgFlash_ReadInToggleBitForImageReadiness = 3
        stProgFlash_WaitForToggleBit = 4
        stProgFlash_StartProgrammingProcess = 5
        stProgFlash_SetWriteDataMode = 6
        stProgFlash_ADCGAIN = 7
        stProgFlash_ADCOFFSET = 8
        stProgFlash_WaitForContentToBeWritten = 9
        stProgFlash_AllDone = 10
        stProgFlash_WaitToBeAborted = 11
        stProgFlash_Abort = 12
        stProgFlash_FinalSetImgGeneratorToZero = 13
    End Enum
    ''' <summary>
    ''' Implicit members count from 0 to 7 and the explicit st values also run from 0 to 7, so
    ''' stProgFlash_ContentIsWritten and Done are the same value.
    ''' </summary>
    Public Enum enum_ProgFlashWriteContentState           'State values for "FSP..." write process
        Idle                                              ' 0
        InitWriteProcess
        WriteProcess_Set_FSPImgMakeImage_Bit
        WriteProcess_Clr_FSPImgMakeImage_Bit
        StartReading_FSPxxx_FSPImageStatus
        Read_FSPxxx_FSPImageStatus
        Is_FSPxxx_FSPImageStatus_Bit0_FSPImgReady_Set

        Done                                              ' 7 Done

        ' States of the write sequence [1-1] (TimerXXXms_Tick); stIdle = 0 is the start value
        stIdle = 0
        stProgFlash_WriteDataMode = 1
        stProgFlash_LoadLowerDataWord = 2
        stProgFlash_LoadHigherDataWord = 3
        stProgFlash_WaitForToggleBits = 4
        stProgFlash_ReadInToggleBitForImageReadiness = 5
        stProgFlash_CheckToggleBitForImageReadinessAndWait = 6
        stProgFlash_ContentIsWritten = 7
    End Enum

    ''' <summary>
    ''' Implicit names number 0 to 51 by position, and the markers 24, 31, 44, 48 and 51 in the
    ''' trailing comments match that count. The ADCCal values below line up with them one to one,
    ''' e.g. MeasureValues = ADCCal_JustMeasureValue = 46.
    ''' </summary>
    Public Enum enum_ADCCalibrationState
        Idle                                                ' 0  Nothing will happen
        ReturnToIdle
        ReadMFUFSP250
        ProcessMFUFSP250Response
        ReadMFUFSP001
        ProcessMFUFSP001Response
        ReadMFUFSP242
        ProcessMFUFSP242Response
        ReadModuleFSP017_DataStorageStatus
        ProcessResultFSP017_DataStorageStatus
        ReadModuleFSP018_DataStorageCfg
        ProcessResultFSP018_DataStorageCfg
        FSP018_DataStorageCfg_ClrAllBits
        FSP018_DataStorageCfg_SetBit_0_ResetCmd
        FSP018_DataStorageCfg_ClrBit_0_ResetCmd
        FSP017_DataStorageStatus_CheckIfStatusIsZero
        FSP018_DataStorageCfg_SetBit_8_ExtTriggerCmd
        FSP017_DataStorageStatus_CheckIfBit_2_TriggerConditionDetectedIsSet
        FSP018_DataStorageCfg_ClrBit_8_ExtTriggerCmd
        FSP017_DataStorageStatus_CheckIfBit_0_WriteCompleteIsSet
        FSP018_DataStorageCfg_SetBit_4_RdEnable
        ConfigureUSINumberForMFUFSP225
        StartDataStorageDataCapturing
        WaitForResultMFUFSP225
        StartCalibration                                    ' 24
        ''' <summary>
        ''' Inserting a name anywhere in the implicit list shifts every later number by one, which
        ''' breaks its match with the ADCCal value of the same state and with the marker comments.
        ''' </summary>
        ClearAllLists
        SetGainAndOffsetToDefaults
        SwitchADCInputToGND_1
        WaitForSwitchingADCInputToGND_1
        ProcessMFUFSP225DecodeMeassuredOffsetsResults
        ShowADCOffset
        WriteCalculateOffsetValueIntoModule                 ' 31
        WriteOffsetMeasurementsIntoGraph
        SwitchADCInputToVref_1
        WaitForSwitchingADCInputToVref_1
        ProcessMFUFSP225DecodeMeassuredGainResults
        ShowADCGain
        WriteCalculateGainValueIntoModule
        WriteGainMeasurementsIntoGraph
        SwitchADCInputToGND_2
        WaitForSwitchingADCInputToGND_2
        SwitchADCInputToVref_2
        WaitForSwitchingADCInputToVref_2
        OutputResults
        AskIfResultsShouldBeFlashed                         ' 44
        WaitForProgrammingProcessToFinish
        MeasureValues
        ProcessFSP225MeassuredValues
        ''' <summary>
        ''' This equals SomethingWentWrong_Init (48), while the button enum's SomethingGotWrong
        ''' points at 49, ADCCal_WaitToBeAborted, which is the same number as
        ''' DataMeasurementWasStoppedManually.
        ''' </summary>
        SomethingWentWrong                                  ' 48
        DataMeasurementWasStoppedManually
        Aborted
        Done                                                ' 51 Done

        ' States of the calibration and readout state machine [2] (TimerXXXms_Tick); ADCCal_Init = 0 is idle (live view)
        ADCCal_Init = 0
        ADCCal_StopADCCalibration = 1
        ADCCal_FSP250_Check_NiosSW_Version = 2
        ADCCal_WaitTilNiosVersionHasBeenRead = 3
        ADCCal_FSP001_WaitUnitOff = 4
        ADCCal_WaitFSP001ModuleDataHasBeenRead = 5
        ADCCal_FSP242_ReadPSUCPUStatus = 6
        ADCCal_FSP242_WaitPSUCPUStatusHasBeenRead = 7
        ADCCal_ReadDataStorageStatus_Init = 8
        ADCCal_WaitTilDataStorageStatusHasBeenRead = 9
        ADCCal_ReadDataStorageConfiguration_Init = 10
        ADCCal_WaitTilDataStorageConfigurationHasBeenRead = 11
        ADCCal_ReadConfigurationAndClearSelectionBits_Init = 12
        ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit0 = 13
        ADCCal_ReadDataStorageConfiguration_ClearBit0 = 14
        ADCCal_ReadConfigurationAndClearSelectionBits_WriteNewConfig = 15
        ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit8 = 16
        ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit19 = 17
        ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit4 = 18
        ADCCal_ReadConfigurationAndClearSelectionBits_CheckBit20 = 19
        ADCCal_ReadDataStorageConfiguration_WriteNewConfig_Bit1 = 20
        ADCCal_ReadDataStorageConfiguration_ClearBit1 = 21
        ADCCal_ClearSynchronizedRegister = 22
        ADCCal_WaitTillHighSpeedStreamIsInReadMode = 23
        ADCCal_StartADCCalibration_Init = 24
        ADCCal_SetDefaults = 25
        ADCCal_SetGainAndOffsetToDefault = 26
        ADCCal_MeasureOffset = 27
        ADCCal_MeasureOffset_WaitTimer100ms = 28
        ADCCal_DecodeAndStoreOffsetMeasurement = 29
        ADCCal_WriteOffsetValue = 30
        ADCCal_WriteOffsetIntoFPGA_ADCCalibrationOffset = 31
        ADCCal_CheckIfGainNeedsToBeAdjusted = 32
        ADCCal_CheckIfManualCalibrationIsActiveAndMeasureGain = 33
        ADCCal_MeasureGain_WaitTimer100ms = 34
        ADCCal_DecodeAndStoreGainMeasurement = 35
        ADCCal_WriteResultingGainIntoFPGA = 36
        ADCCal_WriteGainIntoFPGA_ADCCalibrationGAIN = 37
        ADCCal_CheckIfQualityCheckNeedsToBeDone = 38
        ADCCal_CheckIfManualCalibrationIsActiveAndMeasureOffset = 39
        ADCCal_MeasureOffsetAgain_WaitTimer100ms = 40
        ADCCal_CheckIfManualCalibrationIsActiveAndMeasureGainAgain = 41
        ADCCal_MeasureGainAgain_WaitTimer100ms = 42
        ADCCal_EvaluateCalibrationResult = 43
        ADCCal_SaveResultsInModuleFlash = 44
        ADCCal_WaitToPerformActionUntilFlashProgrammingSequenceEnded = 45
        ADCCal_JustMeasureValue = 46
        ADCCal_DecodeAndStoreGainMeasurement_JustMeasureValue = 47
        SomethingWentWrong_Init = 48
        ADCCal_WaitToBeAborted = 49
        ADCCal_Abort = 50
        ADCCal_FinalState = 51
    End Enum

    ''' <summary>
    ''' The states of enum_ADCCalibrationState that the buttons of this control set or check.
    ''' </summary>
    Public Enum enumADCCalibrationState
        ''' <summary>
        ''' CalibrationIsIdle is 0, so a state variable of this type that was never assigned already
        ''' reads as idle.
        ''' </summary>
        CalibrationIsIdle = enum_ADCCalibrationState.ADCCal_Init
        ''' <summary>
        ''' StartingNewIteration is 2, which skips ADCCal_StopADCCalibration = 1.
        ''' </summary>
        StartingNewIteration = enum_ADCCalibrationState.ADCCal_FSP250_Check_NiosSW_Version
        ''' <summary>
        ''' The numeric values here are 46, 44 and 49 in the order of these three lines.
        ''' </summary>
        MeasuringValues = enum_ADCCalibrationState.ADCCal_JustMeasureValue
        SaveFlashIsRequested = enum_ADCCalibrationState.ADCCal_SaveResultsInModuleFlash
        SomethingGotWrong = enum_ADCCalibrationState.ADCCal_WaitToBeAborted
    End Enum

    ''' <summary>
    ''' The states of enum_ProgFlashState that the buttons of this control set or check.
    ''' </summary>
    Public Enum enumProgramFlashState
        ProgramFlashIsIdle = enum_ProgFlashState.stIdle
        ''' <summary>
        ''' The two values are 0 and 11 of enum_ProgFlashState; 11 is also
        ''' FlashingProcessWasStoppedManually.
        ''' </summary>
        SomethingGotWrong = enum_ProgFlashState.stProgFlash_WaitToBeAborted
    End Enum

    ''' <summary>
    ''' Members number 0 to 4 in declaration order, so a value can index a five-element array or
    ''' list directly.
    ''' </summary>
    Public Enum enum_DisplayHistogramIndex
        OffsetBEFORECalibration
        GainBEFORECalibration
        OffsetAFTERCalibration
        GainAFTERCalibration
        MeasuredValues
    End Enum

    ''' <summary>
    ''' Pairs a Double with an Integer count. As a Structure it is copied on assignment, so changing
    ''' a copy's fields leaves the stored value untouched.
    ''' </summary>
    Public Structure TmyCount
        Public dItem As Double
        Public iNmbOfItems As Integer
    End Structure

End Class
End Namespace
