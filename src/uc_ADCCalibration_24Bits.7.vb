Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

    Friend Delegate Sub evt_WriteIntoUSBSendBufferEventHandler(sender As Object, e As ACU_Controls.USICommunication)

    Friend Delegate Sub evt_uc_StartOrEndOfCalibrationDetectedEventHandler(sender As Object, e As MyGenericEventArgs)

    Friend Delegate Sub evt_uc_StartOrEndOfDataMeasurementDetectedEventHandler(sender As Object, e As MyGenericEventArgs)

    ''' <summary>
    ''' Members take implicit values from their position, starting at 0, as the trailing numbers
    ''' record. Inserting or reordering a member shifts every later value and makes those numbers
    ''' wrong.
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

        FlashingProcessWasStoppedManually
        Aborted
        Done                                  ' 13 Done
    End Enum
    ''' <summary>
    ''' Sub-states of the write step, numbered 0 to 7 by position in the same way as the flash
    ''' states.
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
    End Enum

    ''' <summary>
    ''' Values follow declaration order: Idle is 0, StartCalibration 24, AskIfResultsShouldBeFlashed
    ''' 44, SomethingWentWrong 48 and Done 51. Any insertion moves every later value, so the
    ''' annotations must be updated with it.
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
        SomethingWentWrong                                  ' 48
        DataMeasurementWasStoppedManually
        Aborted
        Done                                                ' 51 Done
    End Enum

    ''' <summary>
    ''' Positions 0 to 4: offset and gain before calibration, offset and gain after calibration,
    ''' then plain measured values.
    ''' </summary>
    Public Enum enum_DisplayHistogramIndex
        OffsetBEFORECalibration
        GainBEFORECalibration
        OffsetAFTERCalibration
        GainAFTERCalibration
        MeasuredValues
    End Enum

    ''' <summary>
    ''' Nested in this class, so it is a different type from uc_DS_Filter_3.TmyCount even though the
    ''' fields match. A value of one cannot be assigned to the other.
    ''' </summary>
    Public Structure TmyCount
        Public dItem As Double
        Public iNmbOfItems As Integer
    End Structure

End Class
End Namespace
