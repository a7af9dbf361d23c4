Imports System.Windows
Imports ACU_Controls

Namespace Power_Config_Advanced

Partial Class uc_ADCCalibration_16Bits
    Inherits System.Windows.Forms.UserControl


#Region "Data Type"
    ''' <summary>
    ''' States of the calibration and measurement sequence. Only Idle has a fixed value and the rest
    ''' count up from it, so inserting a state renumbers every state after it.
    ''' </summary>
    Public Enum enum_ADCCalibrationState
        Idle = 0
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
        FSP018_DataStorageCfg_SetBit47DownTo44_ClrAllOtherBits
        FSP018_DataStorageCfg_SetBit_0_ResetCmd
        FSP018_DataStorageCfg_ClrBit_0_ResetCmd
        FSP017_DataStorageStatus_CheckIfStatusIsZero
        FSP018_DataStorageCfg_SetBit_8_ExtTriggerCmd
        FSP017_DataStorageStatus_CheckIfBit_2_TriggerConditionDetectedIsSet
        FSP018_DataStorageCfg_ClrBit_8_ExtTriggerCmd
        FSP017_DataStorageStatus_CheckIfBit_0_WriteCompleteIsSet
        FSP018_DataStorageCfg_SetBit_4_RdEnable

        ' Calibration
        ConfigureUSINumberForMFUFSP225
        StartDataStorageDataCapturing
        WaitForResultMFUFSP225
        StartCalibration

        ClearAllLists
        SetGainAndOffsetToDefaults
        SwitchADCInputToGND_1
        ProcessMFUFSP225DecodeMeassuredOffsetsResults
        ShowADCOffset

        WriteCalculateOffsetValueIntoModule
        WriteOffsetMeasurementsIntoGraph

        SwitchADCInputToVref_1
        ProcessMFUFSP225DecodeMeassuredGainResults
        ShowADCGain

        WriteCalculateGainValueIntoModule
        WriteGainMeasurementsIntoGraph

        SwitchADCInputToGND_2
        WaitForSwitchingADCInputToGND_2

        SwitchADCInputToVref_2
        WaitForSwitchingADCInputToVref_2

        OutputResults
        ' Data Measurement
        MeasureValues
        ProcessFSP225MeassuredValues

        SomethingWentWrong
        DataMeasurementWasStoppedManually
        Aborted
        Done

    End Enum

    ' index of Histogram series...
    Public Enum enum_DisplayHistogramIndex
        ''' <summary>
        ''' Each member's position is its histogram series index. OffsetBEFORECalibration is 0 and
        ''' MeasuredValues is 4, so reordering these changes which series each name addresses.
        ''' </summary>
        OffsetBEFORECalibration
        GainBEFORECalibration
        OffsetAFTERCalibration
        GainAFTERCalibration
        MeasuredValues
    End Enum

    ''' <summary>
    ''' Pairs a value with how many times it occurred. As a structure it is copied on assignment, so
    ''' a count changed on a copy does not reach the original.
    ''' </summary>
    Public Structure TmyCount
        Dim dItem As Double
        Dim iNmbOfItems As Integer
    End Structure
#End Region

    ''' <summary>
    ''' Friend limits these handler types to this assembly.
    ''' </summary>
    Friend Delegate Sub evt_WriteIntoUSBSendBufferEventHandler(sender As Object, e As ACU_Controls.USICommunication)
    Friend Delegate Sub evt_uc_StartOrEndOfCalibrationDetectedEventHandler(sender As Object, e As MyGenericEventArgs)
    Friend Delegate Sub evt_uc_StartOrEndOfDataMeasurementDetectedEventHandler(sender As Object, e As MyGenericEventArgs)

End Class

End Namespace
