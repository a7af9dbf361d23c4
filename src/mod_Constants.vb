Namespace Power_Config_Advanced
''' <summary>
''' Project wide constants: the colours the forms use to show states, the enumerations shared by
''' several forms and the table of module types that PCA knows (see mod_Constants_SetModulDefinition).
''' </summary>
Module mod_Constants

#Region "Project wide constants"
    ''' <summary>
    ''' USI number and module number 0: the MFU.
    ''' </summary>
    Friend Const LONG_ZERO As Long = 0

    ''' <summary>
    ''' Colours used by every form. A Color can't be a Const, so these are Shared ReadOnly fields.
    ''' </summary>
    Class ProjectWideConstants
        ''' <summary>Value out of its range, interlock pending, test failed</summary>
        Friend Shared ReadOnly cColorLightCoral As Color = Color.LightCoral
        ''' <summary>Value within its range, status bit set, test passed</summary>
        Friend Shared ReadOnly cColorLightGreen As Color = Color.LightGreen
        Friend Shared ReadOnly cColorLightYellow As Color = Color.LightYellow
        ''' <summary>Test case skipped, user has to act</summary>
        Friend Shared ReadOnly cColorLightStrongYellow As Color = Color.Yellow
        ''' <summary>Value that is not measured or not available</summary>
        Friend Shared ReadOnly cColorBackGray As Color = Color.LightGray
        ''' <summary>Control whose content the user changed and that is not sent yet</summary>
        Friend Shared ReadOnly cColorBackChanged As Color = Color.LightSalmon
        ''' <summary>Control whose content equals what has been sent or loaded</summary>
        Friend Shared ReadOnly cColorBackUnchanged As Color = Color.White

        ''' <summary>
        ''' Frame colour of a control in live view: green while its function is active, red while not.
        ''' </summary>
        Friend Enum eFrameColor
            cInactiveRed = 0
            cActiveGreen = 1
        End Enum
    End Class
#End Region

#Region "Enumerations"
    ''' <summary>
    ''' The bits of strct_ModuleInfo.iAttributes (see the bMIA_ constants in mod_Structs).
    ''' </summary>
    Friend Enum enum_eModuleAttributes
        NoAttributes = bMIA_NoAttributes
        ModulePhysicallyConnected = bMIA_ModuleConnected
        DefinedByAutoConfig = bMIA_ModuleDefinedByAutoConfigUsingMDS
        DefinedByUser = bMIA_ModuleDefinedByUser
        DefinedByConfigurationFile = bMIA_ModuleDefinedByConfigFile
        FWTooOld = bMIA_PCADoesNotSupportConnectedModuleFW_FWTooOld
        PCASupportsModuleFW = bMIA_PCASupportsConnectedModuleFW
        PCATooOld = bMIA_PCADoesNotSupportConnectedModuleFW_PCATooOld
        ModuleClassIsEqual = bMIA_ConnectedClassFitsWithDefined
        ModuleSubClassIsEqual = bMIA_ConnectedSUBClassFitsWithDefined
        ModuleMinorHWIsEqual = bMIA_ConnectedMinorHWFitWithDefined
        ModuleMajorHWIsEqual = bMIA_ConnectedMajorHWFitsWithDefined
        ModuleUpToDate = bMIA_ConnectedAndDefinedModuleDoMatch
    End Enum

    ''' <summary>
    ''' Attributes the module forms check before they refresh their live view: a module is active
    ''' when it is physically connected.
    ''' </summary>
    Friend Enum eModuleAttributes
        ModuleIsActive = bMIA_ModuleConnected
    End Enum

    ''' <summary>
    ''' Entry types of the MFU logbook (strct_LogBookData.iLB_EntryType), also the first index of
    ''' FriendGlobal_sLogBookEncoder.
    ''' </summary>
    Friend Enum enum_LogBookType
        cNormal = 0
        cError = 1
        cWarning = 2
        cInterlock = 3
    End Enum

    ''' <summary>
    ''' Bits of clsTestCase.iStatus (see clsAcceptanceTest.EvaluateStatusOfTestCases). 0 means not tested.
    ''' </summary>
    Friend Enum TestCaseStates
        cNotTested = 0
        cPassed = 1
        cSuccessful = 2
        cPostponed = 4
        cSkipped = 8
        cFailed = 16
        cPictureRequired = 32
        cPictureSelected = 64
    End Enum

    ''' <summary>
    ''' Bit positions in the status nibble of FSP017_DataStorageStatus (4th character of the reply).
    ''' </summary>
    Friend Enum enum_FSP017_DataStorageStatus
        WriteComplete = 0
        ReadComplete = 1
        TriggerCondDetected = 2
        maskWriteCompleted = WriteComplete
        maskReadCompleted = ReadComplete
        maskTriggerConditionDetected = TriggerCondDetected
    End Enum

    ''' <summary>
    ''' Bit positions of the fields in FSP018_DataStorageCfg (12 hex digits, 48 bits): the data source
    ''' multiplexer in bits 47..44, the number of pre-trigger values in bits 43..28 and the number of
    ''' skipped values in bits 27..12.
    ''' </summary>
    Friend Enum enum_FSP018_DataStorageCfg
        NumSkippedValues = 12
        PreTriggerVal = 28
        DS_Source = 44
    End Enum

    ''' <summary>
    ''' Bit positions in FSP001_ModuleStatus of the MFU: bit 21 set means the MFU is not in local mode,
    ''' the nibble starting at bit 16 holds the unit status (2 = unit off).
    ''' </summary>
    Friend Enum enum_FSP001_ModuleStatus
        GFChainOut = 16
        LockRequired = 21
    End Enum

    ''' <summary>
    ''' The module types PCA knows. The number is what .xpc7 files store as iPCAModuleTypeNumber and
    ''' the index into FriendGlobal_strctAvailableModulesDefinition. The values run from 0 without a gap
    ''' (frm_Setup walks them by index); a retired type keeps its number and gets "_Formerly_" in its name.
    ''' </summary>
    Friend Enum enum_PCAModuleTypeNumber
        cPCAModuleType_Disabled = 0
        cPCAModuleType_40xDIM_7_0 = 1
        cPCAModuleType_40xDIM_7_1 = 2
        cPCAModuleType_ACM_7_0 = 3
        cPCAModuleType_ADC24BitsClass1_7_0 = 4
        cPCAModuleType_ADC24BitsClass2_7_0 = 5
        cPCAModuleType_ADC24BitsClass2_7_1 = 6
        cPCAModuleType_ADCII_7_0 = 7
        cPCAModuleType_ADCII_7_1 = 8
        cPCAModuleType_ADIOM_7_0 = 9
        cPCAModuleType_ADIOMII_7_0 = 10
        cPCAModuleType_ADIOMII_7_1 = 11
        cPCAModuleType_ADIOMII_7_2 = 12
        cPCAModuleType_ADIOMIIPortB = 13
        cPCAModuleType_ADIOMIIPortC = 14
        cPCAModuleType_AIM_7_0 = 15
        cPCAModuleType_AIM_7_1 = 16
        cPCAModuleType_ChromaticitySextupole_7_0 = 17
        cPCAModuleType_DDS_7_0 = 18
        cPCAModuleType_FPGA_QuD_7_0 = 19
        cPCAModuleType_Gamma_t_Jump_7_0 = 20
        cPCAModuleType_GE_SIS100 = 21
        cPCAModuleType_HSDataChannel_7_0 = 22
        cPCAModuleType_ICM_PrimCtrl_7_0 = 23
        cPCAModuleType_ICM_SR_7_0 = 24
        cPCAModuleType_ICM_SR_7_1 = 25
        cPCAModuleType_ICM_SR_7_2 = 26
        cPCAModuleType_ICMIII_7_0 = 27
        cPCAModuleType_ICMIII_7_1 = 28
        cPCAModuleType_ICMIII_7_2 = 29
        cPCAModuleType_ICMIII_7_3 = 30
        cPCAModuleType_ICMIII_7_4 = 31
        cPCAModuleType_ICMIII_7_5 = 32
        cPCAModuleType_ICMIII_7_6 = 33
        cPCAModuleType_MFU_7_0 = 34
        cPCAModuleType_MFU_7_1 = 35
        cPCAModuleType_MFU_7_2 = 36
        cPCAModuleType_MFU_LWL_7_0 = 37
        cPCAModuleType_MFU_LWL_7_1 = 38
        cPCAModuleType_MFU_SE_7_0 = 39
        cPCAModuleType_MFU_SE_7_1 = 40
        cPCAModuleType_MFU_SE_7_2 = 41
        cPCAModuleType_MFU_SE_7_3 = 42
        cPCAModuleType_MFU_SE_7_4 = 43
        cPCAModuleType_MFU_SE_7_5 = 44
        cPCAModuleType_MFU_SE_7_6 = 45
        cPCAModuleType_SMM_7_0 = 46
        cPCAModuleType_NC_TestFacility_7_1 = 47
        cPCAModuleType_PSMIIPortA_7_0 = 48
        cPCAModuleType_PSMIIPortA_7_1 = 49
        cPCAModuleType_PSMIIPortA_7_2 = 50
        cPCAModuleType_PSMIIPortB = 51
        cPCAModuleType_ResonanceSextupole_7_1 = 52
        cPCAModuleType_SCMIIPortA = 53
        cPCAModuleType_SCMIIPortB = 54
        cPCAModuleType_SCMIIIPortA_7_0 = 55
        cPCAModuleType_SCMIIIPortA_7_1 = 56
        cPCAModuleType_SCMIIIPortA_7_2 = 57
        cPCAModuleType_SCMIIIPortA_7_3 = 58
        cPCAModuleType_SCMIIIPortB = 59
        cPCAModuleType_SER_7_0 = 60
        cPCAModuleType_InjSepta_7_0 = 61
        cPCAModuleType_InjSepta_7_1 = 62
        cPCAModuleType_TFT_7_0 = 63
        cPCAModuleType_TFT_7_1 = 64
        cPCAModuleType_TS1MU1PortA_7_0 = 65
        cPCAModuleType_TS1MU1PortA_7_1 = 66
        cPCAModuleType_TS1MU1PortA_7_2 = 67
        cPCAModuleType_TS1MU1PortB = 68
        cPCAModuleType_WICM_7_0 = 69
        cPCAModuleType_WMEPSU = 70
        cPCAModuleType_ZFCPortA_7_0 = 71
        cPCAModuleType_ZFCPortA_7_1 = 72
        cPCAModuleType_ZFCPortA_7_2 = 73
        cPCAModuleType_ZFCPortA_7_3 = 74
        cPCAModuleType_ZFCPortB = 75
    End Enum
