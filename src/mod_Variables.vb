' Keeps the application's shared state as module-level fields and shared class members, so any
' code in the namespace reads and writes one copy without passing objects around.
' ProjectWideVariables holds busy flags, status counters, file paths and received device values,
' and defines the structures that the module-level data logger array and the SPI channel list use.
' clsAcceptanceTest gathers acceptance test header data, an XTID data record and a list of
' clsTestCase objects, each owning one clsTestCaseDetails. Its clear methods reset these groups,
' and EvaluateStatusOfTestCases rebuilds the per-status counts from the status bits of the stored
' test cases.
Namespace Power_Config_Advanced
Module mod_Variables

    Friend FriendGlobal_iComparatorModuleSelectedValue As Integer

    ''' <summary>
    ''' Every member is Shared, so state is reached through the class name and one value exists for
    ''' the whole application.
    ''' </summary>
    Class ProjectWideVariables

        Friend Shared Property bGeneratingPARATextFile As Boolean = False

        Friend Shared Property sPowerConverterDeviceName As String

        Friend Shared Property sPowerConverterLoadName As String

        ''' <summary>
        ''' Value type, so entries read from a list or array are copies. Changing a stored entry
        ''' means writing a whole new structure back to that position.
        ''' </summary>
        Friend Structure strct_SPIExtensionModuleIsInLoadSwitchMode
            Public iUSINr As Integer
            Public iModuleNr As Integer
            Public iSPIChNr As Integer

            Friend Sub New(ByVal iconstructorUSINr As Integer, _
                           ByVal iconstructorModuleNr As Integer, _
                           ByVal iconstructorSPIChNr As Integer)
                iUSINr = iconstructorUSINr
                iModuleNr = iconstructorModuleNr
                iSPIChNr = iconstructorSPIChNr
            End Sub

        End Structure

        ''' <summary>
        ''' Created empty at type initialization. Because the element type is a structure, fields of
        ''' an element can't be assigned through the list indexer; replace the element instead.
        ''' </summary>
        Friend Shared Property lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode As New List(Of strct_SPIExtensionModuleIsInLoadSwitchMode)

        Friend Shared Property iSendingCommmandToMFU As Integer = 0

        Friend Shared Property iReadingInterlocksFSP004 As Integer = 0

        ''' <summary>
        ''' Array elements of this structure that were never built with the constructor keep default
        ''' fields: False, 0, and Nothing rather than String.Empty for the four strings.
        ''' </summary>
        Friend Structure strct_DataLoggerChannel
            Public bDLChannelInUse As Boolean
            Public sDLChannelInUseByThisForm As String
            Public dDLCurrentChannelValue As Double
            Public sDLCurrentChannelName As String
            Public sDLChannelUnit As String
            Public sDLChannelValueFormat As String

            Friend Sub New(ByVal bconstructorDLChannelInUse As Boolean, _
                           ByVal sconstructorDLChannelInUseByThisForm As String, _
                           ByVal dconstructorDLCurrentChannelValue As Double, _
                           ByVal sconstructorDLCurrentChannelName As String, _
                           ByVal sconstructorDLChannelUnit As String, _
                           ByVal sconstructorDLChannelValueFormat As String)
                bDLChannelInUse = bconstructorDLChannelInUse
                sDLChannelInUseByThisForm = sconstructorDLChannelInUseByThisForm
                dDLCurrentChannelValue = dconstructorDLCurrentChannelValue
                sDLCurrentChannelName = sconstructorDLCurrentChannelName
                sDLChannelUnit = sconstructorDLChannelUnit
                sDLChannelValueFormat = sconstructorDLChannelValueFormat
            End Sub
        End Structure

        ''' <summary>
        ''' All path properties below start as String.Empty, so an empty value means no path has
        ''' been stored since startup.
        ''' </summary>
        Friend Shared Property sxxxFile_RootPath As String = String.Empty
        Friend Shared Property sXPC7File_PathAndName As String = String.Empty
        Friend Shared Property sXREPFile_PathAndName As String = String.Empty
        Friend Shared Property sXTIDFile_PathAndName As String = String.Empty
        Friend Shared Property sXTSTFile_PathAndName As String = String.Empty
        Friend Shared Property sXUDTFile_PathAndName As String = String.Empty
        Friend Shared Property sXGPBFile_PathAndName As String = String.Empty

        Friend Shared Property sUSBDiagnosticLogFile_PathAndName As String = String.Empty

        Friend Shared Property sRecentItemsFile_PathAndName As String = String.Empty

        Friend Shared Property sDataLoggerLogFile_PathAndName As String = String.Empty

        Friend Shared Property sMFULogBookFile_PathAndName As String = String.Empty

        Friend Shared Property sDataStorageValuesFile_Path As String = String.Empty

        Friend Shared Property sMeasuredADCValuesFile_Path As String = String.Empty

        Friend Shared Property sInterlockListFile_Path As String = String.Empty

        Friend Shared Property sParameterFiles_Path As String = String.Empty

        Friend Shared Property sDecryptedXREPFiles_Path As String = String.Empty
        Friend Shared Property sModuleTest_Path As String = String.Empty
        Friend Shared Property sPowerConverterTest_Path As String = String.Empty

        Friend Shared Property sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit As String = String.Empty
        Friend Shared Property sDownloadedXPC7File_Path As String = String.Empty
        Friend Shared Property sFieldCalibrationFile_Path As String = String.Empty
        Friend Shared Property sInfoFile_Path As String = String.Empty

        Friend Shared Property sExtRAMDataFile_Path As String = String.Empty

        Friend Shared Property bDoNotSetAsterisk As Boolean = False

        Friend Shared Property bCurrentlyLoadingFile As Boolean = False

        Friend Shared Property bFT_DeviceOpen As Boolean = False

        Friend Shared Property bCurrentlyWritingParametersIntoUSBSendBuffer As Boolean = False

        Friend Shared Property bDataLoggerCapturesData As Boolean = False

        Friend Shared Property iStatusFlags_ScanningUSIs As Integer = 0

        Friend Shared Property iStatusFlags_ReadingMDS As Integer = 0

        Friend Shared Property iStatusFlags_FWUpdate As Integer = 0

        Friend Shared Property bfrm_ProgessbarTypeSendDataToMFUIsOpen As Boolean = False


        ''' <summary>
        ''' Held as an Integer rather than a Boolean and starts at 0.
        ''' </summary>
        Friend Shared Property iUnsavedChanges As Integer = 0

        Friend Shared Property bReadButtonVisible As Boolean = False

        ''' <summary>
        ''' Has no initializer, so it starts as False like any Boolean default.
        ''' </summary>
        Friend Shared Property bMFU_Remote_nLocal_Control As Boolean

        Friend Shared Property bReadDataForDiagnosticPurposesOnly As Boolean = False

        Friend Shared Property bApplicationIsTerminated As Boolean = False

        ''' <summary>
        ''' Both start cleared. A stored status of 0 can't be told apart from the initial value by
        ''' the number alone, only by the Boolean beside it.
        ''' </summary>
        Friend Shared Property ulFSP242_CPUStatus_Received As UInt64 = 0
        Friend Shared Property bFSP242_CPUStatus_Received As Boolean = False

        Friend Shared Property bFSP242_CPUStatus_MFU_CannotTransferAnyDataRightNow As Boolean = False
        Friend Shared Property bFSP242_CPUStatus_PSU_IsOn As Boolean = False

        ''' <summary>
        ''' The version exists twice, as text and as a Double, and both need updating together for
        ''' them to agree; they start as empty and 0.
        ''' </summary>
        Friend Shared Property sNiosII_SW_Version As String = String.Empty
        Friend Shared Property dNiosII_SW_Version As Double = 0
        Friend Shared Property bFSP250_NiosII_SW_Version_Received As Boolean = False

        Friend Shared Property bMFUFSP251IsAvailable As Boolean = False

        ''' <summary>
        ''' Kept as text with a default of "1", so any arithmetic use needs a conversion first.
        ''' </summary>
        Friend Shared Property sCorrectionFactor_A As String = "1"
        Friend Shared Property sCorrectionFactor_B As String = "1"

    End Class
    ''' <summary>
    ''' This class holds all variables that are needed during an acceptance test.
    ''' </summary>
    Public Class clsTestCaseDetails

        ''' <summary>
        ''' None of the fields below has an initializer, so each is Nothing until ClearAllMember
        ''' runs or a value is assigned.
        ''' </summary>
        Friend sGroup As String


        Friend sTitle As String


        Friend sDescription As String

        Friend sRequirement As String


        Friend sMode As String


        Friend sUSINr As String


        Friend sModuleNr As String


        Friend sInterlockbit As String


        Friend sExpectedValue As String


        Friend sMeasuredValue As String


        Friend sMeasuredValueUnit As String


        Friend sTolerance As String


        Friend sComments As String

        Friend sPictureFileNameAndPath As String

        ''' <summary>
        ''' Clears all testcase details.
        ''' </summary>
        Friend Sub ClearAllMember()
            ' After this method every field holds String.Empty, so callers can concatenate or
            ' compare them without checking for Nothing.
            sGroup = String.Empty
            sTitle = String.Empty
            sDescription = String.Empty
            sRequirement = String.Empty
            sMode = String.Empty
            sUSINr = String.Empty
            sModuleNr = String.Empty
            sInterlockbit = String.Empty
            sExpectedValue = String.Empty
            sMeasuredValue = String.Empty
            sMeasuredValueUnit = String.Empty
            sTolerance = String.Empty
            sComments = String.Empty
            sPictureFileNameAndPath = String.Empty
        End Sub

    End Class

    ''' <summary>
    ''' This class holds all variables that are needed during an acceptance test.
    ''' </summary>
    Public Class clsTestCase
        ''' <summary>
        ''' Holds bit flags from TestCaseStates. 0 means no flag is set, which
        ''' EvaluateStatusOfTestCases counts as not tested.
        ''' </summary>
        Friend iStatus As Integer
        Friend sExecutionDate As String
        Friend sExecutionTime As String
        Friend Property TestCaseDetails As clsTestCaseDetails

        Sub New()
            ' Creating the details here means ClearAllMember can call through TestCaseDetails
            ' without a Nothing check. This only holds while no code assigns Nothing to the
            ' property.
            TestCaseDetails = New clsTestCaseDetails
        End Sub
        ''' <summary>
        ''' Clears all test cases details.
        ''' </summary>
        Friend Sub ClearAllMember()
            iStatus = 0
            sExecutionDate = String.Empty
            sExecutionTime = String.Empty
            ' Resets the existing details object in place instead of replacing it, so other
            ' references to it see the cleared values.
            TestCaseDetails.ClearAllMember()
        End Sub

    End Class

    ''' <summary>
    ''' This class holds all variables that are needed during an acceptance test.
    ''' </summary>
    Public Class clsXTIDFileData
        ''' <summary>
        ''' All fields start as Nothing. clsAcceptanceTest clears them to String.Empty through its
        ''' shared XTIDFileData instance.
        ''' </summary>
        Friend sResponsiblePerson As String
        Friend sCompany As String

        Friend sLocation As String


        Friend sStreet As String

        Friend sZIPCode As String


        Friend sCity As String

        Friend sFGNumber As String

        Friend sInstruments As String

    End Class
    Friend Class clsAcceptanceTest

        Friend Shared sProcedure As String

        ''' <summary>
        ''' Starts as "test" but becomes String.Empty after ClearAllMember, so the initial text is
        ''' only seen before the first clear.
        ''' </summary>
        Friend Shared sCustomerRepresentatives As String = "test"

        Friend Shared sManufacturerRepresentatives As String

        ''' <summary>
        ''' One instance is created at type initialization. The clear methods overwrite its fields
        ''' rather than creating a new object, so the reference stays the same.
        ''' </summary>
        Public Shared Property XTIDFileData As New clsXTIDFileData

        Friend Shared sModuleUnderTest As String

        Friend Shared sModuleSerialNumber As String

        Friend Shared sDateTime As String

        Friend Shared sLoadName As String

        Friend Shared sLoadInductance As String

        Friend Shared sLoadResistance As String
        Friend Shared sTestDirectoryPathAndName As String

        Friend Shared sTestCasesFile As String

        Friend Shared sPSPCode As String

        Friend Shared sCID As String
        Friend Shared iCurrentTestCase As Integer

        Friend Shared iNumberOfNOTTestedTestCases As Integer
        Friend Shared iNumberOfPassedTestCases As Integer
        Friend Shared iNumberOfSuccessfulTestCases As Integer
        Friend Shared iNumberOfSkippedTestCases As Integer
        Friend Shared iNumberOfPostponedTestCases As Integer
        Friend Shared iNumberOfFailedTestCases As Integer

        Public Shared Property lstTestCases As New List(Of clsTestCase)

        ''' <summary>
        ''' Resets everything that ClearAllXTIDMember and ClearAllXTSTMember reset, plus the header
        ''' strings, the current test case index and all six status counters.
        ''' </summary>
        Friend Shared Sub ClearAllMember()
            sProcedure = String.Empty
            sCustomerRepresentatives = String.Empty
            sManufacturerRepresentatives = String.Empty
            XTIDFileData.sResponsiblePerson = String.Empty
            sModuleUnderTest = String.Empty
            sModuleSerialNumber = String.Empty
            XTIDFileData.sFGNumber = String.Empty
            XTIDFileData.sCompany = String.Empty
            XTIDFileData.sLocation = String.Empty
            XTIDFileData.sStreet = String.Empty
            XTIDFileData.sZIPCode = String.Empty
            XTIDFileData.sCity = String.Empty
            sDateTime = String.Empty
            sLoadName = String.Empty
            sLoadInductance = String.Empty
            sLoadResistance = String.Empty

            sTestDirectoryPathAndName = String.Empty

            sTestCasesFile = String.Empty

            sPSPCode = String.Empty

            sCID = String.Empty
            XTIDFileData.sInstruments = String.Empty
            iCurrentTestCase = 0
            iNumberOfNOTTestedTestCases = 0
            iNumberOfPassedTestCases = 0
            iNumberOfSuccessfulTestCases = 0
            iNumberOfSkippedTestCases = 0
            iNumberOfPostponedTestCases = 0
            iNumberOfFailedTestCases = 0
            ' Removes the test case references from the list; the list object itself is kept.
            lstTestCases.Clear()
        End Sub

        ''' <summary>
        ''' Touches only the XTIDFileData fields, and leaves the test cases and counters as they
        ''' are.
        ''' </summary>
        Friend Shared Sub ClearAllXTIDMember()
            XTIDFileData.sResponsiblePerson = String.Empty
            XTIDFileData.sCompany = String.Empty
            XTIDFileData.sLocation = String.Empty
            XTIDFileData.sStreet = String.Empty
            XTIDFileData.sZIPCode = String.Empty
            XTIDFileData.sCity = String.Empty
            XTIDFileData.sFGNumber = String.Empty
            XTIDFileData.sInstruments = String.Empty
        End Sub

        ''' <summary>
        ''' Leaves the status counters unchanged, so they keep describing the removed cases until
        ''' EvaluateStatusOfTestCases or ClearAllMember runs again.
        ''' </summary>
        Friend Shared Sub ClearAllXTSTMember()
            sProcedure = String.Empty

            sTestCasesFile = String.Empty

            lstTestCases.Clear()
        End Sub

        ''' <summary>
        ''' Recomputes all six counters from scratch on every call, so an empty list leaves them all
        ''' at 0.
        ''' </summary>
        Friend Shared Sub EvaluateStatusOfTestCases()
            iNumberOfNOTTestedTestCases = 0
            iNumberOfPassedTestCases = 0
            iNumberOfSuccessfulTestCases = 0
            iNumberOfSkippedTestCases = 0
            iNumberOfPostponedTestCases = 0
            iNumberOfFailedTestCases = 0

            ' Each flag is tested on its own, so one case can add to several counters and their
            ' sum can exceed the number of cases. Example: statuses 0, cFailed and (cPassed Or
            ' cSuccessful) give not tested 1, failed 1, passed 1 and successful 1. A nonzero
            ' status with none of the five flags set is counted nowhere.
            For i As Integer = 0 To lstTestCases.Count - 1
                If lstTestCases(i).iStatus = 0 Then
                    iNumberOfNOTTestedTestCases += 1
                End If
                If (lstTestCases(i).iStatus And TestCaseStates.cPassed) <> 0 Then
                    iNumberOfPassedTestCases += 1
                End If
                If (lstTestCases(i).iStatus And TestCaseStates.cSuccessful) <> 0 Then
                    iNumberOfSuccessfulTestCases += 1
                End If
                If (lstTestCases(i).iStatus And TestCaseStates.cPostponed) <> 0 Then
                    iNumberOfPostponedTestCases += 1
                End If
                If (lstTestCases(i).iStatus And TestCaseStates.cSkipped) <> 0 Then
                    iNumberOfSkippedTestCases += 1
                End If
                If (lstTestCases(i).iStatus And TestCaseStates.cFailed) <> 0 Then
                    iNumberOfFailedTestCases += 1
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Nothing until an array is assigned.
    ''' </summary>
    Friend FriendGlobal_strctAvailableModulesDefinition As strct_ReleaseInfo()

    Friend FriendGlobal_iFSP237_SW_HighSpeedStream_IsCurrentlyAccessingThisUSI As Integer

    Friend FriendGlobal_sGenerateAutomaticConfigurationErrorMsg As String = String.Empty

    Friend FriendGlobal_bMFUFlashProgrammingActive As Boolean

    Friend FriendGlobal_lBuildChecksumOverAllWRParameterData As Long

    Friend FriendGlobal_bBuildChecksum As Boolean

    Friend FriendGlobal_bMFURemoteControlViaPCAActive As Boolean

    Friend FriendGlobal_iUSBSendingBufferFilledInPercent As Integer

    Friend FriendGlobal_dSystemActualValueA As Double

    Friend FriendGlobal_dSystemActualValueB As Double

    Friend FriendGlobal_lMFUExtMemoryDataReadCounter As Long

    ''' <summary>
    ''' Nothing until an array is assigned, so code that indexes it must run after that assignment.
    ''' </summary>
    Friend FriendGlobal_dMFUExtMemoryDataReadArray As Double()

    ''' <summary>
    ''' The write-in and read-out indices both start at 0.
    ''' </summary>
    Friend FriendGlobal_iUSBSendingBufferWriteInIndex As Integer

    Friend FriendGlobal_iUSBSendingBufferReadOutIndex As Integer

    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 21 channels, 0 to 20, all with default
    ''' field values.
    ''' </summary>
    Friend FriendGlobal_strctDataLogger(20) As strct_DataLoggerChannel

    ''' <summary>
    ''' Upper bound 8 gives 9 entries, indices 0 to 8. The matching string array below starts with
    ''' Nothing in every slot.
    ''' </summary>
    Friend FriendGlobal_dGPIBValue(8) As Double

    Friend FriendGlobal_sGPIBDeviceType(8) As String

    Friend FriendGlobal_bMFUIsSuitableForTheConfiguration As Boolean = False

    Friend FriendGlobal_DragAndDrop As Boolean = False

    Friend FriendGlobal_bModuleDefinitionOverMDS As Boolean = True

    Friend FriendGlobal_bProgrammInterlockTextsAutomaticallyTogetherWithParameters As Boolean = True

    Friend FriendGlobal_bAutoSaveConfigurationFile As Boolean = False

    ''' <summary>
    ''' Default interval of 60 seconds. It is used together with the auto-save flag above, which
    ''' starts as False.
    ''' </summary>
    Friend FriendGlobal_iAutoSaveTimeInSeconds As Integer = 60

    ''' <summary>
    ''' Bounds 11 and 8 give a 12 by 9 grid of 108 structures, all with default values until filled.
    ''' </summary>
    Friend FriendGlobal_strctModuleInfo(11, 8) As strct_ModuleInfo

    ''' <summary>
    ''' Upper bound 11 gives 12 entries, matching the first dimension of the module info grid.
    ''' </summary>
    Friend FriendGlobal_strctMFU_FSP237_SW_HighSpeedStream(11) As strct_FSP237_SW_HighSpeedStream

    Friend FriendGlobal_sApplicationPath As String = String.Empty

    Friend FriendGlobal_bReallyCloseTheFormDontMinimizeIt As Boolean = False

    Friend FriendGlobal_QR_Label2Print As System.Drawing.Image

    ''' <summary>
    ''' The first dimension is sized from the number of enum_LogBookType members when the module
    ''' initializes; for example, 3 members give upper bound 2 and so 3 rows. Each row has 257
    ''' strings, indices 0 to 256, all Nothing at the start.
    ''' </summary>
    Friend FriendGlobal_sLogBookEncoder(System.Enum.GetValues(GetType(enum_LogBookType)).Length - 1, 256) As String

    Friend FriendGlobal_ParentFormName As String = String.Empty
    Friend FriendGlobal_ACU_ModuleTest As Boolean = False
End Module
End Namespace
