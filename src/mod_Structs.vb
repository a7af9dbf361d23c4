' Declares the value structures that other code fills and reads for module descriptors, release
' requirements, interlocks, data-logger channels, controllers and USB diagnostic logging, together
' with bit constants for a module attribute mask and several one-member interfaces. No logic runs
' here. Every type is a Structure, so assigning one copies its fields, but array members are only
' copied as references, and both copies then share the same array. strct_ModuleInfo brings the
' pieces together: three strct_ReleaseInfo values and one strct_ModulDescriptor, with iAttributes
' recording flags about the module.
Imports MessagingToolkit.QRCode.Codec

Namespace Power_Config_Advanced
Module mod_Structs
    'ModuleInfo handling:
    Friend Structure strct_LogBookData
        Friend dateLBD_EntryTime As DateTime
        Friend iLB_EntryType As Integer
        Friend iLB_EntryData As Integer
        Friend sLB_EntryText As String
        Friend iEntryCorrupted As Integer
    End Structure

    Friend Structure strct_FSP237_SW_HighSpeedStream
        ''' <summary>
        ''' A new structure leaves this array as Nothing, so it must be allocated before it is
        ''' indexed. A copied structure still points at the same array.
        ''' </summary>
        Friend dDataArray() As Double   'Value in % from 0....100.00%
        ''' <summary>
        ''' This counter is stored apart from the array's length, and nothing here keeps the two in
        ''' agreement.
        ''' </summary>
        Friend iValueCounter As Integer
    End Structure

    Friend Structure strct_ModuleInfo
        ''' <summary>
        ''' Holds the bMIA_ constants below, combined with Or and tested with And. For example, a
        ''' connected module defined by the config file whose firmware is supported gives 1 Or 64 Or
        ''' 512 = 577, and (577 And 512) &lt;&gt; 0 confirms the firmware flag.
        ''' </summary>
        Friend iAttributes As Integer 'attributes about module. coded with constants.
        Friend MinRequirementsForPCA As strct_ReleaseInfo ' minimum requirements for modules to be decoded
        Friend RequirementsByConfigFile As strct_ReleaseInfo
        Friend Connected As strct_ReleaseInfo
        ''' <summary>
        ''' The descriptor keeps every field as text, while strct_ReleaseInfo keeps the numeric
        ''' form. Comparing the two needs an explicit conversion.
        ''' </summary>
        Friend MDS As strct_ModulDescriptor  'Module Descriptor read from eprom/moduleconfigfile
    End Structure

    Friend Structure strct_ModulDescriptor
        Friend s_wModuleClass As String     ' Module Class is one of M500,M1000,M1500,M2000,GPU
        Friend s_wModuleSubClass As String  'Module SubClass is a number and depends on Module Class like ;10,4, etc
        Friend s_ISerial As String
        Friend s_wVendorID As String
        Friend s_IProductID As String
        Friend s_wHWMajorRelease As String
        Friend s_wHWMinorRelease As String
        Friend sHWDate As String
        Friend s_wFWMajorRelease As String
        Friend s_wFWMinorRelease As String
        Friend sFWDate As String
        Friend s_wUSI As String
        Friend s_bDeviceMaxSpeed As String
        Friend s_wAttributes As String
        Friend s_IMaxPower As String
        Friend s_INmbsOfFSPs As String
        Friend sDescription As String            'description read from module eprom
    End Structure

    Friend Structure strct_ReleaseInfo
        ''' <summary>
        ''' dHWRelease and dFWRelease sit beside their integer major and minor parts, and nothing in
        ''' this structure keeps those pairs consistent.
        ''' </summary>
        Friend iPCAModuleTypeNumber As enum_PCAModuleTypeNumber
        Friend sPCADescriptionLong As String
        Friend sPCADescriptionShort As String
        Friend iModuleClass As Integer
        Friend iModuleSubClass As Integer
        Friend iHWMajorRelease As Integer
        Friend iHWMinorRelease As Integer
        Friend dHWRelease As Double
        Friend dtHWReleaseDate As Date
        Friend iFWMajorRelease As Integer
        Friend iFWMinorRelease As Integer
        Friend dFWRelease As Double
        Friend dtFWReleaseDate As Date

    End Structure

    Friend Structure strct_USIData
        Friend iUSINr As Integer
        Friend iModuleNr As Integer
        Friend iFSPNr As Integer
        Friend sData As String
    End Structure

    '=================================================================
    'The bit coding of the iAttributes is as follows:
    Friend Const bMIA_NoAttributes As Integer = 0
    ''' <summary>
    ''' Each value is a distinct power of two, so each flag uses one bit of iAttributes. No constant
    ''' is defined for bits 1 to 3, 7 or 11. bMIA_NoAttributes is 0, so an And with it is always 0;
    ''' test for no attributes by comparing iAttributes with 0 instead.
    ''' </summary>
    Friend Const bMIA_ModuleConnected As Integer = 1        'Bit 0
    Friend Const bMIA_ModuleDefinedByAutoConfigUsingMDS As Integer = 16        'Bit 4
    Friend Const bMIA_ModuleDefinedByUser As Integer = 32   'Bit5
    Friend Const bMIA_ModuleDefinedByConfigFile As Integer = 64   'Bit6
    Friend Const bMIA_PCADoesNotSupportConnectedModuleFW_FWTooOld As Integer = 256       'Bit 8
    Friend Const bMIA_PCASupportsConnectedModuleFW As Integer = 512          'Bit 9
    Friend Const bMIA_PCADoesNotSupportConnectedModuleFW_PCATooOld As Integer = 1024         'Bit 10
    Friend Const bMIA_ConnectedClassFitsWithDefined As Integer = 4096        'Bit 12
    Friend Const bMIA_ConnectedSUBClassFitsWithDefined As Integer = 8192         'bit 13
    Friend Const bMIA_ConnectedMinorHWFitWithDefined As Integer = 16384          'Bit 14
    Friend Const bMIA_ConnectedMajorHWFitsWithDefined As Integer = 32768         'bit 15
    Friend Const bMIA_ConnectedAndDefinedModuleDoMatch As Integer = 65536        'bit 16

    Friend Structure strct_USIModuleNbrModuleActive
        ''' <summary>
        ''' These members are declared Public, but code outside the assembly still cannot reach them
        ''' because the structure itself is Friend.
        ''' </summary>
        Public iUSINr As Integer
        Public iModuleNr As Integer
    End Structure

    Friend Structure strct_TemperaturControlPIController
        Friend dTCPICSetValue As Double
        Friend dTCPICReadBackSetValue As Double
        Friend dTCPICReadBackActValue As Double
        Friend dTCPICReadbackDifference As Double
        Friend dTCPICPPartOutValue As Double
        Friend dTCPICIPartOutValue As Double
        Friend dTCPICPIPartOutValue As Double
        ''' <summary>
        ''' Despite its d prefix, this field is a Boolean flag, not a Double.
        ''' </summary>
        Friend dTCPICControllerEnable As Boolean
    End Structure

    Friend Structure strct_WaterFlowMeasurement
        Friend dWMSetValue As Double
        Friend dWMActualValue As Double
    End Structure

    Friend Structure strct_Interlock
        Friend iInterlockType As Integer
        Friend sInterlockName As String
        Friend sInterlockTFTDisplayedName As String
        Friend bInterlockBitIsInUse As Boolean

        ''' <summary>
        ''' The set value is what the software wants, and the actual value is read back from the
        ''' jumper, so the two can differ.
        ''' </summary>
        Friend bInterlockArmedByHWJumperSetValue As Boolean
        Friend bInterlockArmedByHWJumperActualValue As Boolean   'read from hardware

        Friend bInterlockComparatorValuePositive As Boolean
        Friend dInterlockFilterRValue As Double
        Friend dInterlockFilterCValue As Double

        Friend dInterlockComparatorThresholdSetValue As Double
        Friend dInterlockComparatorMeasuredActualValue As Double
        Friend lInterlockComparatorFilterModuleID As Long

        Friend bInterlockConnectedToTripline1 As Boolean
        Friend bInterlockConnectedToTripline2 As Boolean
        Friend bInterlockConnectedToTripline3 As Boolean
        Friend bInterlockConnectedToTripline4 As Boolean

        ''' <summary>
        ''' Both flags read with inverted sense: True means the interlock is not pending or not
        ''' memorized, which matches what IInterlockNotPending and IInterlockNotMemorized return.
        ''' </summary>
        Friend bInterlockNotPending As Boolean          'When the bit coming back from hardware is false, it means that
        Friend bInterlockNotMemorized As Boolean        'When the bit coming back from hardware is false it means, that

        Friend bCapturePendingInterlock As Boolean
        Friend bCaptureMemorizedInterlock As Boolean
    End Structure

    Friend Structure strct_DataLoggerChannel
        ''' <summary>
        ''' A logger should record the channel only while this is True. The form string says which
        ''' form owns the channel, so other forms can see that it is taken.
        ''' </summary>
        Friend bDLChannelInUse As Boolean               'Channel must be in use, then will be recorded
        Friend sDLChannelInUseByThisForm As String      'Describes which form is controlling the channel.
        Friend dDLCurrentChannelValue As Double         'Real value
        Friend sDLCurrentChannelName As String
        Friend sDLChannelUnit As String
        ''' <summary>
        ''' This format string goes with dDLCurrentChannelValue when the value is shown or written.
        ''' </summary>
        Friend sDLChannelValueFormat As String
    End Structure

    Friend Structure strct_FSPDecodedData
        Friend iUSINr As Integer
        Friend iModuleNr As Integer
        Friend iFSPNr As Integer
        Friend Value As Integer
    End Structure

    Friend Structure strct_WriteDataIntoUSBDiagnosticLogFile
        ''' <summary>
        ''' One record of a USB exchange: the counters track send, write and timeout events, and the
        ''' strings keep the raw sent data, the received data and the status text for the log.
        ''' </summary>
        Friend dateDiagTimeDate As Date
        Friend iSendCounter As Integer
        Friend iWriteCounter As Integer
        Friend iTimeOutCounter As Integer
        Friend sSendingData As String
        Friend sReceivedDataToBeDecoded As String
        Friend sReceivedCompoundedUSBData As String
        Friend sStatus As String
    End Structure


    Friend Structure strct_ComparatorModule
        ''' <summary>
        ''' The positive and negative thresholds are held separately, so the comparator can have
        ''' different limits on each side.
        ''' </summary>
        Friend dPosAdjustedThresholdValue As Double
        Friend dNegAdjustedThresholdValue As Double
        Friend dDirectMeasuredValue As Double
        Friend dFilteredMeasuredValue As Double
        Friend bComparatorEnabled As Boolean
    End Structure

