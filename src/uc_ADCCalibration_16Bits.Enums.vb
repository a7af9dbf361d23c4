' Declares the nested types of uc_ADCCalibration_16Bits: the state numbers of its calibration and
' data-measurement state machine, the series indexes of its histogram, a value-and-count
' structure, and the signatures of three Friend event handlers. The state enum gives each number
' two names. One is a descriptive name counted implicitly from Idle, and the other is an
' m-prefixed name with an explicit value, so code may use either spelling for the same state. The
' histogram enum likewise carries a second set of names with equal values.
Imports System.Windows
Imports ACU_Controls

Namespace Power_Config_Advanced

Partial Class uc_ADCCalibration_16Bits
    Inherits System.Windows.Forms.UserControl


#Region "Data Type"
    ''' <summary>
    ''' Only Idle has an explicit value, and every later descriptive member takes the previous value
    ''' plus one, so their order alone fixes the numbers that the explicit m-prefixed members below
    ''' must match.
    ''' </summary>
    Public Enum enum_ADCCalibrationState
        Idle = 0
        ReturnToIdle
        ''' <summary>
        ''' Counting from Idle = 0 and ReturnToIdle = 1 gives this member 2, the same number as
        ''' mADCCalibration_CheckNiosVersionStart.
        ''' </summary>
        ReadMFUFSP250
        ProcessMFUFSP250Response
        ReadMFUFSP001
        ProcessMFUFSP001Response
        ReadMFUFSP242
        ProcessMFUFSP242Response

        ''' <summary>
        ''' Inserting or removing a member anywhere in this implicit run shifts every value after it
        ''' and breaks its pairing with the explicit names.
        ''' </summary>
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

        ''' <summary>
        ''' Reaches 41 by counting, equal to mADCCalibration_CheckTolerances.
        ''' </summary>
        OutputResults
        ' Data Measurement
        MeasureValues
        ProcessFSP225MeassuredValues

        SomethingWentWrong
        DataMeasurementWasStoppedManually
        Aborted
        ''' <summary>
        ''' Done closes the implicit run at 47, the same value as mEndX.
        ''' </summary>
        Done

        ' States of the calibration state machine (Timer tick): in the order of its Case blocks, so that the
        ' numbers the buttons set (2 start calibration, 42 measure values, 45 stopped manually) fit.
        ' 0 is idle, where the live view runs.
        mADCCableration_LiveView = 0
        ''' <summary>
        ''' These explicit values restate the numbers above, and because two members share each
        ''' value, Enum.ToString or a debugger may show either name for the same state.
        ''' </summary>
        mADCCalibration_Start = 1
        mADCCalibration_CheckNiosVersionStart = 2
        mADCCalibration_CheckNiosVersionWait = 3
        mADCCalibration_Measure = 4
        mADCCalibration_Measure_CheckMFUModuleStatusLocalStart = 5
        mADCCalibration_PSURequestSWCPUStatusStart = 6
        mADCCalibration_PSURequestSWCPUStatusWait = 7
        mADCCalibration_Measure_TriggerOff_Start = 8
        mDataStorageStatus_Wait = 9
        mADCCalibration_MeasurementRequestModuleStatusStartRead = 10
        mDataStorageCfg_Wait = 11
        mDataStorageCfg_SetDataSource = 12
        mDataStorageCfg_Reset_Set = 13
        mDataStorageCfg_Reset_Clear = 14
        mDataStorageStatus_CheckCleared = 15
        mDataStorageCfg_Trigger_Set = 16
        mDataStorageStatus_CheckTriggerDetected = 17
        mDataStorageCfg_Trigger_Clear = 18
        mDataStorageStatus_CheckWriteComplete = 19
        mDataStorageCfg_Read_Set = 20
        mHighSpeedStream_Request = 21
        mHighSpeedStream_Read = 22
        mHighSpeedStream_Wait = 23
        mADCCalibration_ReadADCResults_NotUsed_Done = 24
        mADCCalibration_ClearLists = 25
        mADCCalibration_ResetOffsetAndGain = 26
        mADCCalibration_OffsetMeasurement_Prompt = 27
        mADCCalibration_OffsetMeasurement_Decode = 28
        mADCCalibration_OffsetMeasurement_Show = 29
        mADCCalibration_OffsetMeasurement_Write = 30
        mADCCalibration_OffsetMeasurement_Graph = 31
        mADCCalibration_GainMeasurement_Prompt = 32
        mADCCalibration_GainMeasurement_Decode = 33
        mADCCalibration_GainMeasurement_Show = 34
        mADCCalibration_GainMeasurement_Write = 35
        mADCCalibration_GainMeasurement_Graph = 36
        mADCCalibration_SecondOffsetMeasurement_Prompt = 37
        mADCCalibration_SecondOffsetMeasurement_Wait = 38
        mADCCalibration_SecondGainMeasurement_Prompt = 39
        mADCCalibration_SecondGainMeasurement_Wait = 40
        mADCCalibration_CheckTolerances = 41
        mDataMeasurement_Start = 42
        mExtractingDataAndDoingAction = 43
        mEnd_SomethingWentWrong = 44
        mEnd_StoppedManually = 45
        mEnd_ResetDataStorageCfg = 46
        mEndX = 47
        ''' <summary>
        ''' A third name for 0, alongside Idle and mADCCableration_LiveView.
        ''' </summary>
        mADCCalibration_Idle = 0

    End Enum

    ' index of Histogram series...
    Public Enum enum_DisplayHistogramIndex
        ''' <summary>
        ''' Implicit values run 0 to 4 in this order, and the aliases below copy them, so reordering
        ''' these five changes both spellings at once.
        ''' </summary>
        OffsetBEFORECalibration
        GainBEFORECalibration
        OffsetAFTERCalibration
        GainAFTERCalibration
        MeasuredValues
        ' The same indexes under the names the histogram display uses
        Offset_BEFORE_calibration = OffsetBEFORECalibration
        Gain_BEFORE_calibration = GainBEFORECalibration
        Offset_AFTER_calibration = OffsetAFTERCalibration
        Gain_AFTER_calibration = GainAFTERCalibration
        Measured_Values = MeasuredValues
    End Enum

    ''' <summary>
    ''' Dim fields in a Structure are Public, so both members are read and written directly, and
    ''' assignment copies the whole value.
    ''' </summary>
    Public Structure TmyCount
        Dim dItem As Double
        Dim iNmbOfItems As Integer
    End Structure
#End Region

    ''' <summary>
    ''' Handler signature whose argument is an ACU_Controls.USICommunication rather than an
    ''' EventArgs type, and Friend limits its use to this assembly.
    ''' </summary>
    Friend Delegate Sub evt_WriteIntoUSBSendBufferEventHandler(sender As Object, e As ACU_Controls.USICommunication)
    ''' <summary>
    ''' This and the next delegate share one signature but are distinct types, so an instance of one
    ''' cannot be assigned where the other is expected.
    ''' </summary>
    Friend Delegate Sub evt_uc_StartOrEndOfCalibrationDetectedEventHandler(sender As Object, e As MyGenericEventArgs)
    Friend Delegate Sub evt_uc_StartOrEndOfDataMeasurementDetectedEventHandler(sender As Object, e As MyGenericEventArgs)

End Class

End Namespace