#End Region

#Region "Module definitions"
    ''' <summary>
    ''' Fills FriendGlobal_strctAvailableModulesDefinition: one entry per enum_PCAModuleTypeNumber
    ''' with the descriptions PCA shows and the module class, sub class, hardware and firmware
    ''' release a connected module must report (its MDS) to be taken for this type.
    ''' Called once by frm_Main when it loads.
    ''' </summary>
    ''' <remarks>
    ''' Class 0 is the MFU (the module at USI 0, module 0), sub class 1 an MFU with the USI gap (LWL).
    ''' Class -1 is "Disabled". All types need at least firmware 7.0; the minor firmware release is
    ''' the last number of the type name (e.g. MFU_SE_7_4 = 7.4). All types need hardware release 1.0 (major 1,
    ''' any minor); a hardware release of 0 would read as "PCA doesn't support the module".
    ''' </remarks>
    Friend Sub mod_Constants_SetModulDefinition()
        ReDim FriendGlobal_strctAvailableModulesDefinition(System.Enum.GetValues(GetType(enum_PCAModuleTypeNumber)).Length - 1)

        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_Disabled, "Disabled", "", -1, -1, 0, 0, 0, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_40xDIM_7_0, "40xDIM 7.0", "40xDIM", 1, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_40xDIM_7_1, "40xDIM 7.1", "40xDIM", 1, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ACM_7_0, "ACM 7.0", "ACM", 2, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass1_7_0, "ADC24 Class1 7.0", "ADC24 Class1", 3, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass2_7_0, "ADC24 Class2 7.0", "ADC24 Class2", 4, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass2_7_1, "ADC24 Class2 7.1", "ADC24 Class2", 4, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_0, "18BitADCII 7.0", "18BitADCII", 5, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADCII_7_1, "18BitADCII 7.1", "18BitADCII", 5, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADIOM_7_0, "ADIOM 7.0", "ADIOM", 6, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADIOMII_7_0, "ADIOM II 7.0", "ADIOM II", 7, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADIOMII_7_1, "ADIOM II 7.1", "ADIOM II", 7, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADIOMII_7_2, "ADIOM II 7.2", "ADIOM II", 7, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADIOMIIPortB, "ADIOM II Port B", "ADIOM II Port B", 8, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ADIOMIIPortC, "ADIOM II Port C", "ADIOM II Port C", 9, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_AIM_7_0, "AIM 7.0", "AIM", 10, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_AIM_7_1, "AIM 7.1", "AIM", 10, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ChromaticitySextupole_7_0, "Chromaticity Sextupole 7.0", "Chromaticity Sextupole", 11, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_DDS_7_0, "DDS 7.0", "DDS", 12, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_FPGA_QuD_7_0, "FPGA QuD 7.0", "FPGA QuD", 13, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_Gamma_t_Jump_7_0, "Gamma t Jump 7.0", "Gamma t Jump", 14, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_GE_SIS100, "GE SIS100", "GE SIS100", 15, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_HSDataChannel_7_0, "HS Data Channel 7.0", "HS Data Channel", 16, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_PrimCtrl_7_0, "ICM PrimCtrl 7.0", "ICM PrimCtrl", 17, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_0, "ICM SR 7.0", "ICM SR", 18, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_1, "ICM SR 7.1", "ICM SR", 18, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICM_SR_7_2, "ICM SR 7.2", "ICM SR", 18, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_0, "ICM III 7.0", "ICM III", 19, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_1, "ICM III 7.1", "ICM III", 19, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_2, "ICM III 7.2", "ICM III", 19, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_3, "ICM III 7.3", "ICM III", 19, 0, 1, 0, 7, 3)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_4, "ICM III 7.4", "ICM III", 19, 0, 1, 0, 7, 4)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_5, "ICM III 7.5", "ICM III", 19, 0, 1, 0, 7, 5)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ICMIII_7_6, "ICM III 7.6", "ICM III", 19, 0, 1, 0, 7, 6)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_0, "MFU 7.0", "MFU", 0, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_1, "MFU 7.1", "MFU", 0, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2, "MFU 7.2", "MFU", 0, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_LWL_7_0, "MFU LWL 7.0", "MFU LWL", 0, 1, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_LWL_7_1, "MFU LWL 7.1", "MFU LWL", 0, 1, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_0, "MFU SE 7.0", "MFU SE", 0, 2, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_1, "MFU SE 7.1", "MFU SE", 0, 2, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_2, "MFU SE 7.2", "MFU SE", 0, 2, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_3, "MFU SE 7.3", "MFU SE", 0, 2, 1, 0, 7, 3)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_4, "MFU SE 7.4", "MFU SE", 0, 2, 1, 0, 7, 4)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_5, "MFU SE 7.5", "MFU SE", 0, 2, 1, 0, 7, 5)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_6, "MFU SE 7.6", "MFU SE", 0, 2, 1, 0, 7, 6)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SMM_7_0, "SMM 7.0", "SMM", 20, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, "NC Test Facility 7.1", "NC Test Facility", 21, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_0, "PSM II Port A 7.0", "PSM II Port A", 22, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_1, "PSM II Port A 7.1", "PSM II Port A", 22, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_2, "PSM II Port A 7.2", "PSM II Port A", 22, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortB, "PSM II Port B", "PSM II Port B", 23, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ResonanceSextupole_7_1, "Resonance Sextupole 7.1", "Resonance Sextupole", 24, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIPortA, "SCM II Port A", "SCM II Port A", 25, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIPortB, "SCM II Port B", "SCM II Port B", 26, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_0, "SCM III Port A 7.0", "SCM III Port A", 27, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_1, "SCM III Port A 7.1", "SCM III Port A", 27, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_2, "SCM III Port A 7.2", "SCM III Port A", 27, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_3, "SCM III Port A 7.3", "SCM III Port A", 27, 0, 1, 0, 7, 3)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortB, "SCM III Port B", "SCM III Port B", 28, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_SER_7_0, "SER 7.0", "SER", 29, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_0, "InjSepta 7.0", "InjSepta", 30, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_1, "InjSepta 7.1", "InjSepta", 30, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_TFT_7_0, "TFT 7.0", "TFT", 31, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_TFT_7_1, "TFT 7.1", "TFT", 31, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_0, "TS1MU1 Port A 7.0", "TS1MU1 Port A", 32, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_1, "TS1MU1 Port A 7.1", "TS1MU1 Port A", 32, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_2, "TS1MU1 Port A 7.2", "TS1MU1 Port A", 32, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortB, "TS1MU1 Port B", "TS1MU1 Port B", 33, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_WICM_7_0, "WICM 7.0", "WICM", 34, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_WMEPSU, "WMEPSU", "WMEPSU", 35, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_0, "ZFC Port A 7.0", "ZFC Port A", 36, 0, 1, 0, 7, 0)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_1, "ZFC Port A 7.1", "ZFC Port A", 36, 0, 1, 0, 7, 1)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_2, "ZFC Port A 7.2", "ZFC Port A", 36, 0, 1, 0, 7, 2)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortA_7_3, "ZFC Port A 7.3", "ZFC Port A", 36, 0, 1, 0, 7, 3)
        mod_Constants_SetOneModulDefinition(enum_PCAModuleTypeNumber.cPCAModuleType_ZFCPortB, "ZFC Port B", "ZFC Port B", 37, 0, 1, 0, 7, 0)
    End Sub

    ''' <summary>
    ''' Writes one entry of FriendGlobal_strctAvailableModulesDefinition.
    ''' </summary>
    Private Sub mod_Constants_SetOneModulDefinition(ByVal eType As enum_PCAModuleTypeNumber,
                                                    ByVal sDescriptionLong As String,
                                                    ByVal sDescriptionShort As String,
                                                    ByVal iModuleClass As Integer,
                                                    ByVal iModuleSubClass As Integer,
                                                    ByVal iHWMajorRelease As Integer,
                                                    ByVal iHWMinorRelease As Integer,
                                                    ByVal iFWMajorRelease As Integer,
                                                    ByVal iFWMinorRelease As Integer)
        With FriendGlobal_strctAvailableModulesDefinition(eType)
            .iPCAModuleTypeNumber = eType
            .sPCADescriptionLong = sDescriptionLong
            .sPCADescriptionShort = sDescriptionShort
            .iModuleClass = iModuleClass
            .iModuleSubClass = iModuleSubClass
            .iHWMajorRelease = iHWMajorRelease
            .iHWMinorRelease = iHWMinorRelease
            ' Built the same way as Connected.dHWRelease/dFWRelease in mod_Functions_ConvertMDSStringsAndFillModuleInfoConnected,
            ' so that both compare equal.
            .dHWRelease = mod_Convert_StringToDouble(iHWMajorRelease.ToString & "." & iHWMinorRelease.ToString)
            .iFWMajorRelease = iFWMajorRelease
            .iFWMinorRelease = iFWMinorRelease
            .dFWRelease = mod_Convert_StringToDouble(iFWMajorRelease.ToString & "." & iFWMinorRelease.ToString)
        End With
    End Sub
#End Region

End Module
End Namespace