End Module

    ''' <summary>
    ''' Each of these interfaces has exactly one member, so a caller can cast any implementing
    ''' object to it and use that member without knowing the concrete class.
    ''' </summary>
    Friend Interface Iplst_AllInterlockTexts
        ReadOnly Property plst_AllInterlockTexts() As List(Of String)
    End Interface

    Friend Interface Iplst_AllCurrentlyPendingOrMemorizedInterlocks
        ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String)
    End Interface

    Friend Interface Ichk_AddConfigurationToParameters
        ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean
    End Interface

    Friend Interface IpsModuleName
        ReadOnly Property psModuleName() As String
    End Interface

    Friend Interface IInterlockNotMemorized
        ''' <summary>
        ''' iInterlockBit picks the interlock by its bit number. The result follows the same
        ''' inverted sense as bInterlockNotMemorized.
        ''' </summary>
        Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean
    End Interface
    Friend Interface IInterlockNotPending
        Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean
    End Interface

    Friend Interface ISendModuleConfiguration
        ''' <summary>
        ''' The flag tells the implementer whether to send the parameters on to flash storage as
        ''' well.
        ''' </summary>
        Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean)
    End Interface

    Friend Interface IMyTabPageWasSelected
        ''' <summary>
        ''' Implementers supply their own reaction for when their tab page becomes the selected one.
        ''' </summary>
        Sub MyTabPageWasSelected()
    End Interface

End Namespace
