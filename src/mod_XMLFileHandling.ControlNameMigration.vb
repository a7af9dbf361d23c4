Imports System.Xml
Imports System.Xml.XPath


REM Namespace for XML Konfiguration der Konfigurationsdatei

Namespace Power_Config_Advanced
Partial Module mod_XMLFileHandling


#Region "Module Migration Handling"
    Rem =====================================================================================================================
    Rem ========= XML Konfiguration CONFIGURATION Handling, Verzeichnisstruktur, Sonderzeichen etc. =========
    Rem =====================================================================================================================


    Rem =====================================================================================================================
    Rem ========= Migrates control and option element names from older versions to new syntax =========
    Rem =====================================================================================================================


#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Maps one saved control or option name from an older configuration file to the name the
    ''' current controls use. When nothing matches, it returns the input unchanged. The common
    ''' If/ElseIf chain runs first, and its first match wins for every module type. Only a name that
    ''' falls through the whole chain reaches the module-type checks in the Else branch. A Nothing
    ''' argument matches none of the first four equality tests, because VB treats Nothing as an
    ''' empty string there. It then throws a NullReferenceException at the first Contains call, so
    ''' callers must pass a string.
    ''' </summary>
    Private Function mod_XMLHandling_MigrateControlAndOrElementNames(ByVal sOldControlName As String, ByVal iDefinedModuleType As Integer) As String
        ' Two branches in this chain use Contains instead of equality, so they match anywhere in
        ' the name. Any name holding "chk_ADCCalibrationRefreshGaugeableValues" becomes
        ' "chk_ADCCalibrationLiveView". Any name holding "SPI_IO_ExtensionModule_tabpg_SPIHubCH"
        ' keeps its text, with every "ExtensionModule" replaced by "Extension_Module_00_00".
        ' Example: "SPI_IO_ExtensionModule_tabpg_SPIHubCH1_00_00" becomes
        ' "SPI_IO_Extension_Module_00_00_tabpg_SPIHubCH1_00_00". Both come before the exact
        ' matches, so an exact branch further down for a name containing either substring is never
        ' reached.
        If sOldControlName = "iSWMajorRelease" Then
            ' Equality tests use the VB = operator, so whether case matters follows the Option
            ' Compare setting. The two Contains tests below always compare case-sensitively.
            Return "iFWMajorRelease"

        ElseIf sOldControlName = "iSWMinorRelease" Then
            ' The two release counters are renamed by swapping "SW" for "FW" and keeping the rest
            ' of the name. Each call sees one name, so a file holding both counters needs one call
            ' per element. Neither branch looks at the other name, so the order of those calls
            ' does not change either result.
            Return "iFWMinorRelease"

        ElseIf sOldControlName = "File_Date" Then
            ' Only the underscore is dropped. This test sits in the common chain, so it applies to
            ' whatever module type is passed. Calling again with "FileDate" returns it unchanged,
            ' because neither the chain nor any module-type block lists that name.
            Return "FileDate"

        ElseIf sOldControlName = "File_Time" Then
            ' The same rule as for the date element applies: the underscore is removed and the
            ' case is kept. "FileTime" falls through every test and comes back as it is on a
            ' second pass.
            Return "FileTime"

        ElseIf sOldControlName.Contains("chk_ADCCalibrationRefreshGaugeableValues") Then
            Rem Neu fuer alle Module
            Return "chk_ADCCalibrationLiveView"


        ElseIf (sOldControlName.Contains("SPI_IO_ExtensionModule_tabpg_SPIHubCH")) Then    '   SPI_IO_ExtensionModule_tabpg_SPIHubCH1_00_00
            Rem In den meisten Modulen nur bis 2019 04 04 aktuell! Bis dahin in ICM- und 2 in USI-Modulen angewandt(für alle 4 Kanele). Die Funktinen musste bei den USI's via Kanal-Nr. berrücksichtigt werden.
            Rem Neu: sieht (nach Überarbeitung der Module) z.Zt. (201904130 so aus:     "SPI_IO_Extension_Module_00_00_tabpg_SPI_DirectCH1
            Return sOldControlName.Replace("ExtensionModule", "Extension_Module_00_00")

        ElseIf sOldControlName = "WaterMeasurementControl_7_0_1" Then
            Rem Von 20210225 auf 0226 !!!!!
            Return "WaterMeasurementControl01"

        ElseIf sOldControlName = "WaterMeasurementControl_7_0_2" Then
            Rem Von 20210225 auf 0226 !!!!!
            Return "WaterMeasurementControl02"


        ElseIf sOldControlName = "cbo_ADCAvererageDetermination" Then
            ' The saved name has an extra "er" in "Avererage", and the returned name uses the
            ' corrected word. This branch is in the common chain, so it renames the element for
            ' every module type before any module-type block is consulted.
            Return "cbo_ADCAverageDetermination"
        ElseIf sOldControlName = "chk_ADCRefreshGaugeableValues" Then
            ' This earlier name goes straight to the current name, as the Contains branch above
            ' does for "chk_ADCCalibrationRefreshGaugeableValues".
            Return "chk_ADCCalibrationLiveView"
        ElseIf sOldControlName = "chk_RefreshGaugeableValues" Then
            ' The bare "chk_RefreshGaugeableValues" carries no area word and maps to the bare
            ' "chk_LiveView". The branches below handle the variants that name an area. So the
            ' word between "chk_" and "RefreshGaugeableValues" decides which LiveView check box a
            ' saved element lands on. All of these are exact matches, unlike the Contains test for
            ' the ADC calibration name above.
            Return "chk_LiveView"
        ElseIf sOldControlName = "EnvironmentRefresh" Or sOldControlName = "chk_EnvironmentRefreshGaugeableValues" Or sOldControlName = "chk_EnvironmentData_RefreshGaugeableValues" Then
            ' Three earlier names land on one current name. If a file holds more than one of them,
            ' those elements share the same name after migration.
            Return "chk_EnvironmentLiveView"
        ElseIf sOldControlName = "chk_Diagnosis_RefreshGaugeableValues" Then
            ' Both the underscore and "RefreshGaugeableValues" go, leaving "chk_Diagnosis"
            ' followed by "LiveView". The environment branch above lists its underscore form as
            ' one of three separate sources. This diagnosis branch lists only the one saved form.
            Return "chk_DiagnosisLiveView"
        ElseIf sOldControlName = "chk_MPSRefreshValues" Then
            ' The MPS name was saved with "RefreshValues", without "Gaugeable", and only this
            ' exact spelling is mapped. The target follows the same "chk_" plus area plus
            ' "LiveView" pattern as its neighbours.
            Return "chk_MPSLiveView"
        ElseIf sOldControlName = "RefreshControllerValues" Or sOldControlName = "chk_ControllerRefreshGaugeableValues" Then
            ' Two generations of the controller name reach one target: the oldest,
            ' "RefreshControllerValues", which has no prefix, and the later
            ' "chk_ControllerRefreshGaugeableValues". VB's Or does not short-circuit, so both
            ' comparisons run on every call that gets this far. Plain string equality has no side
            ' effect, so this does not change the result.
            Return "chk_ControllerLiveView"
        ElseIf sOldControlName = "WaterFlowRefresh" Or sOldControlName = "chk_WaterFlowRefreshGaugeableValues" Then
            ' As with the controller name, an unprefixed oldest name and a later "chk_" name share
            ' one target. Files of either generation therefore yield "chk_WaterFlowLiveView".
            Return "chk_WaterFlowLiveView"
        ElseIf sOldControlName = "ADCRefreshActive" Then
            ' This oldest name also goes straight to "chk_ADCCalibrationLiveView" in one call.
            Return "chk_ADCCalibrationLiveView"
        ElseIf sOldControlName = "TempControlRefresh" Or sOldControlName = "chk_TemperaturesRefreshGaugeableValues" Then
            ' Both the unprefixed "TempControlRefresh" and the "chk_Temperatures" form end here.
            ' The area word in the target is "Temperatures", taken from the later form, not
            ' "TempControl".
            Return "chk_TemperaturesLiveView"
        ElseIf sOldControlName = "IC_Haus_Refresh" Or sOldControlName = "chk_ICJXRefreshGaugeableValues" Then
            ' For types 21, 41 and 52, the IOE block turns "chk_IORefreshGaugeableValues" into
            ' "chk_ICJXRefreshGaugeableValues", which is the second source listed here. The
            ' function makes one pass per call, so that saved name needs two calls to reach the
            ' end. The first call returns "chk_ICJXRefreshGaugeableValues", and the second matches
            ' this branch and returns "chk_ICJXLiveView".
            Return "chk_ICJXLiveView"
        ElseIf sOldControlName = "SendConfigurationActive" Then
            ' The saved name has no control prefix. The target is a "chk_" check box whose words
            ' differ from the saved ones, so no prefix rule could derive it and the pair has to be
            ' listed here.
            Return "chk_AddConfigurationToParameters"
        ElseIf sOldControlName = "ModuleName" Then
            ' A second pass leaves "tbo_ModuleName" unchanged, because neither the chain nor any
            ' module block lists it. Migrating an already migrated file therefore keeps this
            ' element stable.
            Return "tbo_ModuleName"
        ElseIf sOldControlName = "pUserEnable" Then
            ' This element gets "b" inserted after the leading "p", and the next one gets "i". The
            ' rest of each name is kept as saved.
            Return "pbUserEnable"
        ElseIf sOldControlName = "pNibbleValue" Then
            Return "piNibbleValue"

        ElseIf sOldControlName = "" Then          '   Alles machen der Form:    ElseIf sOldControlName = "" Then       Return ""
            ' An empty name comes back empty here and never reaches the module-type checks.
            Return ""

        ElseIf sOldControlName = "pComparatorActive" Then
            ' From here on, most entries add a type letter after the leading "p" (d, b, i, s or
            ' l). The returned name must match the current name letter for letter. Several sources
            ' may share one target, as "pComparatorActive" here and "pchk_ComparatorActivated"
            ' below do.
            Return "pbchk_ComparatorActivated"
        ElseIf sOldControlName = "pComparatorOnThreshold" Then
            ' The on and off thresholds receive "d", while the active flag above receives "b". So
            ' one comparator's settings end up under names with different type letters. The off
            ' threshold below follows the same rule.
            Return "pdComparatorOnThreshold"
        ElseIf sOldControlName = "pComparatorOffThreshold" Then
            Return "pdComparatorOffThreshold"
        ElseIf sOldControlName = "pchk_ComparatorActivated" Then
            Return "pbchk_ComparatorActivated"
        ElseIf sOldControlName = "pMultiplierSelectedValue" Then
            ' A "SelectedValue" name gets "i" here. The "SelectedIndex" and "SelectedItem" pairs
            ' further down get "i" and "s" respectively.
            Return "piMultiplierSelectedValue"
        ElseIf sOldControlName = "pType" Or sOldControlName = "pInterlockType" Then
            ' Generic names such as "pType", "pName" and "pActive" are taken as interlock
            ' properties whatever control saved them, because the chain has no module-type or
            ' control test.
            Return "piInterlockType"
        ElseIf sOldControlName = "pName" Or sOldControlName = "pInterlockName" Then
            ' Both the short "pName" and the longer "pInterlockName" end on the "s" form. The
            ' display-name branch below has its own target, so "pName" and "pDisplayName" stay
            ' distinct after migration.
            Return "psInterlockName"
        ElseIf sOldControlName = "pDisplayName" Or sOldControlName = "pInterlockNameDisplayed" Or sOldControlName = "pInterlockTFTDisplayedName" Then
            ' Three generations reach one target: "pDisplayName", then "pInterlockNameDisplayed",
            ' then "pInterlockTFTDisplayedName". The last one differs from the target only by the
            ' inserted "s".
            Return "psInterlockTFTDisplayedName"
        ElseIf sOldControlName = "pActive" Or sOldControlName = "pInterlockBitIsInUse" Then
            Return "pbInterlockBitIsInUse"
        ElseIf sOldControlName = "pDisabledJumperSet" Or sOldControlName = "pInterlockArmedJumperSetValue" Or sOldControlName = "pInterlockArmedByHWJumperSetValue" Then
            ' Of the three sources, only the last differs from the target by the inserted "b"
            ' alone. The other two also change their words, as "pDisabledJumperSet" shows.
            Return "pbInterlockArmedByHWJumperSetValue"
        ElseIf sOldControlName = "pFilterRValue" Or sOldControlName = "pInterlockFilterRValue" Then
            Return "pdInterlockFilterRValue"
        ElseIf sOldControlName = "pFilterCValue" Or sOldControlName = "pInterlockFilterCValue" Then
            Return "pdInterlockFilterCValue"
        ElseIf sOldControlName = "pAnalogType" Or sOldControlName = "pInterlockComparatorValuePositiv" Or sOldControlName = "pInterlockComparatorValuePositive" Then
            ' Both "pInterlockComparatorValuePositiv" and "pInterlockComparatorValuePositive" are
            ' listed, so either spelling reaches the one target.
            Return "pbInterlockComparatorValuePositive"
        ElseIf sOldControlName = "pThresholdSetValue" Or sOldControlName = "pInterlockComparatorThresholdSetValue" Then
            Return "pdInterlockComparatorThresholdSetValue"
        ElseIf sOldControlName = "pConfigModuleIDNo" Or sOldControlName = "pInterlockComparatorFilterModuleID" Then
            ' The module ID gets "l" after the "p", the same letter the shift values further down
            ' receive. Thresholds and filter values get "d" instead.
            Return "plInterlockComparatorFilterModuleID"
        ElseIf sOldControlName = "pTriplineNo1" Or sOldControlName = "pInterlockConnectedToTripline1" Then
            ' The four tripline flags differ only in the trailing digit 1 to 4, which is kept. For
            ' example, "pTriplineNo3" becomes "pbInterlockConnectedToTripline3".
            Return "pbInterlockConnectedToTripline1"
        ElseIf sOldControlName = "pTriplineNo2" Or sOldControlName = "pInterlockConnectedToTripline2" Then
            Return "pbInterlockConnectedToTripline2"
        ElseIf sOldControlName = "pTriplineNo3" Or sOldControlName = "pInterlockConnectedToTripline3" Then
            Return "pbInterlockConnectedToTripline3"
        ElseIf sOldControlName = "pTriplineNo4" Or sOldControlName = "pInterlockConnectedToTripline4" Then
            Return "pbInterlockConnectedToTripline4"
        ElseIf sOldControlName = "pBit" Or sOldControlName = "pInterlockPending" Then
            ' "pBit" and "pInterlockPending" map to a name with "Not" in it. This function only
            ' maps the name and never sees or changes the saved value.
            Return "pbInterlockNotPending"
        ElseIf sOldControlName = "pBitMemory" Or sOldControlName = "pInterlockMemorized" Then
            Return "pbInterlockNotMemorized"
        ElseIf sOldControlName = "pBitMasked" Or sOldControlName = "pInterlockMaskPending" Or sOldControlName = "pCapturePendingInterlock" Then
            ' Each of these two branches has three sources: a "pBit..." name, a
            ' "pInterlockMask..." name, and the target without its "b". The two branches keep
            ' pending and memorised apart.
            Return "pbCapturePendingInterlock"
        ElseIf sOldControlName = "pBitMaskedMemory" Or sOldControlName = "pInterlockMaskMemorized" Or sOldControlName = "pCaptureMemorizedInterlock" Then
            Return "pbCaptureMemorizedInterlock"
        ElseIf sOldControlName = "pTimedBitMasked" Or sOldControlName = "pInterlockEnableDelayed" Or sOldControlName = "pInterlockConditionallyEnabled" Then
            ' The three sources here come from three naming rounds: "pTimedBitMasked",
            ' "pInterlockEnableDelayed" and "pInterlockConditionallyEnabled". All of them end as
            ' the "pb" flag.
            Return "pbInterlockConditionallyEnabled"
        ElseIf sOldControlName = "pInterlockModell" Or sOldControlName = "pInterlockModel" Or sOldControlName = "pchk_NewInterlockModel_Checked" Then
            ' Both "pInterlockModell" and "pInterlockModel" are matched. The check-box form
            ' "pchk_NewInterlockModel_Checked" maps to the same name with "b" added.
            Return "pbchk_NewInterlockModel_Checked"
        ElseIf sOldControlName = "InterlockBitNo" Or sOldControlName = "pInterlockBitIndex" Then
            ' "InterlockBitNo" has no leading "p", yet the target gets the full "pi" prefix. It
            ' gains two letters at the front, unlike the other interlock sources in this chain.
            Return "piInterlockBitIndex"
        ElseIf sOldControlName = "pPSSInterlockList" Or sOldControlName = "pInterlockBitNumberForPSS" Then
            ' The four list names each become a bit-number field with "i". The word "Board" in the
            ' saved name of the module controller lock turns into "Module" in its target two
            ' branches down.
            Return "piInterlockBitNumberForPSS"
        ElseIf sOldControlName = "pExternalControllerlockInterlockList" Or sOldControlName = "pInterlockBitNumberForExternalControllerLock" Then
            Return "piInterlockBitNumberForExternalControllerLock"
        ElseIf sOldControlName = "pBoardControllerlockInterlockList" Or sOldControlName = "pInterlockBitNumberForModuleControllerLock" Then
            Return "piInterlockBitNumberForModuleControllerLock"
        ElseIf sOldControlName = "pMainContactorInterlockList" Or sOldControlName = "pInterlockBitNumberForMainContactor" Then
            Return "piInterlockBitNumberForMainContactor"
        ElseIf sOldControlName = "pCaptureDigitalFilterEnable" Or sOldControlName = "pbCaptureDigitalFilterEnable" Then
            ' "pbCaptureDigitalFilterEnable" already has the "pb" prefix but is still renamed. The
            ' words after the prefix changed to "InterlockDigitalFilterIsEnabled".
            Return "pbInterlockDigitalFilterIsEnabled"
        ElseIf sOldControlName = "pLevelDetectorActive" Then
            Return "pbLevelDetectorActivated"
        ElseIf sOldControlName = "ptbo_LevelThreshold" Then
            ' When a name already holds a control prefix such as "tbo_", the type letter goes
            ' between "p" and that prefix. For example, "ptbo_LevelThreshold" becomes
            ' "pdtbo_LevelThreshold".
            Return "pdtbo_LevelThreshold"
        ElseIf sOldControlName = "ptbo_DelayForLDOutput1_in_s" Then
            Return "pdtbo_DelayForLDOutput1_in_s"
        ElseIf sOldControlName = "pdP1Value" Or sOldControlName = "pPartPValue" Or sOldControlName = "pPValue" Then
            ' Six saved names reach "pdP1Value". They are the three here, "pdPartPValue" and
            ' "pP1Value" a few branches down, and "pdPValue" further on. "pdP1Value" maps to
            ' itself, so the result is unchanged on a second pass.
            Return "pdP1Value"
        ElseIf sOldControlName = "pUoMaxValue" Then
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pUoMinValue" Then
            Return "pdUoMinValue"
        ElseIf sOldControlName = "pPosThreshold" Then
            Return "pdPosThreshold"
        ElseIf sOldControlName = "pMaxValue" Then
            ' "pMaxValue" gains both "d" and "Uo", so it lands on the same target as "pUoMaxValue"
            ' a few branches up. A file holding both saved names ends up with two elements of one
            ' name.
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pMinValue" Then
            Return "pdUoMinValue"
        ElseIf sOldControlName = "pMuxSelectedIndex" Then
            ' The multiplexer index and item come as a pair: the index gets "i" and the item gets
            ' "s". Every "SelectedIndex" and "SelectedItem" pair in this chain follows that rule.
            Return "piMuxSelectedIndex"
        ElseIf sOldControlName = "pMuxSelectedItem" Then
            Return "psMuxSelectedItem"
        ElseIf sOldControlName = "pInverted" Or sOldControlName = "pbInvertedOuput" Then
            ' The saved "pbInvertedOuput" is missing a "t". This branch returns the corrected word
            ' and also accepts the older "pInverted".
            Return "pbInvertedOutput"
        ElseIf sOldControlName = "pPIControllerNameLabel" Or sOldControlName = "pControlName" Then
            ' The label name "pPIControllerNameLabel" and "pControlName" both end as the string
            ' name "psControlName".
            Return "psControlName"
        ElseIf sOldControlName = "pIValue" Then
            Return "pdIValue"
        ElseIf sOldControlName = "pIControllerSlowActive" Then
            Return "pbIControllerSlowActive"
        ElseIf sOldControlName = "pdPartPValue" Or sOldControlName = "pP1Value" Then
            Return "pdP1Value"
        ElseIf sOldControlName = "pP2PartComparatorActive" Then
            Return "pbP2PartComparatorActive"
        ElseIf sOldControlName = "pP2PartComparatorOnThreshold" Then
            Return "pdP2PartComparatorOnThreshold"
        ElseIf sOldControlName = "pP2PartComparatorOffThreshold" Then
            Return "pdP2PartComparatorOffThreshold"
        ElseIf sOldControlName = "pP2Value" Then
            ' This P2 value gets "d", like the P2 comparator thresholds above. The P2 comparator
            ' flag gets "b".
            Return "pdP2Value"
        ElseIf sOldControlName = "pIPartDisableComparatorActive" Then
            Return "pbIPartDisableComparatorActive"
        ElseIf sOldControlName = "pIPartDisableComparatorOnThreshold" Then
            Return "pdIPartDisableComparatorOnThreshold"
        ElseIf sOldControlName = "pIPartDisableComparatorOffThreshold" Then
            Return "pdIPartDisableComparatorOffThreshold"
        ElseIf sOldControlName = "pStaticValueOutActive" Then
            Return "pbStaticValueOutActive"
        ElseIf sOldControlName = "pStaticValueOutComparatorOnThreshold" Then
            Return "pdStaticValueOutComparatorOnThreshold"
        ElseIf sOldControlName = "pStaticValueOutComparatorOffThreshold" Then
            Return "pdStaticValueOutComparatorOffThreshold"
        ElseIf sOldControlName = "pUoMaxValue" Then
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pUoMinValue" Then
            Return "pdUoMinValue"
        ElseIf sOldControlName = "pchk_ExpertMode" Then
            Return "pbchk_ExpertMode"
        ElseIf sOldControlName = "p_mco_P2EnCompInputSel_SelectedIndex" Then
            ' When the text after "p" begins with an underscore, the letter goes directly after
            ' "p". So "p_mco_..." becomes "pi_mco_...", and the underscore is kept.
            Return "pi_mco_P2EnCompInputSel_SelectedIndex"
        ElseIf sOldControlName = "p_mco_P2EnCompInputSel_SelectedItem" Then
            Return "ps_mco_P2EnCompInputSel_SelectedItem"
        ElseIf sOldControlName = "pP2PartComparatorActive_LogicConbined" Then
            ' Only the exact saved spelling "Conbined" is matched. The target uses "Combined".
            Return "pbP2PartComparatorActive_LogicCombined"
        ElseIf sOldControlName = "pP2PartComparatorOnThreshold_LogicConbined" Then
            Return "pdP2PartComparatorOnThreshold_LogicCombined"
        ElseIf sOldControlName = "pP2PartComparatorOffThreshold_LogicConbined" Then
            Return "pdP2PartComparatorOffThreshold_LogicCombined"
        ElseIf sOldControlName = "pCoeffSel_comp1_OffThr" Then
            ' The coefficient-selection thresholds run comp1 to comp4 for both off and on, eight
            ' names in all. Each one gains only "d".
            Return "pdCoeffSel_comp1_OffThr"
        ElseIf sOldControlName = "pCoeffSel_comp2_OffThr" Then
            Return "pdCoeffSel_comp2_OffThr"
        ElseIf sOldControlName = "pCoeffSel_comp3_OffThr" Then
            Return "pdCoeffSel_comp3_OffThr"
        ElseIf sOldControlName = "pCoeffSel_comp4_OffThr" Then
            Return "pdCoeffSel_comp4_OffThr"
        ElseIf sOldControlName = "pCoeffSel_comp1_OnThr" Then
            Return "pdCoeffSel_comp1_OnThr"
        ElseIf sOldControlName = "pCoeffSel_comp2_OnThr" Then
            Return "pdCoeffSel_comp2_OnThr"
        ElseIf sOldControlName = "pCoeffSel_comp3_OnThr" Then
            Return "pdCoeffSel_comp3_OnThr"
        ElseIf sOldControlName = "pCoeffSel_comp4_OnThr" Then
            Return "pdCoeffSel_comp4_OnThr"
        ElseIf sOldControlName = "pCoeffSelkP1_1_Value" Then
            ' The kP1 coefficients run 1 to 5, as do the kI ones below. The digit is kept and "d"
            ' is inserted.
            Return "pdCoeffSelkP1_1_Value"
        ElseIf sOldControlName = "pCoeffSelkP1_2_Value" Then
            Return "pdCoeffSelkP1_2_Value"
        ElseIf sOldControlName = "pCoeffSelkP1_3_Value" Then
            Return "pdCoeffSelkP1_3_Value"
        ElseIf sOldControlName = "pCoeffSelkP1_4_Value" Then
            Return "pdCoeffSelkP1_4_Value"
        ElseIf sOldControlName = "pCoeffSelkP1_5_Value" Then
            Return "pdCoeffSelkP1_5_Value"
        ElseIf sOldControlName = "pCoeffSelkI_1_Value" Then
            Return "pdCoeffSelkI_1_Value"
        ElseIf sOldControlName = "pCoeffSelkI_2_Value" Then
            Return "pdCoeffSelkI_2_Value"
        ElseIf sOldControlName = "pCoeffSelkI_3_Value" Then
            Return "pdCoeffSelkI_3_Value"
        ElseIf sOldControlName = "pCoeffSelkI_4_Value" Then
            Return "pdCoeffSelkI_4_Value"
        ElseIf sOldControlName = "pCoeffSelkI_5_Value" Then
            Return "pdCoeffSelkI_5_Value"
        ElseIf sOldControlName = "pCoeffSelchk_EnableCoeffSel" Then
            ' The enable check box of the coefficient selection is the one entry in this group
            ' that receives "b".
            Return "pbCoeffSelchk_EnableCoeffSel"
        ElseIf sOldControlName = "pUoMaxValue" Then
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pUoMinValue" Then
            Return "pdUoMinValue"

        ElseIf sOldControlName = "pdPValue" Then
            ' "pdPValue" already carries "d" but is still renamed, because the target inserts a
            ' "1" after the "P".
            Return "pdP1Value"

        ElseIf sOldControlName = "pPulseValueA" Then
            ' The pulse values A to D get "d", and the pulse times A to D below get "i". Each
            ' letter A to D appears once in each group.
            Return "pdPulseValueA"
        ElseIf sOldControlName = "pPulseValueB" Then
            Return "pdPulseValueB"
        ElseIf sOldControlName = "pPulseValueC" Then
            Return "pdPulseValueC"
        ElseIf sOldControlName = "pPulseValueD" Then
            Return "pdPulseValueD"
        ElseIf sOldControlName = "pPulseTimeA" Then
            Return "piPulseTimeA"
        ElseIf sOldControlName = "pPulseTimeB" Then
            Return "piPulseTimeB"
        ElseIf sOldControlName = "pPulseTimeC" Then
            Return "piPulseTimeC"
        ElseIf sOldControlName = "pPulseTimeD" Then
            Return "piPulseTimeD"
        ElseIf sOldControlName = "pCurrentThresholdB" Then
            ' Current thresholds are listed for B, C and D. A saved "pCurrentThresholdA" matches
            ' no branch here or in any module block, so it is returned unchanged.
            Return "pdCurrentThresholdB"
        ElseIf sOldControlName = "pCurrentThresholdC" Then
            Return "pdCurrentThresholdC"
        ElseIf sOldControlName = "pCurrentThresholdD" Then
            Return "pdCurrentThresholdD"
        ElseIf sOldControlName = "pPulsActiveSwitch" Then
            ' Only "b" is added. The word "Puls" stays as saved.
            Return "pbPulsActiveSwitch"
        ElseIf sOldControlName = "pFrequencySelectedIndex" Then
            Return "piFrequencySelectedIndex"


        ElseIf sOldControlName = "pModeSelectedIndex" Then
            ' The mode, block-mode, dead-time and block-time selections are all indexes, and all
            ' of them get "i".
            Return "piModeSelectedIndex"
        ElseIf sOldControlName = "pBlockModeSelectedIndex" Then
            Return "piBlockModeSelectedIndex"
        ElseIf sOldControlName = "pDeadtimeV1V4SelectedIndex" Then
            Return "piDeadtimeV1V4SelectedIndex"
        ElseIf sOldControlName = "pDeadtimeV5SelectedIndex" Then
            Return "piDeadtimeV5SelectedIndex"
        ElseIf sOldControlName = "pDeadtimeV6SelectedIndex" Then
            Return "piDeadtimeV6SelectedIndex"
        ElseIf sOldControlName = "pV5V6BlocktimeSelectedIndex" Then
            Return "piV5V6BlocktimeSelectedIndex"
        ElseIf sOldControlName = "pUoControllerBlockValue" Then
            ' From here on, the controller block value, the on-thresholds and the gate resistors
            ' get "d". The gate resistors come as on and off pairs for V1V4, V5 and V6.
            Return "pdUoControllerBlockValue"
        ElseIf sOldControlName = "pV5OnThreshold" Then
            Return "pdV5OnThreshold"
        ElseIf sOldControlName = "pV6OnThreshold" Then
            Return "pdV6OnThreshold"
        ElseIf sOldControlName = "pIGBTGateOnResistorV1V4" Then
            Return "pdIGBTGateOnResistorV1V4"
        ElseIf sOldControlName = "pIGBTGateOnResistorV5" Then
            Return "pdIGBTGateOnResistorV5"
        ElseIf sOldControlName = "pIGBTGateOnResistorV6" Then
            Return "pdIGBTGateOnResistorV6"
        ElseIf sOldControlName = "pIGBTGateOffResistorV1V4" Then
            Return "pdIGBTGateOffResistorV1V4"
        ElseIf sOldControlName = "pIGBTGateOffResistorV5" Then
            Return "pdIGBTGateOffResistorV5"
        ElseIf sOldControlName = "pIGBTGateOffResistorV6" Then
            Return "pdIGBTGateOffResistorV6"
        ElseIf sOldControlName = "pUoMaxValue" Then
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pUoMinValue" Then
            Return "pdUoMinValue"
        ElseIf sOldControlName = "pOutputFrequency" Then
            Return "pdOutputFrequency"
        ElseIf sOldControlName = "pHighPresicionModeActive" Then
            ' "Presicion" is kept as saved; only "b" is inserted.
            Return "pbHighPresicionModeActive"
        ElseIf sOldControlName = "pMco_Delta_I_CompInputMuxSelectedIndex" Then
            Return "piMco_Delta_I_CompInputMuxSelectedIndex"
        ElseIf sOldControlName = "pMco_Delta_I_CompInputMuxSelectedItem" Then
            Return "psMco_Delta_I_CompInputMuxSelectedItem"
        ElseIf sOldControlName = "pDeadtimeV9V12SelectedIndex" Then
            Return "piDeadtimeV9V12SelectedIndex"

        ElseIf sOldControlName = "pDeltaIThrOn" Then
            Return "pdDeltaIThrOn"
        ElseIf sOldControlName = "pDeltaIThrOff" Then
            Return "pdDeltaIThrOff"
        ElseIf sOldControlName = "pIGBTGateOnResistorV9V12" Then
            Return "pdIGBTGateOnResistorV9V12"
        ElseIf sOldControlName = "pIGBTGateOffResistorV9V12" Then
            Return "pdIGBTGateOffResistorV9V12"

        ElseIf sOldControlName = "piMco_MuxSelectedIndex" Then
            ' Names that already carry the "pi" or "ps" prefix are still renamed when the control
            ' itself got a new name.
            Return "piMco_SerialComSendMuxSelectedIndex"
        ElseIf sOldControlName = "psMco_MuxSelectedItem" Then
            ' The item half of this renamed mux pair keeps its "ps" prefix and changes only its
            ' words, matching the index half above.
            Return "psMco_SerialComSendMuxSelectedItem"

        ElseIf sOldControlName = "pCurrentEqualSignalInactive" Then
            Return "pbCurrentEqualSignalInactive"
        ElseIf sOldControlName = "pLockValue" Then
            ' The lock value is treated as a flag and gets "b".
            Return "pbLockValue"
        ElseIf sOldControlName = "pRampRiseTime_A" Then
            ' Ramp rise times run A to E and get "d". The thresholds below run A to D only, and
            ' the rise-time units after them run A to E again with "i".
            Return "pdRampRiseTime_A"
        ElseIf sOldControlName = "pRampRiseTime_B" Then
            Return "pdRampRiseTime_B"
        ElseIf sOldControlName = "pRampRiseTime_C" Then
            Return "pdRampRiseTime_C"
        ElseIf sOldControlName = "pRampRiseTime_D" Then
            Return "pdRampRiseTime_D"
        ElseIf sOldControlName = "pRampRiseTime_E" Then
            Return "pdRampRiseTime_E"
        ElseIf sOldControlName = "pTreshold_A" Then
            ' Both the prefix and the spelling change here, as in "pTreshold_A" to
            ' "pdThreshold_A".
            Return "pdThreshold_A"
        ElseIf sOldControlName = "pTreshold_B" Then
            Return "pdThreshold_B"
        ElseIf sOldControlName = "pTreshold_C" Then
            Return "pdThreshold_C"
        ElseIf sOldControlName = "pTreshold_D" Then
            Return "pdThreshold_D"
        ElseIf sOldControlName = "pRiseTimeUnit_A" Then
            Return "piRiseTimeUnit_A"
        ElseIf sOldControlName = "pRiseTimeUnit_B" Then
            Return "piRiseTimeUnit_B"
        ElseIf sOldControlName = "pRiseTimeUnit_C" Then
            Return "piRiseTimeUnit_C"
        ElseIf sOldControlName = "pRiseTimeUnit_D" Then
            Return "piRiseTimeUnit_D"
        ElseIf sOldControlName = "pRiseTimeUnit_E" Then
            Return "piRiseTimeUnit_E"
        ElseIf sOldControlName = "pchk_ExpertMode" Then
            Return "pbchk_ExpertMode"

        ElseIf sOldControlName = "pUoMaxValue" Then
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pUoMinValue" Then
            Return "pdUoMinValue"
        ElseIf sOldControlName = "pGlobal_System_1_ShiftValue" Then
            ' All the shift values get "l". There are nine names: two global system values, six
            ' per-phase values (L1 to L3 for systems 1 and 2), and the plain global one.
            Return "plGlobal_System_1_ShiftValue"
        ElseIf sOldControlName = "pGlobal_System_2_ShiftValue" Then
            Return "plGlobal_System_2_ShiftValue"
        ElseIf sOldControlName = "pL1_System_1_ShiftValue" Then
            Return "plL1_System_1_ShiftValue"
        ElseIf sOldControlName = "pL2_System_1_ShiftValue" Then
            Return "plL2_System_1_ShiftValue"
        ElseIf sOldControlName = "pL3_System_1_ShiftValue" Then
            Return "plL3_System_1_ShiftValue"
        ElseIf sOldControlName = "pL1_System_2_ShiftValue" Then
            Return "plL1_System_2_ShiftValue"
        ElseIf sOldControlName = "pL2_System_2_ShiftValue" Then
            Return "plL2_System_2_ShiftValue"
        ElseIf sOldControlName = "pL3_System_2_ShiftValue" Then
            Return "plL3_System_2_ShiftValue"
        ElseIf sOldControlName = "pGlobal_ShiftValue" Then
            Return "plGlobal_ShiftValue"

        ElseIf sOldControlName = "pControllerBlockValue" Then
            Return "pdControllerBlockValue"
        ElseIf sOldControlName = "pRearEndpos" Then
            Return "pdRearEndpos"
        ElseIf sOldControlName = "pSyncEdgeMux" Then
            ' "pSyncEdgeMux" gets the flag letter "b", even though its name ends in "Mux". The
            ' index and item mux names elsewhere get "i" and "s".
            Return "pbSyncEdgeMux"

        ElseIf sOldControlName = "pComparatorActive" Then
            Return "pbchk_ComparatorActivated"
        ElseIf sOldControlName = "pComparatorOnThreshold" Then
            Return "pdComparatorOnThreshold"
        ElseIf sOldControlName = "pDeltaIComparatorOnThreshold" Then
            Return "pdDeltaIComparatorOnThreshold"
        ElseIf sOldControlName = "pDeltaIComparatorOffThreshold" Then
            Return "pdDeltaIComparatorOffThreshold"
        ElseIf sOldControlName = "pDeltaIOnThrLabelText" Then
            Return "psDeltaIOnThrLabelText"
        ElseIf sOldControlName = "pDeltaIOffThrLabelText" Then
            Return "psDeltaIOffThrLabelText"
        ElseIf sOldControlName = "pActVal_IComparatorOnThreshold" Then
            Return "pdActVal_IComparatorOnThreshold"
        ElseIf sOldControlName = "pActVal_IComparatorOffThreshold" Then
            Return "pdActVal_IComparatorOffThreshold"
        ElseIf sOldControlName = "pActVal_IOnThrLabelText" Then
            Return "psActVal_IOnThrLabelText"
        ElseIf sOldControlName = "pActVal_IOffThrLabelText" Then
            Return "psActVal_IOffThrLabelText"
        ElseIf sOldControlName = "p_mco_Val2Sample_SelectedIndex" Then
            Return "pi_mco_Val2Sample_SelectedIndex"
        ElseIf sOldControlName = "p_mco_Val2Sample_SelectedItem" Then
            Return "ps_mco_Val2Sample_SelectedItem"
        ElseIf sOldControlName = "p_mco_FSPSetValueSel_SelectedIndex" Then
            Return "pi_mco_FSPSetValueSel_SelectedIndex"
        ElseIf sOldControlName = "p_mco_FSPSetValueSel_SelectedItem" Then
            Return "ps_mco_FSPSetValueSel_SelectedItem"
        ElseIf sOldControlName = "pUdModuleValue" Then
            ' The Ud module and nominal values get "d". The Ud correction flag two branches down
            ' gets "b".
            Return "pdUdModuleValue"
        ElseIf sOldControlName = "pUdNominalValue" Then
            Return "pdUdNominalValue"
        ElseIf sOldControlName = "pMaxValue" Then
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pMinValue" Then
            Return "pdUoMinValue"
        ElseIf sOldControlName = "pUdCorrectionActive" Then
            Return "pbUdCorrectionActive"
        ElseIf sOldControlName = "pExternalValue" Then
            Return "pdExternalValue"

        ElseIf sOldControlName = "" Then          '   Alles machen der Form:    ElseIf sOldControlName = "" Then       Return ""
            Return ""

        ElseIf sOldControlName = "pMinWaterFlowThreshold" Then
            ' The water-flow thresholds get "d", and the flow meter type below gets "i".
            Return "pdMinWaterFlowThreshold"
        ElseIf sOldControlName = "pMaxWaterFlowThreshold" Then
            Return "pdMaxWaterFlowThreshold"
        ElseIf sOldControlName = "pPulsePerLiter" Or sOldControlName = "pdPulsePerLiter" Then
            ' "pPulsePerLiter" and "pdPulsePerLiter" both become the plural "pdPulsesPerLiter".
            Return "pdPulsesPerLiter"
        ElseIf sOldControlName = "pWaterFlowMeterType" Then
            Return "piWaterFlowMeterType"
        ElseIf sOldControlName = "pHysteresis" Then
            Return "pdHysteresis"
        ElseIf sOldControlName = "pMotorStartValue" Then
            Return "pdMotorStartValue"

        ElseIf sOldControlName = "pOut2_Mode" Then
            Return "pbOut2_Mode"
        ElseIf sOldControlName = "pPWMModeActive" Then
            Return "pbPWMModeActive"
        ElseIf sOldControlName = "pMaxValue" Then
            Return "pdUoMaxValue"
        ElseIf sOldControlName = "pMinValue" Then
            Return "pdUoMinValue"
        ElseIf sOldControlName = "pPWM_Enable" Then
            Return "pbPWM_Enable"
        ElseIf sOldControlName = "pWalterPWM_Enable" Then
            ' The target has "_chk_" after "pb", unlike the plain "pb" prefix of the neighbouring
            ' entries.
            Return "pb_chk_WalterPWM_Enable"
        ElseIf sOldControlName = "pSoftSwitching" Then
            Return "pbSoftSwitching"
        ElseIf sOldControlName = "pTrParallel" Then
            Return "pbTrParallel"
        ElseIf sOldControlName = "pPWM_OnTime" Then
            ' The on time, dead time and threshold in this group get "d". The enable,
            ' soft-switching and parallel names above get "b".
            Return "pdPWM_OnTime"
        ElseIf sOldControlName = "pDeadTime" Then
            Return "pdDeadTime"
        ElseIf sOldControlName = "pWalterPWM_Thrs" Then
            Return "pdWalterPWM_Thrs"
        ElseIf sOldControlName = "pSoftSwitchOnTr_1" Then
            ' The soft-switching thresholds are two "On" values, numbered 1 and 2, and one "Off"
            ' value. The correction factors below run 1 to 4.
            Return "pdSoftSwitchOnTr_1"
        ElseIf sOldControlName = "pSoftSwitchOnTr_2" Then
            Return "pdSoftSwitchOnTr_2"
        ElseIf sOldControlName = "pSoftSwitchOffTr" Then
            Return "pdSoftSwitchOffTr"
        ElseIf sOldControlName = "pCorrFactor_1" Then
            Return "pdCorrFactor_1"
        ElseIf sOldControlName = "pCorrFactor_2" Then
            Return "pdCorrFactor_2"
        ElseIf sOldControlName = "pCorrFactor_3" Then
            Return "pdCorrFactor_3"
        ElseIf sOldControlName = "pCorrFactor_4" Then
            Return "pdCorrFactor_4"


        ElseIf sOldControlName = "pSetValSLComparatorActive" Then
            ' The set-value and actual-value comparators follow the comparator rule: "b" for the
            ' active flag, and "d" for the on and off thresholds.
            Return "pbSetValSLComparatorActive"
        ElseIf sOldControlName = "pSetValSLComparatorOnThreshold" Then
            Return "pdSetValSLComparatorOnThreshold"
        ElseIf sOldControlName = "pSetValSLComparatorOffThreshold" Then
            Return "pdSetValSLComparatorOffThreshold"
        ElseIf sOldControlName = "pActValComparatorActive" Then
            Return "pbActValComparatorActive"
        ElseIf sOldControlName = "pActValComparatorOnThreshold" Then
            Return "pdActValComparatorOnThreshold"
        ElseIf sOldControlName = "pActValComparatorOffThreshold" Then
            Return "pdActValComparatorOffThreshold"
        ElseIf sOldControlName = "pOE_RE_DelayValue" Then
            ' The four delay values, "OE" and "ThyFir" each with "RE" and "FE", all get "d".
            Return "pdOE_RE_DelayValue"
        ElseIf sOldControlName = "pOE_FE_DelayValue" Then
            Return "pdOE_FE_DelayValue"
        ElseIf sOldControlName = "pThyFir_RE_DelayValue" Then
            Return "pdThyFir_RE_DelayValue"
        ElseIf sOldControlName = "pThyFir_FE_DelayValue" Then
            Return "pdThyFir_FE_DelayValue"

        ElseIf sOldControlName = "p_mco_CmdGenInpu1tSel_SelectedIndex" Then
            ' Only the prefix changes. The remaining text, "Inpu1t" included, is kept exactly as
            ' in the saved name.
            Return "pi_mco_CmdGenInpu1tSel_SelectedIndex"
        ElseIf sOldControlName = "p_mco_CmdGenInpu1tSel_SelectedItem" Then
            Return "ps_mco_CmdGenInpu1tSel_SelectedItem"
        ElseIf sOldControlName = "p_mco_CmdGenInpu2tSel_SelectedIndex" Then
            ' The second input mirrors the first. "Inpu2t" is kept as saved, the index gets "i"
            ' and the item gets "s".
            Return "pi_mco_CmdGenInpu2tSel_SelectedIndex"
        ElseIf sOldControlName = "p_mco_CmdGenInpu2tSel_SelectedItem" Then
            Return "ps_mco_CmdGenInpu2tSel_SelectedItem"
        Else
            ' Assigning the function name sets the value End Function returns. Any name that no
            ' module-type check below claims therefore comes back unchanged, and so does every
            ' name for a module type with no block at all. The checks below are separate If
            ' blocks, not ElseIf, so a type listed in two blocks (69) is tested against both, in
            ' order. Names matched by the common chain above never get here. A module-specific
            ' target for such a name only takes effect once the name is no longer matched in that
            ' chain.
            mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
#Enable Warning IDE1006 ' Naming Styles

            Rem replace IG modules 
            If iDefinedModuleType = 12 Or iDefinedModuleType = 54 Then     '    ACC_IG
                ' Types 12 and 54 keep the two-digit suffix for labels 01 to 20. For example,
                ' "WaterMeasurementTextLabel01" becomes "tbo_WaterMeasurementFlowMeterName01".
                If sOldControlName = "InterlockBlockTime" Then Return "tbo_InterlockBlockTime"
                If sOldControlName = "WaterMeasurementTextLabel01" Then Return "tbo_WaterMeasurementFlowMeterName01"
                If sOldControlName = "WaterMeasurementTextLabel02" Then Return "tbo_WaterMeasurementFlowMeterName02"
                If sOldControlName = "WaterMeasurementTextLabel03" Then Return "tbo_WaterMeasurementFlowMeterName03"
                If sOldControlName = "WaterMeasurementTextLabel04" Then Return "tbo_WaterMeasurementFlowMeterName04"
                If sOldControlName = "WaterMeasurementTextLabel05" Then Return "tbo_WaterMeasurementFlowMeterName05"
                If sOldControlName = "WaterMeasurementTextLabel06" Then Return "tbo_WaterMeasurementFlowMeterName06"
                If sOldControlName = "WaterMeasurementTextLabel07" Then Return "tbo_WaterMeasurementFlowMeterName07"
                If sOldControlName = "WaterMeasurementTextLabel08" Then Return "tbo_WaterMeasurementFlowMeterName08"
                If sOldControlName = "WaterMeasurementTextLabel09" Then Return "tbo_WaterMeasurementFlowMeterName09"
                If sOldControlName = "WaterMeasurementTextLabel10" Then Return "tbo_WaterMeasurementFlowMeterName10"
                If sOldControlName = "WaterMeasurementTextLabel11" Then Return "tbo_WaterMeasurementFlowMeterName11"
                If sOldControlName = "WaterMeasurementTextLabel12" Then Return "tbo_WaterMeasurementFlowMeterName12"
                If sOldControlName = "WaterMeasurementTextLabel13" Then Return "tbo_WaterMeasurementFlowMeterName13"
                If sOldControlName = "WaterMeasurementTextLabel14" Then Return "tbo_WaterMeasurementFlowMeterName14"
                If sOldControlName = "WaterMeasurementTextLabel15" Then Return "tbo_WaterMeasurementFlowMeterName15"
                If sOldControlName = "WaterMeasurementTextLabel16" Then Return "tbo_WaterMeasurementFlowMeterName16"
                If sOldControlName = "WaterMeasurementTextLabel17" Then Return "tbo_WaterMeasurementFlowMeterName17"
                If sOldControlName = "WaterMeasurementTextLabel18" Then Return "tbo_WaterMeasurementFlowMeterName18"
                If sOldControlName = "WaterMeasurementTextLabel19" Then Return "tbo_WaterMeasurementFlowMeterName19"
                ' Labels stop at 20 for these types. Type 13 further down stops at 10, and the
                ' control-module types stop at 02.
                If sOldControlName = "WaterMeasurementTextLabel20" Then Return "tbo_WaterMeasurementFlowMeterName20"
                ' Reassigning the input keeps the fallback value already set above. Execution
                ' continues into the later module-type checks, none of which list 12 or 54.
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            Rem replace CCM_CCOMP_CCCOMP
            If iDefinedModuleType = 2 Then          '   ACC_CM 
                ' "CountDelete" goes to a text box whose name spells out its meaning in full
                ' words. The next line drops "Enable" from "USISyncModeEnable" and adds "chk_".
                If sOldControlName = "CountDelete" Then Return "tbo_DontShowBarsWithLessThanXValues"
                If sOldControlName = "USISyncModeEnable" Then Return "chk_USISyncMode"
                ' Types 21, 41 and 52 map "CheckBoxInvertTriggeroutput" to the same check box.
                If sOldControlName = "CheckBoxInvertTriggeroutput" Then Return "chk_InvertMFUX1X2Outputs"

                ' These three renames also appear, with the same targets, in the IOE block for
                ' types 21, 41 and 52.
                If sOldControlName = "ReferenceVoltage" Then Return "tbo_ReferenceVoltage"
                If sOldControlName = "SelectHistogrammDisplay" Then Return "cbo_SelectDisplayedHistogramType"
                If sOldControlName = "NumberOfMeasurements" Then Return "tbo_NumberOfMeasurements"
                ' The bare "ADCAvererage" name reaches the corrected combo-box name in one call
                ' for type 2.
                If sOldControlName = "ADCAvererage" Or sOldControlName = "cbo_ADCAvererageDetermination" Then Return "cbo_ADCAverageDetermination"
                ' "Outliners" becomes "Outliers", and the element becomes a "chk_" check box.
                If sOldControlName = "RemoveOutliners" Then Return "chk_RemoveOutliers"

                ' "chk_CalibrateManually" maps to itself. Only "Manuell_Calibrate" and
                ' "chk_CalibrationMode" are actually renamed. The same three-way rule recurs for
                ' types 14, 21/41/52 and 29/44/53/66.
                If sOldControlName = "Manuell_Calibrate" Or sOldControlName = "chk_CalibrateManually" Or sOldControlName = "chk_CalibrationMode" Then Return "chk_CalibrateManually"
                ' Both the original "Output_Set" and the later "chk_X1X2OutputsAreLow" reach the
                ' current-state check box. Types 14, 21/41/52 and 29/44/53/66 use the same line.
                If sOldControlName = "Output_Set" Or sOldControlName = "chk_X1X2OutputsAreLow" Then Return "chk_X1X2OutputsCurrentState"
                If sOldControlName = "chk_ADCRefreshGaugeableValues" Then Return "chk_ADCCalibrationRefreshGaugeableValues"

                ' For type 2, both "Set_Value_A" and "tbo_SetValueA" go to "tbo_SetValue_A";
                ' "tbo_SetValueA" is the name other types produce. The other types send
                ' "Set_Value_A" to "tbo_SetValueA", or, for the controller types further down, to
                ' "tbo_RemoteControlSetValue_A".
                If sOldControlName = "Set_Value_A" Or sOldControlName = "tbo_SetValueA" Then Return "tbo_SetValue_A"

                ' The logger numbers 01 to 20 carry over unchanged. The same list appears for the
                ' control-module types and the controller types.
                If sOldControlName = "LoggerMux01" Then Return "mxctrl_DataLogger01"
                If sOldControlName = "LoggerMux02" Then Return "mxctrl_DataLogger02"
                If sOldControlName = "LoggerMux03" Then Return "mxctrl_DataLogger03"
                If sOldControlName = "LoggerMux04" Then Return "mxctrl_DataLogger04"
                If sOldControlName = "LoggerMux05" Then Return "mxctrl_DataLogger05"
                If sOldControlName = "LoggerMux06" Then Return "mxctrl_DataLogger06"
                If sOldControlName = "LoggerMux07" Then Return "mxctrl_DataLogger07"
                If sOldControlName = "LoggerMux08" Then Return "mxctrl_DataLogger08"
                If sOldControlName = "LoggerMux09" Then Return "mxctrl_DataLogger09"
                If sOldControlName = "LoggerMux10" Then Return "mxctrl_DataLogger10"
                If sOldControlName = "LoggerMux11" Then Return "mxctrl_DataLogger11"
                If sOldControlName = "LoggerMux12" Then Return "mxctrl_DataLogger12"
                If sOldControlName = "LoggerMux13" Then Return "mxctrl_DataLogger13"
                If sOldControlName = "LoggerMux14" Then Return "mxctrl_DataLogger14"
                If sOldControlName = "LoggerMux15" Then Return "mxctrl_DataLogger15"
                If sOldControlName = "LoggerMux16" Then Return "mxctrl_DataLogger16"
                If sOldControlName = "LoggerMux17" Then Return "mxctrl_DataLogger17"
                If sOldControlName = "LoggerMux18" Then Return "mxctrl_DataLogger18"
                If sOldControlName = "LoggerMux19" Then Return "mxctrl_DataLogger19"
                If sOldControlName = "LoggerMux20" Then Return "mxctrl_DataLogger20"

                ' For type 2, any name not caught above keeps the fallback value set at the start
                ' of the Else branch. Execution goes on to the later blocks, none of which lists
                ' type 2.
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            Rem replace SM modules
            If iDefinedModuleType = 14 Then         '   ACC_SM 
                ' These three time names get the same targets for the IOE types, the
                ' control-module types, and types 8/16/38/48/56 and 10/42/57. Types 27/43/55 match
                ' them only with a "tbo_" prefix.
                If sOldControlName = "WaitTime1Value" Then Return "tbo_ChargingTimeForTheCapacitorBank"
                If sOldControlName = "WaitTime3Value" Then Return "tbo_BlockingTimeBeforeControllerEnables"
                If sOldControlName = "CutOffTime" Then Return "tbo_BlockingTimeForReclosing"

                ' Type 14 maps all four set values A to D to "tbo_SetValueX", with no underscore
                ' before the letter, unlike type 2.
                If sOldControlName = "Set_Value_A" Then Return "tbo_SetValueA"
                If sOldControlName = "Set_Value_B" Then Return "tbo_SetValueB"
                If sOldControlName = "Set_Value_C" Then Return "tbo_SetValueC"
                If sOldControlName = "Set_Value_D" Then Return "tbo_SetValueD"

                ' Only the "chb_" form is accepted here. The "chkBox_" form is mapped only for
                ' types 21, 41 and 52.
                If sOldControlName = "chb_UseMultiplexer" Then Return "chk_UseMultiplexer"
                ' For the DAC gains and offsets 1 to 4, the underscore between "DAC" and the word
                ' goes and the one before the digit stays. For example, "DAC_Gain_3" becomes
                ' "tbo_DACGain_3".
                If sOldControlName = "DAC_Gain_1" Then Return "tbo_DACGain_1"
                If sOldControlName = "DAC_Gain_2" Then Return "tbo_DACGain_2"
                If sOldControlName = "DAC_Gain_3" Then Return "tbo_DACGain_3"
                If sOldControlName = "DAC_Gain_4" Then Return "tbo_DACGain_4"
                If sOldControlName = "DAC_Offset_1" Then Return "tbo_DACOffset_1"
                If sOldControlName = "DAC_Offset_2" Then Return "tbo_DACOffset_2"
                If sOldControlName = "DAC_Offset_3" Then Return "tbo_DACOffset_3"
                If sOldControlName = "DAC_Offset_4" Then Return "tbo_DACOffset_4"

                If sOldControlName = "Manuell_Calibrate" Or sOldControlName = "chk_CalibrateManually" Or sOldControlName = "chk_CalibrationMode" Then Return "chk_CalibrateManually"
                If sOldControlName = "Output_Set" Or sOldControlName = "chk_X1X2OutputsAreLow" Then Return "chk_X1X2OutputsCurrentState"

                ' The target writes "HighSpeed" with a capital S, while the saved name has
                ' "Highspeed". The returned string is taken as written.
                If sOldControlName = "HighspeedOutputADCMuxControl1" Then Return "HighSpeedReturnChannelPreMuxOut1"
                If sOldControlName = "HighspeedOutputADCMuxControl2" Then Return "HighSpeedReturnChannelPreMuxOut2"

                ' These two return the saved name unchanged, which is the same result the fallback
                ' gives.
                If sOldControlName = "HighspeedOutputMuxControl1" Then Return "HighspeedOutputMuxControl1"
                If sOldControlName = "HighspeedOutputMuxControl2" Then Return "HighspeedOutputMuxControl2"

                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If


            Rem replace IOE modules
            If iDefinedModuleType = 21 Or iDefinedModuleType = 41 Or iDefinedModuleType = 52 Then   '   ICM, IC_IG, ICM+ 
                If sOldControlName = "ADCAvererage" Or sOldControlName = "cbo_ADCAvererageDetermination" Then Return "cbo_ADCAverageDetermination"
                If sOldControlName = "RemoveOutliners" Then Return "chk_RemoveOutliers"

                If sOldControlName = "SelectHistogrammDisplay" Then Return "cbo_SelectDisplayedHistogramType"
                If sOldControlName = "ReferenceVoltage" Then Return "tbo_ReferenceVoltage"
                If sOldControlName = "NumberOfMeasurements" Then Return "tbo_NumberOfMeasurements"
                If sOldControlName = "Output_Set" Or sOldControlName = "chk_X1X2OutputsAreLow" Then Return "chk_X1X2OutputsCurrentState"
                If sOldControlName = "Manuell_Calibrate" Or sOldControlName = "chk_CalibrateManually" Or sOldControlName = "chk_CalibrationMode" Then Return "chk_CalibrateManually"
                If sOldControlName = "CheckBoxInvertTriggeroutput" Then Return "chk_InvertMFUX1X2Outputs"
                ' "BlinkLEDNibble1" maps to a single check box with no nibble number. No other
                ' nibble digit is listed for it.
                If sOldControlName = "BlinkLEDNibble1" Then Return "chk_FlashingLEDs"
                If sOldControlName = "ModeSwitch" Then Return "chk_ICJXRunsIndependently"

                ' The index shifts down by one: saved nibbles 1 to 4 become 0 to 3. For example,
                ' "ICHausIOModeNibble3" becomes "chk_ICJXIOModeNibble2".
                If sOldControlName = "ICHausIOModeNibble1" Then Return "chk_ICJXIOModeNibble0"
                If sOldControlName = "ICHausIOModeNibble2" Then Return "chk_ICJXIOModeNibble1"
                If sOldControlName = "ICHausIOModeNibble3" Then Return "chk_ICJXIOModeNibble2"
                If sOldControlName = "ICHausIOModeNibble4" Then Return "chk_ICJXIOModeNibble3"
                ' The bit controls shift the same way: "ICHausIOBitControl1" becomes
                ' "ctr_ICJXIOBitsNibble0".
                If sOldControlName = "ICHausIOBitControl1" Then Return "ctr_ICJXIOBitsNibble0"
                If sOldControlName = "ICHausIOBitControl2" Then Return "ctr_ICJXIOBitsNibble1"
                If sOldControlName = "ICHausIOBitControl3" Then Return "ctr_ICJXIOBitsNibble2"
                If sOldControlName = "ICHausIOBitControl4" Then Return "ctr_ICJXIOBitsNibble3"
                If sOldControlName = "chk_IORefreshGaugeableValues" Then Return "chk_ICJXRefreshGaugeableValues"

                ' Both the "chkBox_" and "chb_" forms go to one name.
                If sOldControlName = "chkBox_UseMultiplexer" Or sOldControlName = "chb_UseMultiplexer" Then Return "chk_UseMultiplexer"
                ' Channels 1 to 4 keep their digit and gain "ADCMux" in the name.
                If sOldControlName = "chkBox_Channel1" Then Return "chk_ADCMuxChannel1"
                If sOldControlName = "chkBox_Channel2" Then Return "chk_ADCMuxChannel2"
                If sOldControlName = "chkBox_Channel3" Then Return "chk_ADCMuxChannel3"
                If sOldControlName = "chkBox_Channel4" Then Return "chk_ADCMuxChannel4"

                ' The short saved name maps to a text box whose name spells out its meaning in
                ' full words.
                If sOldControlName = "txtBox_skipped" Then Return "tbo_NmbOfIgnoredADCResultOutputs"

                If sOldControlName = "chk_IORefreshGaugeableValues" Then Return "chk_ICJXRefreshGaugeableValues"

                If sOldControlName = "WaitTime1Value" Then Return "tbo_ChargingTimeForTheCapacitorBank"
                If sOldControlName = "WaitTime3Value" Then Return "tbo_BlockingTimeBeforeControllerEnables"
                If sOldControlName = "CutOffTime" Then Return "tbo_BlockingTimeForReclosing"

                If sOldControlName = "Set_Value_A" Then Return "tbo_SetValueA"
                If sOldControlName = "Set_Value_B" Then Return "tbo_SetValueB"
                If sOldControlName = "Set_Value_C" Then Return "tbo_SetValueC"
                If sOldControlName = "Set_Value_D" Then Return "tbo_SetValueD"

                ' Both the plain and the "tbo_DAC_" forms are taken here. Type 51 takes only the
                ' "tbo_DAC_" form, and the other types only the plain one.
                If sOldControlName = "DAC_Offset_1" Or sOldControlName = "tbo_DAC_Offset_1" Then Return "tbo_DACOffset_1"
                If sOldControlName = "DAC_Offset_2" Or sOldControlName = "tbo_DAC_Offset_2" Then Return "tbo_DACOffset_2"
                If sOldControlName = "DAC_Offset_3" Or sOldControlName = "tbo_DAC_Offset_3" Then Return "tbo_DACOffset_3"
                If sOldControlName = "DAC_Offset_4" Or sOldControlName = "tbo_DAC_Offset_4" Then Return "tbo_DACOffset_4"
                If sOldControlName = "DAC_Gain_1" Or sOldControlName = "tbo_DAC_Gain_1" Then Return "tbo_DACGain_1"
                If sOldControlName = "DAC_Gain_2" Or sOldControlName = "tbo_DAC_Gain_2" Then Return "tbo_DACGain_2"
                If sOldControlName = "DAC_Gain_3" Or sOldControlName = "tbo_DAC_Gain_3" Then Return "tbo_DACGain_3"
                If sOldControlName = "DAC_Gain_4" Or sOldControlName = "tbo_DAC_Gain_4" Then Return "tbo_DACGain_4"

                ' These types have four return channels, 1 to 4. Types 14, 10/42/57 and
                ' 8/16/38/48/56 list only channels 1 and 2.
                If sOldControlName = "HighspeedOutputADCMuxControl1" Then Return "HighSpeedReturnChannelPreMuxOut1"
                If sOldControlName = "HighspeedOutputADCMuxControl2" Then Return "HighSpeedReturnChannelPreMuxOut2"
                If sOldControlName = "HighspeedOutputADCMuxControl3" Then Return "HighSpeedReturnChannelPreMuxOut3"
                If sOldControlName = "HighspeedOutputADCMuxControl4" Then Return "HighSpeedReturnChannelPreMuxOut4"

                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If
            Rem replace TS modules
            If iDefinedModuleType = 26 Or iDefinedModuleType = 58 Then     '   ACC_TS, ACC_TS_IG
                If sOldControlName = "" Then Return ""
                If sOldControlName = "" Then Return ""
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            Rem replace extension modules
            If iDefinedModuleType = 70 Or iDefinedModuleType = 71 Or iDefinedModuleType = 72 Then
                ' For the extension modules 70, 71 and 72, this is the only rename among the
                ' module-type checks. Every other name not caught by the common chain reaches the
                ' fallback unchanged.
                If sOldControlName = "chk_SourceThreePhaseSync" Then Return "chk_SourceThreePhaseSyncIsInternal"
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            Rem replace control modules
            If iDefinedModuleType = 19 Or iDefinedModuleType = 45 Or iDefinedModuleType = 31 Or iDefinedModuleType = 49 Or iDefinedModuleType = 65 Or iDefinedModuleType = 67 Or iDefinedModuleType = 73 Then
                ' The control-module types (19, 31, 45, 49, 65, 67, 73) map only Set_Value_A and
                ' _B. For them, _C and _D come back unchanged.
                If sOldControlName = "Set_Value_A" Then Return "tbo_SetValueA"
                If sOldControlName = "Set_Value_B" Then Return "tbo_SetValueB"

                ' The field tolerance band gains "tbo_". No other module-type block maps this
                ' name.
                If sOldControlName = "FieldToleranceBand" Then Return "tbo_FieldToleranceBand"

                ' "SetICM_ID" becomes "tbo_ExpectedICM_SN" here. Type 69, which is not in this
                ' list, renames that same name to "tbo_ExpectedModule_SN".
                If sOldControlName = "SetICM_ID" Then Return "tbo_ExpectedICM_SN"
                ' "Extesion" in the saved name becomes "Extension", and "ID" becomes "SN". Types
                ' 27/43/55 map the X28 and X25 variants of this name.
                If sOldControlName = "SetExtesionModuleID" Then Return "tbo_ExpectedExtensionModuleSN"
                ' The comparator IDs keep their digit. For example, "ComparatorSetModuleID4"
                ' becomes "tbo_ExpectedComparatorModuleSN4".
                If sOldControlName = "ComparatorSetModuleID1" Then Return "tbo_ExpectedComparatorModuleSN1"
                If sOldControlName = "ComparatorSetModuleID2" Then Return "tbo_ExpectedComparatorModuleSN2"
                If sOldControlName = "ComparatorSetModuleID3" Then Return "tbo_ExpectedComparatorModuleSN3"
                If sOldControlName = "ComparatorSetModuleID4" Then Return "tbo_ExpectedComparatorModuleSN4"
                If sOldControlName = "ComparatorSetModuleID5" Then Return "tbo_ExpectedComparatorModuleSN5"

                ' The four external temperature sensors A to D only gain "tbo_". Type 13 does the
                ' same.
                If sOldControlName = "ExtTempSensor_A" Then Return "tbo_ExtTempSensor_A"
                If sOldControlName = "ExtTempSensor_B" Then Return "tbo_ExtTempSensor_B"
                If sOldControlName = "ExtTempSensor_C" Then Return "tbo_ExtTempSensor_C"
                If sOldControlName = "ExtTempSensor_D" Then Return "tbo_ExtTempSensor_D"

                ' For the control-module types, the same saved label becomes
                ' "tbo_WaterMeasurementFlowMeterName1", without the leading zero. Only labels 01
                ' and 02 are mapped here. The module type passed in decides which target a file
                ' gets.
                If sOldControlName = "WaterMeasurementTextLabel01" Then Return "tbo_WaterMeasurementFlowMeterName1"
                If sOldControlName = "WaterMeasurementTextLabel02" Then Return "tbo_WaterMeasurementFlowMeterName2"

                If sOldControlName = "WaitTime1Value" Then Return "tbo_ChargingTimeForTheCapacitorBank"
                If sOldControlName = "WaitTime3Value" Then Return "tbo_BlockingTimeBeforeControllerEnables"
                If sOldControlName = "CutOffTime" Then Return "tbo_BlockingTimeForReclosing"

                ' "_Up" and "_Dw" become the upper and lower 14-bit channel names, and each keeps
                ' its USI number.
                If sOldControlName = "MuxControl_SendingHS_USI1_Up" Then Return "MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits"
                If sOldControlName = "MuxControl_SendingHS_USI1_Dw" Then Return "MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits"
                If sOldControlName = "MuxControl_SendingHS_USI2_Up" Then Return "MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits"
                If sOldControlName = "MuxControl_SendingHS_USI2_Dw" Then Return "MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits"

                If sOldControlName = "LoggerMux01" Then Return "mxctrl_DataLogger01"
                If sOldControlName = "LoggerMux02" Then Return "mxctrl_DataLogger02"
                If sOldControlName = "LoggerMux03" Then Return "mxctrl_DataLogger03"
                If sOldControlName = "LoggerMux04" Then Return "mxctrl_DataLogger04"
                If sOldControlName = "LoggerMux05" Then Return "mxctrl_DataLogger05"
                If sOldControlName = "LoggerMux06" Then Return "mxctrl_DataLogger06"
                If sOldControlName = "LoggerMux07" Then Return "mxctrl_DataLogger07"
                If sOldControlName = "LoggerMux08" Then Return "mxctrl_DataLogger08"
                If sOldControlName = "LoggerMux09" Then Return "mxctrl_DataLogger09"
                If sOldControlName = "LoggerMux10" Then Return "mxctrl_DataLogger10"
                If sOldControlName = "LoggerMux11" Then Return "mxctrl_DataLogger11"
                If sOldControlName = "LoggerMux12" Then Return "mxctrl_DataLogger12"
                If sOldControlName = "LoggerMux13" Then Return "mxctrl_DataLogger13"
                If sOldControlName = "LoggerMux14" Then Return "mxctrl_DataLogger14"
                If sOldControlName = "LoggerMux15" Then Return "mxctrl_DataLogger15"
                If sOldControlName = "LoggerMux16" Then Return "mxctrl_DataLogger16"
                If sOldControlName = "LoggerMux17" Then Return "mxctrl_DataLogger17"
                If sOldControlName = "LoggerMux18" Then Return "mxctrl_DataLogger18"
                If sOldControlName = "LoggerMux19" Then Return "mxctrl_DataLogger19"
                If sOldControlName = "LoggerMux20" Then Return "mxctrl_DataLogger20"

                ' This name already has the "cbo_" prefix but is still renamed, because its words
                ' changed.
                If sOldControlName = "cbo_DigFilterDelay" Then Return "cbo_ElectricalInterlockDigitalFilterDelayValue"

                ' Only an underscore is inserted before "SPI", for channels 1 to 4.
                If sOldControlName = "cbo_SelectConnectedModuleSPI_CH1" Then Return "cbo_SelectConnectedModule_SPI_CH1"
                If sOldControlName = "cbo_SelectConnectedModuleSPI_CH2" Then Return "cbo_SelectConnectedModule_SPI_CH2"
                If sOldControlName = "cbo_SelectConnectedModuleSPI_CH3" Then Return "cbo_SelectConnectedModule_SPI_CH3"
                If sOldControlName = "cbo_SelectConnectedModuleSPI_CH4" Then Return "cbo_SelectConnectedModule_SPI_CH4"

                ' "MuxControlSetValue2" becomes "muxc_SetValueC2" here. Type 69 turns the same
                ' saved name into "MuxControlSetValueC2", without the "muxc_" prefix.
                If sOldControlName = "MuxControlSetValue1" Then Return "muxc_SetValueC1"
                If sOldControlName = "MuxControlActualValue1" Then Return "muxc_ActualValueC1"
                If sOldControlName = "MuxControlSetValue2" Then Return "muxc_SetValueC2"
                If sOldControlName = "MuxControlActualValue2" Then Return "muxc_ActualValueC2"

                ' Difference multiplier controls 1 and 2 gain "dmc_". The groups below each get
                ' their own short prefix: "mmc_", "picc_", "pwmc_" and "wvc_".
                If sOldControlName = "DifferenceMultiplierControl1" Then Return "dmc_DifferenceMultiplierControl1"
                If sOldControlName = "DifferenceMultiplierControl2" Then Return "dmc_DifferenceMultiplierControl2"

                ' "MuxControlAdder1" and "MuxControlAdder2" become summands 1 and 2 of adder 1,
                ' and "AdderControl1" becomes the adder itself, "mmc_Adder1".
                If sOldControlName = "MuxControlAdder1" Then Return "muxc_Adder1Summand1"
                If sOldControlName = "MuxControlAdder2" Then Return "muxc_Adder1Summand2"
                If sOldControlName = "AdderControl1" Then Return "mmc_Adder1"

                ' Both Ud correction mux controls get a "_0_" index, matching the zero-based
                ' "udcc_UdCorrectionControl0" below.
                If sOldControlName = "MuxControlUdCorrectionInValue" Then Return "muxc_UdCorrection_0_CtrlValue"
                If sOldControlName = "MuxControlUdCorrectionActualValue" Then Return "muxc_UdCorrection_0_ActualValue"
                ' The saved index starts at 1, but the target starts at 0: "UdCorrectionControl1"
                ' becomes "udcc_UdCorrectionControl0".
                If sOldControlName = "UdCorrectionControl1" Then Return "udcc_UdCorrectionControl0"

                ' The PWM mux control also gets the index "_0".
                If sOldControlName = "MuxControlPWM" Then Return "muxc_PWMSetValue_0"

                If sOldControlName = "muxc_ICM_LastOptOut" Then Return "muxc_ICM_D63_OptSigSel"     '   Gesehen im TS_SM_MG_MU2_Test_Library_DP2.XML
                If sOldControlName = "muxc_OptExtension_LastOptOut" Then Return "muxc_OptExtD14_OptSigSel"     '   Gesehen im 0117_001.XML

                If sOldControlName = "MuxControlWaterValve" Then Return "muxc_WaterValve"

                If sOldControlName = "PiControllerControl1" Then Return "picc_PIController1"
                If sOldControlName = "PiControllerControl2" Then Return "picc_PIController2"

                If sOldControlName = "PwmControl1" Then Return "pwmc_PWM1"

                If sOldControlName = "WaterValveControl" Then Return "wvc_WaterValveControl"
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            Rem replace CTRL modules with minor update
            If iDefinedModuleType = 24 Or iDefinedModuleType = 32 Or iDefinedModuleType = 33 Or iDefinedModuleType = 25 Or iDefinedModuleType = 34 Or iDefinedModuleType = 35 Or iDefinedModuleType = 36 Or iDefinedModuleType = 50 Or iDefinedModuleType = 62 Then

                ' This block covers controller types 24, 25, 32 to 36, 50 and 62. Every rename in
                ' it applies to all of them, except "SlopeLimiterControl" below.
                If sOldControlName = "ControllerSetValueA" Then Return "tbo_ControllerSetValueA"
                ' Controller set values A to D gain "tbo_". For these types, "Set_Value_X" is
                ' handled separately further down.
                If sOldControlName = "ControllerSetValueB" Then Return "tbo_ControllerSetValueB"
                If sOldControlName = "ControllerSetValueC" Then Return "tbo_ControllerSetValueC"
                If sOldControlName = "ControllerSetValueD" Then Return "tbo_ControllerSetValueD"

                If sOldControlName = "TextPSUName" Then Return "tbo_PSUName"
                ' Each of the three PSU number fields changes its middle word and spells "Nr" out
                ' as "Number".
                If sOldControlName = "TextPSUHerstellerNr" Then Return "tbo_PSUManufacturerNumber"
                If sOldControlName = "TextPSUZeichnungsNr" Then Return "tbo_PSUDrawingNumber"
                If sOldControlName = "TextPSUSerienNr" Then Return "tbo_PSUSerialNumber"
                ' The target shares no word with the saved name, so this line is the only link
                ' between them. Without it, "DisplayMode" would come back unchanged.
                If sOldControlName = "DisplayMode" Then Return "cbo_PSUpolarity"

                ' "SETValueAPhysicalQuantities" becomes the combo box
                ' "cbo_SetValue_PhysicalQuantity_A". "Label_SW_A" below becomes the text box
                ' "tbo_SetValue_PhysicalQuantity_A", and the two differ only in the prefix.
                If sOldControlName = "SETValueAPhysicalQuantities" Then Return "cbo_SetValue_PhysicalQuantity_A"
                If sOldControlName = "SETValueBPhysicalQuantities" Then Return "cbo_SetValue_PhysicalQuantity_B"
                If sOldControlName = "SETValueCPhysicalQuantities" Then Return "cbo_SetValue_PhysicalQuantity_C"
                If sOldControlName = "SETValueDPhysicalQuantities" Then Return "cbo_SetValue_PhysicalQuantity_D"
                If sOldControlName = "ActualValueAPhysicalQuantities" Then Return "cbo_ActualValue_PhysicalQuantity_A"
                If sOldControlName = "ActualValueBPhysicalQuantities" Then Return "cbo_ActualValue_PhysicalQuantity_B"
                If sOldControlName = "ActualValueCPhysicalQuantities" Then Return "cbo_ActualValue_PhysicalQuantity_C"
                If sOldControlName = "ActualValueDPhysicalQuantities" Then Return "cbo_ActualValue_PhysicalQuantity_D"

                If sOldControlName = "TextLoadName" Then Return "tbo_LoadName"
                If sOldControlName = "LoadInductance" Then Return "tbo_LoadInductance"
                ' "LoadResitor" is missing an "s", and the target uses "Resistor".
                If sOldControlName = "LoadResitor" Then Return "tbo_LoadResistor"

                ' The current limits come as positive and negative pairs for the pulse (Imax),
                ' nominal and minimum values.
                If sOldControlName = "CurrentIPosPulseValue" Then Return "tbo_ImaxPositive"
                If sOldControlName = "CurrentINegPulseValue" Then Return "tbo_ImaxNegative"
                If sOldControlName = "CurrentIPosNominalValue" Then Return "tbo_InominalPositive"
                If sOldControlName = "CurrentINegNominalValue" Then Return "tbo_InominalNegative"
                If sOldControlName = "CurrentIPosMinValue" Then Return "tbo_IminPositive"
                If sOldControlName = "CurrentINegMinValue" Then Return "tbo_IminNegative"
                If sOldControlName = "VoltageLoadMax" Then Return "tbo_ULoadMax"
                ' "VoltageLoadNominal" becomes a "10V" value name. So do the primary current and
                ' the bank nominal voltage below, and the DCCT factor with "10Volts".
                If sOldControlName = "VoltageLoadNominal" Then Return "tbo_ULoad10VValue"
                If sOldControlName = "TimeRampUp" Then Return "tbo_MaxRampUp"
                If sOldControlName = "TimeRampDown" Then Return "tbo_MaxRampDown"
                If sOldControlName = "TimeFlattopDuration" Then Return "tbo_MaxFlattop"
                If sOldControlName = "FrequencyMaxRepetionRate" Then Return "tbo_MaxRepetitionRate"

                If sOldControlName = "CurrentTrafoPrimaryCurrent" Then Return "tbo_Ip10VValue"
                If sOldControlName = "TextTransducerRatio" Then Return "tbo_TransducerRatio"
                If sOldControlName = "ResistorIPBurden" Then Return "tbo_IPBurden"
                If sOldControlName = "ResistorIEarthBurden" Then Return "tbo_IEarthBurden"
                If sOldControlName = "VoltageUBankNominal" Then Return "tbo_Ud10VValue"
                If sOldControlName = "VoltageUBankOpenCircuit" Then Return "tbo_UdOpenCircuit"
                If sOldControlName = "WaterflowMain" Then Return "tbo_H2OFlow"
                If sOldControlName = "CurrentDCCTFactor" Then Return "tbo_DCCT10Volts"
                If sOldControlName = "ActualValueBFactor" Then Return "tbo_ActualValueBFactor"
                ' "CopyFactor" becomes a "chk_" check box, and "Genauigkeit_Berechnungsart"
                ' becomes a "cbo_" combo box. Every other name in this stretch becomes a "tbo_"
                ' text box.
                If sOldControlName = "CopyFactor" Then Return "chk_CopyFactor"
                If sOldControlName = "AccuracyBase" Then Return "tbo_AccuracyBase"
                If sOldControlName = "AccuracyExponent" Then Return "tbo_AccuracyExponent"
                If sOldControlName = "Genauigkeit_Berechnungsart" Then Return "cbo_AccuracyCalculation"

                Rem replace CTRL modules with minor update
                If (sOldControlName = "SlopeLimiterControl") And (iDefinedModuleType = 25 Or iDefinedModuleType = 34 Or iDefinedModuleType = 35 Or iDefinedModuleType = 36 Or iDefinedModuleType = 50 Or iDefinedModuleType = 62) Then
                    ' Only types 25, 34, 35, 36, 50 and 62 get the "_C1" suffix. For 24, 32 and
                    ' 33, "SlopeLimiterControl" comes back unchanged. The And here does not
                    ' short-circuit, so every type test runs even when the name differs.
                    Return "SlopeLimiterControl_C1"
                End If

                Rem replace CTRL modules with major update
                If sOldControlName = "AdderControl1" Then Return "mmc_Adder"
                If sOldControlName = "MuxControlAdder1" Then Return "muxc_Adder1Summand1"
                If sOldControlName = "MuxControlAdder2" Then Return "muxc_Adder1Summand2"

                ' For these types, "AdderControl1" became "mmc_Adder" with no number, while the
                ' control-module types map it to "mmc_Adder1". The second adder pair exists only
                ' here.
                If sOldControlName = "AdderControl2" Then Return "mmc_Adder2"
                If sOldControlName = "MuxControlAdder3" Then Return "muxc_Adder2Summand1"
                If sOldControlName = "MuxControlAdder4" Then Return "muxc_Adder2Summand2"

                ' The four logbook filters become check boxes with "Logbook" inserted.
                ' "BringToFrontActive" becomes the foreground check box.
                If sOldControlName = "Filter_Normal" Then Return "chk_LogbookFilterNormal"
                If sOldControlName = "Filter_Error" Then Return "chk_LogbookFilterError"
                If sOldControlName = "Filter_Warning" Then Return "chk_LogbookFilterWarning"
                If sOldControlName = "Filter_Interlock" Then Return "chk_LogbookFilterInterlock"
                If sOldControlName = "BringToFrontActive" Then Return "chk_BringModuleConfigurationToForeground"

                ' The target shares no word with the upper-case saved name, so only this line
                ' links them.
                If sOldControlName = "CHOOSE_USI_MODUL" Then Return "chk_EnableUSIConnectionSetup"

                If sOldControlName = "Label_SW_A" Then Return "tbo_SetValue_PhysicalQuantity_A"
                If sOldControlName = "Label_SW_B" Then Return "tbo_SetValue_PhysicalQuantity_B"
                If sOldControlName = "Label_SW_C" Then Return "tbo_SetValue_PhysicalQuantity_C"
                If sOldControlName = "Label_SW_D" Then Return "tbo_SetValue_PhysicalQuantity_D"

                ' These types send the four "Set_Value_X" names to the remote-control text boxes
                ' rather than to "tbo_SetValueX".
                If sOldControlName = "SetValueActive" Then Return "chk_PSURemoteControlViaPCAAndUSB"
                If sOldControlName = "Set_Value_A" Then Return "tbo_RemoteControlSetValue_A"
                If sOldControlName = "Set_Value_B" Then Return "tbo_RemoteControlSetValue_B"
                If sOldControlName = "Set_Value_C" Then Return "tbo_RemoteControlSetValue_C"
                If sOldControlName = "Set_Value_D" Then Return "tbo_RemoteControlSetValue_D"
                ' Both older forms of the physical-quantity text box end on the same name as
                ' "Label_SW_A" above. If a file holds more than one of them, they share one name
                ' after migration.
                If sOldControlName = "tbo_SetValuePhysicalQuantity_A" Or sOldControlName = "tbo_RemoteControlSetValuePhysicalQuantity_A" Then Return "tbo_SetValue_PhysicalQuantity_A"
                If sOldControlName = "tbo_SetValuePhysicalQuantity_B" Or sOldControlName = "tbo_RemoteControlSetValuePhysicalQuantity_B" Then Return "tbo_SetValue_PhysicalQuantity_B"
                If sOldControlName = "tbo_SetValuePhysicalQuantity_C" Or sOldControlName = "tbo_RemoteControlSetValuePhysicalQuantity_C" Then Return "tbo_SetValue_PhysicalQuantity_C"
                If sOldControlName = "tbo_SetValuePhysicalQuantity_D" Or sOldControlName = "tbo_RemoteControlSetValuePhysicalQuantity_D" Then Return "tbo_SetValue_PhysicalQuantity_D"

                ' There are eight analog and four digital scope channels, and the channel number
                ' is kept as is.
                If sOldControlName = "SCOPE_CHANNEL_1_ACTIV" Then Return "chk_ScopeAnalogChannel_1_Active"
                If sOldControlName = "SCOPE_CHANNEL_2_ACTIV" Then Return "chk_ScopeAnalogChannel_2_Active"
                If sOldControlName = "SCOPE_CHANNEL_3_ACTIV" Then Return "chk_ScopeAnalogChannel_3_Active"
                If sOldControlName = "SCOPE_CHANNEL_4_ACTIV" Then Return "chk_ScopeAnalogChannel_4_Active"
                If sOldControlName = "SCOPE_CHANNEL_5_ACTIV" Then Return "chk_ScopeAnalogChannel_5_Active"
                If sOldControlName = "SCOPE_CHANNEL_6_ACTIV" Then Return "chk_ScopeAnalogChannel_6_Active"
                If sOldControlName = "SCOPE_CHANNEL_7_ACTIV" Then Return "chk_ScopeAnalogChannel_7_Active"
                If sOldControlName = "SCOPE_CHANNEL_8_ACTIV" Then Return "chk_ScopeAnalogChannel_8_Active"

                ' The offsets follow the same 1 to 8 numbering and become "tbo_" text boxes, while
                ' the active flags above become "chk_" check boxes.
                If sOldControlName = "SCOPE_CHANNEL_1_Offset" Then Return "tbo_ScopeAnalogChannel_1_Offset"
                If sOldControlName = "SCOPE_CHANNEL_2_Offset" Then Return "tbo_ScopeAnalogChannel_2_Offset"
                If sOldControlName = "SCOPE_CHANNEL_3_Offset" Then Return "tbo_ScopeAnalogChannel_3_Offset"
                If sOldControlName = "SCOPE_CHANNEL_4_Offset" Then Return "tbo_ScopeAnalogChannel_4_Offset"
                If sOldControlName = "SCOPE_CHANNEL_5_Offset" Then Return "tbo_ScopeAnalogChannel_5_Offset"
                If sOldControlName = "SCOPE_CHANNEL_6_Offset" Then Return "tbo_ScopeAnalogChannel_6_Offset"
                If sOldControlName = "SCOPE_CHANNEL_7_Offset" Then Return "tbo_ScopeAnalogChannel_7_Offset"
                If sOldControlName = "SCOPE_CHANNEL_8_Offset" Then Return "tbo_ScopeAnalogChannel_8_Offset"

                ' The digital channels run 1 to 4, with the same split between "chk_" flags and
                ' "tbo_" offsets.
                If sOldControlName = "SCOPE_Digital_CHANNEL_1_ACTIV" Then Return "chk_ScopeDigitalChannel_1_Active"
                If sOldControlName = "SCOPE_Digital_CHANNEL_2_ACTIV" Then Return "chk_ScopeDigitalChannel_2_Active"
                If sOldControlName = "SCOPE_Digital_CHANNEL_3_ACTIV" Then Return "chk_ScopeDigitalChannel_3_Active"
                If sOldControlName = "SCOPE_Digital_CHANNEL_4_ACTIV" Then Return "chk_ScopeDigitalChannel_4_Active"

                If sOldControlName = "SCOPE_Digital_CHANNEL_1_Offset" Then Return "tbo_ScopeDigitalChannel_1_Offset"
                If sOldControlName = "SCOPE_Digital_CHANNEL_2_Offset" Then Return "tbo_ScopeDigitalChannel_2_Offset"
                If sOldControlName = "SCOPE_Digital_CHANNEL_3_Offset" Then Return "tbo_ScopeDigitalChannel_3_Offset"
                If sOldControlName = "SCOPE_Digital_CHANNEL_4_Offset" Then Return "tbo_ScopeDigitalChannel_4_Offset"

                ' "Aktiv" becomes "Aktive", and the target name ties the element to analog channel
                ' 3.
                If sOldControlName = "Delta_I_Band_Aktiv" Then Return "chk_ScopeAnalogChannel_3_Delta_I_BandAktive"
                If sOldControlName = "DeltaIAverrage_ACTIV" Then Return "chk_Delta_I_AverrageActive"

                ' Mux combo boxes are listed for analog channels 5 to 8 and digital channels 1 to
                ' 4. The leading "ComboBox" becomes "cbo_".
                If sOldControlName = "ComboBoxSCOPE_CHANNEL_5_MUX" Then Return "cbo_ScopeAnalogChannel_5_Mux"
                If sOldControlName = "ComboBoxSCOPE_CHANNEL_6_MUX" Then Return "cbo_ScopeAnalogChannel_6_Mux"
                If sOldControlName = "ComboBoxSCOPE_CHANNEL_7_MUX" Then Return "cbo_ScopeAnalogChannel_7_Mux"
                If sOldControlName = "ComboBoxSCOPE_CHANNEL_8_MUX" Then Return "cbo_ScopeAnalogChannel_8_Mux"

                If sOldControlName = "ComboBoxSCOPE_Digital_CHANNEL_1_MUX" Then Return "cbo_ScopeDigitalChannel_1_Mux"
                If sOldControlName = "ComboBoxSCOPE_Digital_CHANNEL_2_MUX" Then Return "cbo_ScopeDigitalChannel_2_Mux"
                If sOldControlName = "ComboBoxSCOPE_Digital_CHANNEL_3_MUX" Then Return "cbo_ScopeDigitalChannel_3_Mux"
                If sOldControlName = "ComboBoxSCOPE_Digital_CHANNEL_4_MUX" Then Return "cbo_ScopeDigitalChannel_4_Mux"

                ' The three trigger names move from upper or mixed case to the "cbo_" and "tbo_"
                ' style. "TRIGGER_VALUE" becomes a level text box.
                If sOldControlName = "TRIGGER_MODE" Then Return "cbo_ScopeTriggerType"
                If sOldControlName = "Trigger_Channel" Then Return "cbo_ScopeTriggerChannel"
                If sOldControlName = "TRIGGER_VALUE" Then Return "tbo_ScopeTriggerLevel"

                ' The time base becomes the trigger sample time, and its unit follows on the next
                ' line.
                If sOldControlName = "TIME_BASE" Then Return "tbo_ScopeTriggerSampleTime"
                ' The unit control is now a combo box, so the already "tbo_" prefixed name is
                ' renamed to "cbo_" as well.
                If sOldControlName = "TIMEBASE_UNIT" Or sOldControlName = "tbo_ScopeTriggerSampleTimeUnit" Then Return "cbo_ScopeTriggerSampleTimeUnit"

                ' "IntScope" becomes "Scope" and "Activ" becomes "Active". The three TFT channels
                ' and the Y scaling below get "cbo_".
                If sOldControlName = "IntScope_ShowIntScopeOnTFT_Activ" Then Return "chk_Scope_ShowScopeOnTFT_Active"
                If sOldControlName = "ComboBoxIntScopeTFTChannel_1" Then Return "cbo_ScopeTFTChannel_1_Mux"
                If sOldControlName = "ComboBoxIntScopeTFTChannel_2" Then Return "cbo_ScopeTFTChannel_2_Mux"
                If sOldControlName = "ComboBoxIntScopeTFTChannel_3" Then Return "cbo_ScopeTFTChannel_3_Mux"
                If sOldControlName = "ComboBoxIntScopeTFT_Y_Scaling" Then Return "cbo_ScopeTFT_Y_Scaling"

                ' "Auto_TRIGGER" becomes the start/stop check box of the internal scope. The two
                ' names share no word.
                If sOldControlName = "Auto_TRIGGER" Then Return "chk_StartStopInternalScope"

                If sOldControlName = "FunctionGeneratorTriggerSource" Then Return "cbo_FGTriggerSource"
                ' Across the function-generator names, A maps to the top value and B to the
                ' lowermost value.
                If sOldControlName = "FGValueBTimeUnit" Then Return "cbo_FGLowermostValueDurationTimeUnit"
                If sOldControlName = "FGValueATimeUnit" Then Return "cbo_FGTopValueDurationTimeUnit"
                ' The ramp time gains "Rise" in its new name.
                If sOldControlName = "FGRampTime" Then Return "tbo_FGRampRiseTime"
                If sOldControlName = "FGValueBTime" Then Return "tbo_FGLowermostValueDurationTime"
                If sOldControlName = "FGValueATime" Then Return "tbo_FGTopValueDurationTime"
                If sOldControlName = "FGSetValueB" Then Return "tbo_FGLowermostValue"
                If sOldControlName = "FGSetValueA" Then Return "tbo_FGTopValue"
                If sOldControlName = "FGMode" Then Return "cbo_FGModeSelection"

                ' Each diagnosis field accepts both the oldest "Diag..." name and the
                ' "tbo_FSPDiagnostics..." name, and both end on "Diagnosis".
                If sOldControlName = "DiagUSINo" Or sOldControlName = "tbo_FSPDiagnosticsUSINr" Then Return "tbo_FSPDiagnosisUSINr"
                If sOldControlName = "DiagModuleNo" Or sOldControlName = "tbo_FSPDiagnosticsModuleNr" Then Return "tbo_FSPDiagnosisModuleNr"
                If sOldControlName = "DiagFspAdress" Or sOldControlName = "tbo_FSPDiagnosticsFSPAddress" Then Return "tbo_FSPDiagnosisFSPAddress"
                ' Three earlier forms, including the "tbo_FSPDiagnosis" one, go to the "cbo_"
                ' write control.
                If sOldControlName = "DiagFspDataWrWord" Or sOldControlName = "tbo_FSPDiagnosticsFSPDataWrite" Or sOldControlName = "tbo_FSPDiagnosisFSPDataWrite" Then Return "cbo_FSPDiagnosisFSPDataWrite"
                If sOldControlName = "DiagFspDataRdWord" Or sOldControlName = "tbo_FSPDiagnosticsFSPDataRead" Then Return "tbo_FSPDiagnosisFSPDataRead"
                ' The read and write format combo boxes keep "Diagnostics" in the target, unlike
                ' the "Diagnosis" text boxes above.
                If sOldControlName = "DiagRDDataType" Then Return "cbo_FSPDiagnosticsFSPDataReadFormat"
                If sOldControlName = "DiagWRDataType" Then Return "cbo_FSPDiagnosticsFSPDataWriteFormat"
                ' The write length has three sources: the bare name, the same name with "tbo_",
                ' and the "Diagnostics" form.
                If sOldControlName = "DiagFspWRLength" Or sOldControlName = "tbo_DiagFspWRLength" Or sOldControlName = "tbo_FSPDiagnosticsFSPDataWriteLengthInByte" Then Return "tbo_FSPDiagnosisFSPDataWriteLengthInByte"

                If sOldControlName = "DAC_Gain_1" Then Return "tbo_DACGain_1"
                If sOldControlName = "DAC_Gain_2" Then Return "tbo_DACGain_2"
                If sOldControlName = "DAC_Gain_3" Then Return "tbo_DACGain_3"
                If sOldControlName = "DAC_Gain_4" Then Return "tbo_DACGain_4"
                If sOldControlName = "DAC_Offset_1" Then Return "tbo_DACOffset_1"
                If sOldControlName = "DAC_Offset_2" Then Return "tbo_DACOffset_2"
                If sOldControlName = "DAC_Offset_3" Then Return "tbo_DACOffset_3"
                If sOldControlName = "DAC_Offset_4" Then Return "tbo_DACOffset_4"

                ' For controller types, "NumberOfMeasurements" becomes "tbo_ExtRAMCountOfValues".
                ' Types 2, 21, 41 and 52 turn it into "tbo_NumberOfMeasurements" instead.
                If sOldControlName = "NumberOfMeasurements" Then Return "tbo_ExtRAMCountOfValues"

                If sOldControlName = "LoggerMux01" Then Return "mxctrl_DataLogger01"
                If sOldControlName = "LoggerMux02" Then Return "mxctrl_DataLogger02"
                If sOldControlName = "LoggerMux03" Then Return "mxctrl_DataLogger03"
                If sOldControlName = "LoggerMux04" Then Return "mxctrl_DataLogger04"
                If sOldControlName = "LoggerMux05" Then Return "mxctrl_DataLogger05"
                If sOldControlName = "LoggerMux06" Then Return "mxctrl_DataLogger06"
                If sOldControlName = "LoggerMux07" Then Return "mxctrl_DataLogger07"
                If sOldControlName = "LoggerMux08" Then Return "mxctrl_DataLogger08"
                If sOldControlName = "LoggerMux09" Then Return "mxctrl_DataLogger09"
                If sOldControlName = "LoggerMux10" Then Return "mxctrl_DataLogger10"
                If sOldControlName = "LoggerMux11" Then Return "mxctrl_DataLogger11"
                If sOldControlName = "LoggerMux12" Then Return "mxctrl_DataLogger12"
                If sOldControlName = "LoggerMux13" Then Return "mxctrl_DataLogger13"
                If sOldControlName = "LoggerMux14" Then Return "mxctrl_DataLogger14"
                If sOldControlName = "LoggerMux15" Then Return "mxctrl_DataLogger15"
                If sOldControlName = "LoggerMux16" Then Return "mxctrl_DataLogger16"
                If sOldControlName = "LoggerMux17" Then Return "mxctrl_DataLogger17"
                If sOldControlName = "LoggerMux18" Then Return "mxctrl_DataLogger18"
                If sOldControlName = "LoggerMux19" Then Return "mxctrl_DataLogger19"
                If sOldControlName = "LoggerMux20" Then Return "mxctrl_DataLogger20"

                ' For these controller types, any other name keeps the fallback. None of the later
                ' blocks lists these types, so this result is final.
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' Type 69 has two blocks, this one and one further below. A name not renamed here goes
            ' on to the second.
            If iDefinedModuleType = 69 Then        '   TS_CTRL
                ' This block matches the already migrated "tbo_ExpectedICM_SN", not the saved
                ' "SetICM_ID". For type 69, a saved "SetICM_ID" matches nothing and comes back
                ' unchanged, because the control-module block does not run for 69.
                If sOldControlName = "tbo_ExpectedICM_SN" Then Return "tbo_ExpectedModule_SN"
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' The high-speed ADC names for Ch12 and Ch34 gain "tbo_". Types 8/16/38/48/56 do the
            ' same.
            If iDefinedModuleType = 10 Or iDefinedModuleType = 42 Or iDefinedModuleType = 57 Then
                If sOldControlName = "HighspeedADCNameCh12" Then Return "tbo_HighspeedADCNameCh12"
                If sOldControlName = "HighspeedADCNameCh34" Then Return "tbo_HighspeedADCNameCh34"

                Rem ELG_UI-MI
                If sOldControlName = "Comparator_Name_CH1" Then Return "tbo_Comparator_Name_CH1"
                ' The comparator names run CH1 to CH7 and only gain "tbo_".
                If sOldControlName = "Comparator_Name_CH2" Then Return "tbo_Comparator_Name_CH2"
                If sOldControlName = "Comparator_Name_CH3" Then Return "tbo_Comparator_Name_CH3"
                If sOldControlName = "Comparator_Name_CH4" Then Return "tbo_Comparator_Name_CH4"
                If sOldControlName = "Comparator_Name_CH5" Then Return "tbo_Comparator_Name_CH5"
                If sOldControlName = "Comparator_Name_CH6" Then Return "tbo_Comparator_Name_CH6"
                If sOldControlName = "Comparator_Name_CH7" Then Return "tbo_Comparator_Name_CH7"

                If sOldControlName = "WaitTime1Value" Then Return "tbo_ChargingTimeForTheCapacitorBank"
                ' "WaitTime2Value" is mapped only for this block's types and for types
                ' 8/16/38/48/56.
                If sOldControlName = "WaitTime2Value" Then Return "tbo_WaitTime2Value"
                If sOldControlName = "WaitTime3Value" Then Return "tbo_BlockingTimeBeforeControllerEnables"
                If sOldControlName = "CutOffTime" Then Return "tbo_BlockingTimeForReclosing"

                If sOldControlName = "Set_Value_A" Then Return "tbo_SetValueA"
                If sOldControlName = "Set_Value_B" Then Return "tbo_SetValueB"
                If sOldControlName = "Set_Value_C" Then Return "tbo_SetValueC"
                If sOldControlName = "Set_Value_D" Then Return "tbo_SetValueD"

                If sOldControlName = "DAC_Offset_1" Then Return "tbo_DACOffset_1"
                If sOldControlName = "DAC_Offset_2" Then Return "tbo_DACOffset_2"
                If sOldControlName = "DAC_Offset_3" Then Return "tbo_DACOffset_3"
                If sOldControlName = "DAC_Offset_4" Then Return "tbo_DACOffset_4"
                If sOldControlName = "DAC_Gain_1" Then Return "tbo_DACGain_1"
                If sOldControlName = "DAC_Gain_2" Then Return "tbo_DACGain_2"
                If sOldControlName = "DAC_Gain_3" Then Return "tbo_DACGain_3"
                If sOldControlName = "DAC_Gain_4" Then Return "tbo_DACGain_4"

                If sOldControlName = "HighspeedOutputADCMuxControl1" Then Return "HighSpeedReturnChannelPreMuxOut1"
                If sOldControlName = "HighspeedOutputADCMuxControl2" Then Return "HighSpeedReturnChannelPreMuxOut2"

                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' This is the second check for type 69, which also renames "MuxControlSetValue2".
            If iDefinedModuleType = 69 Then
                If sOldControlName = "MuxControlSetValue2" Then Return "MuxControlSetValueC2"
                ' For type 69, only two names are renamed in total: this one and
                ' "tbo_ExpectedICM_SN" above. Every other name not caught by the common chain
                ' comes back unchanged.
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' Types 8, 16, 38, 48 and 56 get the same list as the block above, plus three "chk_"
            ' renames.
            If iDefinedModuleType = 8 Or iDefinedModuleType = 16 Or iDefinedModuleType = 38 Or iDefinedModuleType = 48 Or iDefinedModuleType = 56 Then
                If sOldControlName = "HighspeedADCNameCh12" Then Return "tbo_HighspeedADCNameCh12"
                If sOldControlName = "HighspeedADCNameCh34" Then Return "tbo_HighspeedADCNameCh34"
                Rem ELG_PC-MI
                If sOldControlName = "Comparator_Name_CH1" Then Return "tbo_Comparator_Name_CH1"
                If sOldControlName = "Comparator_Name_CH2" Then Return "tbo_Comparator_Name_CH2"
                If sOldControlName = "Comparator_Name_CH3" Then Return "tbo_Comparator_Name_CH3"
                If sOldControlName = "Comparator_Name_CH4" Then Return "tbo_Comparator_Name_CH4"
                If sOldControlName = "Comparator_Name_CH5" Then Return "tbo_Comparator_Name_CH5"
                If sOldControlName = "Comparator_Name_CH6" Then Return "tbo_Comparator_Name_CH6"
                If sOldControlName = "Comparator_Name_CH7" Then Return "tbo_Comparator_Name_CH7"

                If sOldControlName = "WaitTime1Value" Then Return "tbo_ChargingTimeForTheCapacitorBank"
                If sOldControlName = "WaitTime2Value" Then Return "tbo_WaitTime2Value"
                If sOldControlName = "WaitTime3Value" Then Return "tbo_BlockingTimeBeforeControllerEnables"
                If sOldControlName = "CutOffTime" Then Return "tbo_BlockingTimeForReclosing"

                If sOldControlName = "Set_Value_A" Then Return "tbo_SetValueA"
                If sOldControlName = "Set_Value_B" Then Return "tbo_SetValueB"
                If sOldControlName = "Set_Value_C" Then Return "tbo_SetValueC"
                If sOldControlName = "Set_Value_D" Then Return "tbo_SetValueD"

                If sOldControlName = "DAC_Offset_1" Then Return "tbo_DACOffset_1"
                If sOldControlName = "DAC_Offset_2" Then Return "tbo_DACOffset_2"
                If sOldControlName = "DAC_Offset_3" Then Return "tbo_DACOffset_3"
                If sOldControlName = "DAC_Offset_4" Then Return "tbo_DACOffset_4"
                If sOldControlName = "DAC_Gain_1" Then Return "tbo_DACGain_1"
                If sOldControlName = "DAC_Gain_2" Then Return "tbo_DACGain_2"
                If sOldControlName = "DAC_Gain_3" Then Return "tbo_DACGain_3"
                If sOldControlName = "DAC_Gain_4" Then Return "tbo_DACGain_4"

                ' Types 70 to 72 rename "chk_SourceThreePhaseSync" again, to
                ' "chk_SourceThreePhaseSyncIsInternal". A call for these types never runs that
                ' block.
                If sOldControlName = "SourceThreePhaseSync" Then Return "chk_SourceThreePhaseSync"
                ' These three flags only gain "chk_". They are listed for types 8/16/38/48/56 and
                ' no others.
                If sOldControlName = "ExtBoardD14Mode" Then Return "chk_ExtBoardD14Mode"     '	:		Gesehen 20190204 v-Ctrl SE18_700C+++++	0112_002_SE18_700Cand also in many older ELG:	Warum wohl für ELG neuer notwendig ?????????????????
                If sOldControlName = "SwitchOutputPort" Then Return "chk_SwitchOutputPort"

                If sOldControlName = "HighspeedOutputADCMuxControl1" Then Return "HighSpeedReturnChannelPreMuxOut1"
                If sOldControlName = "HighspeedOutputADCMuxControl2" Then Return "HighSpeedReturnChannelPreMuxOut2"

                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' Type 51 matches only the "tbo_DAC_" forms. A plain "DAC_Gain_1" saved for this type
            ' comes back unchanged.
            If iDefinedModuleType = 51 Then
                If sOldControlName = "tbo_DAC_Gain_1" Then Return "tbo_DACGain_1"
                If sOldControlName = "tbo_DAC_Gain_2" Then Return "tbo_DACGain_2"
                If sOldControlName = "tbo_DAC_Gain_3" Then Return "tbo_DACGain_3"
                If sOldControlName = "tbo_DAC_Gain_4" Then Return "tbo_DACGain_4"
                If sOldControlName = "tbo_DAC_Offset_1" Then Return "tbo_DACOffset_1"
                If sOldControlName = "tbo_DAC_Offset_2" Then Return "tbo_DACOffset_2"
                If sOldControlName = "tbo_DAC_Offset_3" Then Return "tbo_DACOffset_3"
                If sOldControlName = "tbo_DAC_Offset_4" Then Return "tbo_DACOffset_4"
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' For types 27, 43 and 55, the saved names already carry "tbo_", as in
            ' "tbo_WaitTime1Value". The plain names are not mapped for them. Comparator IDs run 1
            ' to 7 here, against 1 to 5 for the control-module types.
            If iDefinedModuleType = 27 Or iDefinedModuleType = 43 Or iDefinedModuleType = 55 Then
                Rem Water control/Control_Outputs
                If sOldControlName = "Set_Value_A" Then Return "tbo_SetValueA"
                ' Set values A to D gain "tbo_", as in the blocks for 14, 21/41/52 and 10/42/57.
                If sOldControlName = "Set_Value_B" Then Return "tbo_SetValueB"
                If sOldControlName = "Set_Value_C" Then Return "tbo_SetValueC"
                If sOldControlName = "Set_Value_D" Then Return "tbo_SetValueD"

                ' "Set" becomes "Expected" and "ID" becomes "SN", the same pattern the extension
                ' and comparator names below follow.
                If sOldControlName = "tbo_SetTS1MU1_ID" Then Return "tbo_ExpectedTS1MU1_SN"

                ' The X28 and X25 suffixes are kept, and "Extesion" becomes "Extension".
                If sOldControlName = "tbo_SetExtesionModuleID_X28" Then Return "tbo_ExpectedExtensionModuleSN_X28"
                If sOldControlName = "tbo_SetExtesionModuleID_X25" Then Return "tbo_ExpectedExtensionModuleSN_X25"

                If sOldControlName = "tbo_ComparatorSetModuleID1" Then Return "tbo_ExpectedComparatorModuleSN1"
                If sOldControlName = "tbo_ComparatorSetModuleID2" Then Return "tbo_ExpectedComparatorModuleSN2"
                If sOldControlName = "tbo_ComparatorSetModuleID3" Then Return "tbo_ExpectedComparatorModuleSN3"
                If sOldControlName = "tbo_ComparatorSetModuleID4" Then Return "tbo_ExpectedComparatorModuleSN4"
                If sOldControlName = "tbo_ComparatorSetModuleID5" Then Return "tbo_ExpectedComparatorModuleSN5"
                If sOldControlName = "tbo_ComparatorSetModuleID6" Then Return "tbo_ExpectedComparatorModuleSN6"
                If sOldControlName = "tbo_ComparatorSetModuleID7" Then Return "tbo_ExpectedComparatorModuleSN7"

                If sOldControlName = "tbo_WaitTime1Value" Then Return "tbo_ChargingTimeForTheCapacitorBank"
                If sOldControlName = "tbo_WaitTime3Value" Then Return "tbo_BlockingTimeBeforeControllerEnables"
                If sOldControlName = "tbo_CutOffTime" Then Return "tbo_BlockingTimeForReclosing"

                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' Type 13 maps water-meter labels 01 to 10 only, with two-digit targets as for types
            ' 12 and 54.
            If iDefinedModuleType = 13 Then
                Rem ELG_RC
                If sOldControlName = "ExtTempSensor_A" Then Return "tbo_ExtTempSensor_A"
                If sOldControlName = "ExtTempSensor_B" Then Return "tbo_ExtTempSensor_B"
                If sOldControlName = "ExtTempSensor_C" Then Return "tbo_ExtTempSensor_C"
                If sOldControlName = "ExtTempSensor_D" Then Return "tbo_ExtTempSensor_D"

                Rem ExtSet_Value_X_modul_X (normaly save / get)
                If sOldControlName = "Set_Value_A" Then Return "tbo_SetValueA"
                ' Type 13 maps only set values A and B, like the control-module types.
                If sOldControlName = "Set_Value_B" Then Return "tbo_SetValueB"

                If sOldControlName = "WaterMeasurementTextLabel01" Then Return "tbo_WaterMeasurementFlowMeterName01"
                If sOldControlName = "WaterMeasurementTextLabel02" Then Return "tbo_WaterMeasurementFlowMeterName02"
                If sOldControlName = "WaterMeasurementTextLabel03" Then Return "tbo_WaterMeasurementFlowMeterName03"
                If sOldControlName = "WaterMeasurementTextLabel04" Then Return "tbo_WaterMeasurementFlowMeterName04"
                If sOldControlName = "WaterMeasurementTextLabel05" Then Return "tbo_WaterMeasurementFlowMeterName05"
                If sOldControlName = "WaterMeasurementTextLabel06" Then Return "tbo_WaterMeasurementFlowMeterName06"
                If sOldControlName = "WaterMeasurementTextLabel07" Then Return "tbo_WaterMeasurementFlowMeterName07"
                If sOldControlName = "WaterMeasurementTextLabel08" Then Return "tbo_WaterMeasurementFlowMeterName08"
                If sOldControlName = "WaterMeasurementTextLabel09" Then Return "tbo_WaterMeasurementFlowMeterName09"
                If sOldControlName = "WaterMeasurementTextLabel10" Then Return "tbo_WaterMeasurementFlowMeterName10"

                ' The "HW" name goes to the upper and "LW" to the lower 14-bit channel. These
                ' names carry no USI number, unlike the control-module pair.
                If sOldControlName = "USIDownchannelHWMuxControl" Then Return "MuxControlUSIHighSpeedTransferChannelUpper14Bits"
                If sOldControlName = "USIDownchannelLWMuxControl" Then Return "MuxControlUSIHighSpeedTransferChannelLower14Bits"
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            ' This block applies to type 18 only.
            If iDefinedModuleType = 18 Then     '    TS_USI
                ' Type 18 gains "tbo_" on its three scaling names and has no other rename.
                If sOldControlName = "VoltageScale" Then Return "tbo_VoltageScale"
                If sOldControlName = "CurrentScale" Then Return "tbo_CurrentScale"
                If sOldControlName = "ScaleFactor" Then Return "tbo_ScaleFactor"
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If

            Rem Start calibration
            If iDefinedModuleType = 29 Or iDefinedModuleType = 44 Or iDefinedModuleType = 53 Or iDefinedModuleType = 66 Then
                ' Types 29, 44, 53 and 66 get only the calibration and output renames.
                If sOldControlName = "Manuell_Calibrate" Or sOldControlName = "chk_CalibrateManually" Or sOldControlName = "chk_CalibrationMode" Then Return "chk_CalibrateManually"
                ' These two lines match the ones for types 2, 14 and 21/41/52. An element saved
                ' under any of these names lands on the same check box for all of those types.
                If sOldControlName = "Output_Set" Or sOldControlName = "chk_X1X2OutputsAreLow" Then Return "chk_X1X2OutputsCurrentState"
                mod_XMLHandling_MigrateControlAndOrElementNames = sOldControlName
            End If
        End If
    End Function
#End Region


End Module
End Namespace
