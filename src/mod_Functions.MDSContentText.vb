' Builds the readable text for the MDS view of one module slot, picked by a USI number and a
' module number from the shared array FriendGlobal_strctModuleInfo.
' mod_Functions_GenerateStringForFrmSetupRichTextBoxMDSContent reads the slot's iAttributes bit
' mask to choose status sentences and a listing of required values against defined or connected
' ones. It then always appends the raw MDS block built by mod_Functions_GenerateStringFromMDSInfo.
' That second function can also be called on its own, with an option for a one-line form. Both
' functions only read the shared array, so its entry for the slot must be filled before either is
' called.
Namespace Power_Config_Advanced
Partial Module mod_Functions

#Region "Module related functions"

    ''' <summary>
    ''' Returns the full report for slot (iUSINr, iModuleNr), built by plain string concatenation in
    ''' a fixed order: a header, one of three sections chosen by iAttributes, and finally the raw
    ''' MDS dump. Every flag test has the form Convert.ToBoolean(iAttributes And flag), which is
    ''' True when the masked value is non-zero. VB's And on Booleans does not short-circuit, so
    ''' every part of each long condition is evaluated.
    ''' </summary>
    Friend Function mod_Functions_GenerateStringForFrmSetupRichTextBoxMDSContent(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As String
        'We determine what should be displayed as MDS information
        '-------------------------------------------------------------------------------

        Dim sRichTextBoxMDSContent As String = "Selected USI No.:" & iUSINr.ToString("00") & " Module No.:" & iModuleNr.ToString("00") & vbNewLine & vbNewLine

        ' The header above uses format "00", so USI 1 and module 3 print as "01" and "03". An
        ' all-zero mask means no flag is set at all. This branch only adds one sentence, and the
        ' report still goes on to the MDS dump at the end.
        If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 0 Then
            ' USI 0 gets the minimum-configuration hint; any other USI gets a diagnostic line
            ' instead.
            If iUSINr = 0 Then
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Using an MFU/MFU SE is the minimum configuration required. " & vbNewLine
            Else
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Something is wrong. The button should not be visible! (Attributes are all zero.)" & vbNewLine
            End If
        Else
            ' This section is for a slot that has some attributes but none of DefinedByAutoConfig,
            ' ModulePhysicallyConnected, FWTooOld, PCATooOld or PCASupportsModuleFW. With no
            ' connected module to compare against, the stored definitions from
            ' MinRequirementsForPCA and RequirementsByConfigFile are listed next to each other.
            If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModulePhysicallyConnected) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.FWTooOld) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCATooOld) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCASupportsModuleFW) Then
                'There is no module connected per se or we just piss around in offline mode. Then there are no attributes yet. We therefore display the entire module definition for reference.
                'Or the module was defined by means of a configuration file and is not physically connected.
                sRichTextBoxMDSContent = sRichTextBoxMDSContent &
                                         "You are in offline mode or no module is connected to this USI." & vbNewLine &
                                         "It can not be guaranteed that the defined module fits together with the one actually connected." & vbNewLine &
                                         "If there is an USB connection between PCA and MFU, try to make a comparison between the PCA moduledefinition and any actually connected module with ""Compare expected USI module connection""." & vbNewLine & vbNewLine

                ' The four combinations of DefinedByConfigurationFile and DefinedByUser are
                ' handled in turn: user only, both, file only, and neither, which falls to the
                ' Else diagnostic. Both flags together are reported as a file definition this PCA
                ' can serve. File without user means the file asked for a module version this PCA
                ' does not support.
                If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) Then
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was user defined." & vbNewLine & vbNewLine &
                                             "PCA would support the module if the correct firmware is installed on it." & vbNewLine & vbNewLine

                ElseIf Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) Then
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was defined by means of a configuration file." & vbNewLine & vbNewLine &
                                             "PCA would support the module if the correct firmware is installed on it." & vbNewLine & vbNewLine

                ElseIf Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) Then
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was defined by means of a configuration file." & vbNewLine & vbNewLine &
                                             "But the current version of PCA does not support the module version specified in the configuration file." & vbNewLine & vbNewLine

                Else
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Something is really wrong. We should not be here. (ModuleDefineByConfigFile, ByAutoCongig and ByUser are all FALSE.)" & vbNewLine & vbNewLine

                End If

                ' Both descriptions are printed whichever definition flags led here, so the two
                ' rows can be compared line by line.
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "User/PCA defined module                     : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.sPCADescriptionLong & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Configuration file defined module           : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile.sPCADescriptionLong & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "---------------------------------------------" & vbNewLine

                ' Class and sub-class use format "00", so 7 prints as "07".
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "User/PCA required module class              : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleClass.ToString("00") & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Configuration file required module class    : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile.iModuleClass.ToString("00") & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "---------------------------------------------" & vbNewLine

                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "User/PCA required sub class                 : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleSubClass.ToString("00") & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Configuration file required sub class       : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile.iModuleSubClass.ToString("00") & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "---------------------------------------------" & vbNewLine

                ' Hardware releases are formatted with one decimal, so 3 prints as "3.0". The
                ' comma replacement turns the output of cultures that use a decimal comma, such as
                ' "3,0", into "3.0". The date uses the default DateTime.ToString of the current
                ' culture.
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "User/PCA required hardware release          : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dHWRelease.ToString("0.0").Replace(",", ".") & " - " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dtHWReleaseDate.ToString & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Configuration file  hardware release        : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile.dHWRelease.ToString("0.0").Replace(",", ".") & " - " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile.dtHWReleaseDate.ToString & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "---------------------------------------------" & vbNewLine

                ' The firmware release gets a literal ".x" suffix, so 4.1 is shown as "4.1.x",
                ' leaving the third part open.
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "User/PCA required firmware release          : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dFWRelease.ToString("0.0").Replace(",", ".") & ".x" & vbNewLine
                sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Configuration file required firmware release: " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile.dFWRelease.ToString("0.0").Replace(",", ".") & ".x" & vbNewLine

            Else
                ' Starts False and is set only by the connected-but-undefined case below. Once
                ' set, it suppresses the whole detail listing at the end of this section.
                Dim bSkipModuleDetails As Boolean = False

                ' Case A: a module is physically connected, but none of the three definition flags
                ' (AutoConfig, user, configuration file) is set.
                If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModulePhysicallyConnected) Then
                    'A module is physically connected, but it has not yet been defined by the PCA. There is no module definition file yet. In this case, we display what the PCA still requires.
                    '---------------------------------------------------------------------

                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA has not yet defined a module for this connection, but one is connected on the hardware side." & "If necessary, define a module using PCA." & vbNewLine & vbNewLine

                    ' With none of FWTooOld, PCASupportsModuleFW and PCATooOld set, there is no
                    ' firmware support status to report. The diagnostic is written and
                    ' bSkipModuleDetails is raised.
                    If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.FWTooOld) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCASupportsModuleFW) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCATooOld) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Something is really wrong. We should not be here." & "(FWTooOld, PCASupportsModuleFW and PCATooOld are all FALSE.)" & vbNewLine & vbNewLine
                        bSkipModuleDetails = True
                    End If

                ElseIf Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModulePhysicallyConnected) Then
                    'A module is connected now and has already been defined in the PCA. We have to display more detailed information on the defined and connected module, if applicable.
                    '-----------------------------------------------------------------------------------------------------
                    If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Actually, no module is defined, we shouldn't be here!" & "(DefinedByAutoConfig, ByUser an By ConfigurationFile are all FALSE.)" & vbNewLine & vbNewLine

                    ElseIf Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        ' This branch runs for a connected module with at least one definition
                        ' flag, because Case A took the connected case with none. Each ElseIf
                        ' matches one combination of the three definition flags. Combinations that
                        ' have both DefinedByAutoConfig and DefinedByConfigurationFile match none
                        ' of them and add no sentence.
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was defined by means of a configuration file." & "However, no suitable PCA definition was found." & vbNewLine & vbNewLine

                    ElseIf Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was defined by the user." & vbNewLine & vbNewLine

                    ElseIf Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        ' User and configuration file together are reported as a
                        ' configuration-file definition, the same rule as in the offline section
                        ' above.
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was defined by means of a configuration file." & vbNewLine & vbNewLine

                    ElseIf Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was defined using AutoConfig. However, no suitable PCA definition was found." & vbNewLine & vbNewLine

                    ElseIf Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        ' AutoConfig together with user is reported as AutoConfig having a
                        ' matching PCA description. AutoConfig alone, in the branch before, is
                        ' reported as no match found.
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The module was defined using AutoConfig. PCA has a suitable module description." & vbNewLine & vbNewLine

                    End If
                    ' When the PCA type number equals cPCAModuleType_Disabled there is nothing to
                    ' compare against. The hardware, class and sub-class verdicts are replaced by
                    ' one sentence.
                    If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = enum_PCAModuleTypeNumber.cPCAModuleType_Disabled Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "No module definition is available for the connected module in this PCA version." & vbNewLine & vbNewLine
                    Else
                        ' ModuleUpToDate is read as it was set elsewhere; this code only turns the
                        ' flag into a sentence about the hardware release.
                        If Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleUpToDate) Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have the same hardware release." & vbNewLine & vbNewLine
                        Else
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have NOT the same hardware release." & vbNewLine & vbNewLine
                        End If

                        ' ModuleClassIsEqual and ModuleSubClassIsEqual give four combinations, and
                        ' each has its own sentence, so exactly one line is added here.
                        If Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleClassIsEqual) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleSubClassIsEqual) Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have the same class and sub-class." & vbNewLine & vbNewLine
                        ElseIf Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleClassIsEqual) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleSubClassIsEqual) Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have the same class, but NOT the same sub-class" & vbNewLine & vbNewLine
                        ElseIf Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleClassIsEqual) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleSubClassIsEqual) Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have the same sub-class, but NOT the same class." & vbNewLine & vbNewLine
                        ElseIf Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleClassIsEqual) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModuleSubClassIsEqual) Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have NOT the same class and sub-class." & vbNewLine & vbNewLine
                        End If
                    End If

                    ' Firmware is compared numerically between Connected and MinRequirementsForPCA
                    ' whenever the PCA type number is non-zero. Major and minor are judged
                    ' separately, not as one version. For example, connected 5.3 against defined
                    ' 4.7 yields both the "major GREATER" and the "minor SMALER" sentences.
                    If CInt(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber) <> 0 Then
                        If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMajorRelease = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMajorRelease Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have the same firmware major release." & vbNewLine & vbNewLine
                        ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMajorRelease > FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMajorRelease Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected module firmware major release is GREATER than the defined one." & vbNewLine & "Define a newer version of the module with PCA or connect a module with an older firmware." & vbNewLine & vbNewLine
                        ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMajorRelease < FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMajorRelease Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected module firmware major release is SMALER than the defined one." & vbNewLine & "The SW configuration DOES NOT match the HW one" & vbNewLine & vbNewLine

                        Else
                            'That should never ever happen
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "We should not be here. (.Connected.iFWMajorRelease is neither greater, smaller nor equal to .MinRequirementsForPCA.iFWMajorRelease)" & vbNewLine & vbNewLine
                        End If

                        ' The same three-way test is applied to the minor release. It runs even
                        ' when the major releases already differ.
                        If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMinorRelease = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMinorRelease Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected and defined modules have the same firmware minor release." & vbNewLine & vbNewLine
                        ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMinorRelease > FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMinorRelease Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected module firmware minor release is GREATER than the defined one." & vbNewLine & "Define a newer version of the module with PCA or connect a module with an older firmware." & vbNewLine & vbNewLine
                        ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMinorRelease < FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMinorRelease Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "The connected module firmware minor release is SMALER than the defined one." & vbNewLine & "The SW configuration DOES NOT match the HW one" & vbNewLine & vbNewLine
                        Else
                            'That should never ever happen
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "We should not be here. (.Connected.iFWMinorRelease is neither greater, smaller nor equal to .MinRequirementsForPCA.iFWMinorRelease)" & vbNewLine & vbNewLine
                        End If
                    End If
                End If

                ' The detail listing runs on every path of this section except the skip case. That
                ' includes slots that are not physically connected but carry flags such as
                ' DefinedByAutoConfig or FWTooOld. For those slots the support verdict below is
                ' left out and only the rows are printed.
                If Not bSkipModuleDetails Then
                    If Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.ModulePhysicallyConnected) Then
                        ' One of the three flags FWTooOld, PCASupportsModuleFW and PCATooOld is
                        ' expected to be set alone. Each single-flag pattern has its own message.
                        ' Any other combination, including two flags at once, ends in the Else
                        ' diagnostic.
                        If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.FWTooOld) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCASupportsModuleFW) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCATooOld) Then
                            ' The supported case also names the connected module through
                            ' Connected.sPCADescriptionLong.
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "This PCA version supports the firmware of the currently connected module." & vbNewLine & "(" & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionLong & ")" & vbNewLine & vbNewLine

                        ElseIf Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.FWTooOld) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCASupportsModuleFW) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCATooOld) Then
                            ' By the messages, PCATooOld alone means the module firmware is newer
                            ' than this PCA handles. FWTooOld alone, in the next branch, means the
                            ' firmware is older than this PCA still supports.
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Unfortunately, this version of PCA is too old and does not yet support the FW used in" & vbNewLine & "the connected module. Please use the latest PCA version." & vbNewLine & vbNewLine

                        ElseIf Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.FWTooOld) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCASupportsModuleFW) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.PCATooOld) Then
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Unfortunately, the firmware in the module is too old. This version of PCA no longer supports the module firmware. Please update the module firmware to the latest version." & vbNewLine & vbNewLine
                        Else
                            sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Something is really wrong. We should not be here. (FWTooOld, PCASupportsModuleFW and PCATooOld are all FALSE.)" & vbNewLine & vbNewLine

                        End If
                    End If

                    ' Each PCA row below uses the same three-step choice: "not yet defined" when
                    ' no definition flag is set, "PCA doesn't support the module" when
                    ' MinRequirementsForPCA.dHWRelease is 0, and the real value otherwise. The
                    ' hardware release therefore acts as the marker for all four PCA rows,
                    ' including class, sub-class and firmware.
                    If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA defined module               : none - not yet defined" & vbNewLine

                    ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dHWRelease = 0 Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA defined module               : none - PCA doesn't support the module" & vbNewLine

                    Else
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA defined module               : " &
                                                 FriendGlobal_strctModuleInfo(iUSINr,
                                                                              iModuleNr).MinRequirementsForPCA.
                                                     sPCADescriptionLong & vbNewLine
                    End If

                    ' Connected values are printed whatever the definition state, each right after
                    ' its PCA row and followed by a separator line.
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Connected module                 : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionLong & vbNewLine
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "----------------------------------" & vbNewLine

                    If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required module class        : none - not yet defined" & vbNewLine

                    ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dHWRelease = 0 Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required module class        : none - PCA doesn't support the module" & vbNewLine

                    Else
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required module class        : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleClass.ToString("00") & vbNewLine

                    End If

                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Connected module class           : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleClass.ToString("00") & vbNewLine
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "----------------------------------" & vbNewLine

                    If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required sub class           : none - not yet defined" & vbNewLine

                    ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dHWRelease = 0 Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required sub class           : none - PCA doesn't support the module" & vbNewLine

                    Else
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required sub class           : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleSubClass.ToString("00") & vbNewLine

                    End If

                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Connected module sub class       : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleSubClass.ToString("00") & vbNewLine
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "----------------------------------" & vbNewLine

                    If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required hardware release    : none - not yet defined" & vbNewLine

                    ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dHWRelease = 0 Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required hardware release    : none - PCA doesn't support the module" & vbNewLine

                    Else
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required hardware release    : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dHWRelease.ToString("0.0").Replace(",", ".") & " - " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dtHWReleaseDate.ToString & vbNewLine
                    End If

                    ' The connected hardware release uses the same "0.0" format and comma
                    ' replacement as the required one, so both rows read alike.
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Connected module hardware release: " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dHWRelease.ToString("0.0").Replace(",", ".") & " - " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dtHWReleaseDate.ToString & vbNewLine
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "----------------------------------" & vbNewLine

                    If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByAutoConfig) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByUser) And Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And enum_eModuleAttributes.DefinedByConfigurationFile) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required firmware release    : none - not yet defined" & vbNewLine

                    ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dHWRelease = 0 Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required firmware release    : none - PCA doesn't support the module " & vbNewLine

                    Else
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "PCA required firmware release    : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dFWRelease.ToString("0.0").Replace(",", ".") & ".x" & vbNewLine
                    End If

                    ' The connected firmware is read from the raw MDS hex strings, not from
                    ' Connected. The major field, the first two characters of the minor field, and
                    ' the two characters returned by mod_Functions_StringRight are each parsed as
                    ' base 16 and printed in decimal. For example, major "0A" with minor parts
                    ' "0C" and "03" prints "10.12.3". Convert.ToUInt32 throws FormatException on
                    ' text that is not hexadecimal. Substring(0, 2) throws if the minor field is
                    ' shorter than two characters.
                    sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Connected module firmware release: " &
                                             CStr(System.Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16)) & "." &
                                             CStr(System.Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease.Substring(0, 2), 16)) & "." &
                                             CStr(System.Convert.ToUInt32(mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease, 2), 16))

                    ' The firmware line above has no trailing newline, so both branches end it.
                    ' The note is added only when all three conditions hold. The short description
                    ' must be exactly "MFU", "MFU SE" or "ICM III". The major release must parse
                    ' to 7 or more. The first minor pair must parse to 0. For example, major "08"
                    ' with a minor field starting "00" gets the note, while major "06" does not.
                    ' Because VB's And and Or do not short-circuit, the hex fields are parsed for
                    ' every description.
                    If (FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionShort = "MFU" Or FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionShort = "MFU SE" Or FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionShort = "ICM III") And System.Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16) >= 7 And (System.Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease.Substring(0, 2), 16) = 0) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & " (Minor release fixed for compatibility.)" & vbNewLine

                    Else
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & vbNewLine

                    End If

                    ' Only the first slot, USI 0 and module 0, gets the NiosII software version
                    ' from ProjectWideVariables.sNiosII_SW_Version.
                    If (iUSINr = 0) And (iModuleNr = 0) Then
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "----------------------------------" & vbNewLine
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "NiosII SW Version: " & ProjectWideVariables.sNiosII_SW_Version & vbNewLine
                        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "----------------------------------" & vbNewLine
                    End If
                End If

            End If
        End If

        ' Every path, including the zero-attribute one, continues here, so the report always ends
        ' with the raw MDS block.
        sRichTextBoxMDSContent = sRichTextBoxMDSContent & vbNewLine

        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Module MDS:" & vbNewLine
        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "Hint: Values with (h) are to be understood as hexadecimal." & vbNewLine
        sRichTextBoxMDSContent = sRichTextBoxMDSContent & "==========================================================" & vbNewLine

        ' The default bDontAddLineFeed = False puts one MDS field per line. When no real module is
        ' detected, the callee returns a single sentence instead, which then appears under this
        ' header.
        sRichTextBoxMDSContent = sRichTextBoxMDSContent & mod_Functions_GenerateStringFromMDSInfo(iUSINr, iModuleNr) & vbNewLine

        Return sRichTextBoxMDSContent

    End Function

    ''' <summary>
    ''' Formats the raw MDS strings of one slot as labelled fields, but only when
    ''' mod_Functions_CheckIfARealModuleIsConnected returns True; otherwise a fixed sentence is
    ''' returned. Most fields are copied as stored. Only the release, date, USI and speed fields are
    ''' parsed or split.
    ''' </summary>
    Friend Function mod_Functions_GenerateStringFromMDSInfo(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, Optional ByVal bDontAddLineFeed As Boolean = False) As String
        If mod_Functions_CheckIfARealModuleIsConnected(iUSINr, iModuleNr) = True Then
            Dim sNewline As String
            ' bDontAddLineFeed = True joins all fields with " / " for a one-line form. The
            ' separator is also added after the last field, so that form ends in " / ".
            If bDontAddLineFeed Then
                sNewline = " / "
            Else
                sNewline = vbNewLine
            End If
            Dim sTextboxContent As String = ""

            ' Class, sub-class, description, FSP count, serial, vendor ID and product ID are
            ' copied verbatim, so they print exactly as the MDS strings hold them.
            sTextboxContent = sTextboxContent &
                              "Module Class    (h): " &
                              FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass & sNewline
            sTextboxContent = sTextboxContent & "Module Sub Class(h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass & sNewline
            sTextboxContent = sTextboxContent & "Description        : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sDescription & sNewline
            sTextboxContent = sTextboxContent & "Number of FSPs  (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_INmbsOfFSPs & sNewline
            sTextboxContent = sTextboxContent & "SerialNr        (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_ISerial & sNewline
            sTextboxContent = sTextboxContent & "VendorID        (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wVendorID & sNewline
            sTextboxContent = sTextboxContent & "ProductID       (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_IProductID & sNewline
            sTextboxContent = sTextboxContent & "VendorID        (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wVendorID & sNewline
            ' Release fields are parsed from base 16 and printed in decimal, padded to two digits:
            ' "0A" gives "10" and "05" gives "05". Unlike the verbatim fields, these throw
            ' FormatException if the stored text is not hexadecimal.
            sTextboxContent = sTextboxContent & "HWMajorRelease  (h): " &
                              System.Convert.ToUInt32(
                                  FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16).
                                  ToString().PadLeft(2, "0"c) & sNewline
            sTextboxContent = sTextboxContent & "HWMinorRelease  (h): " &
                              System.Convert.ToUInt32(
                                  FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16).
                                  ToString().PadLeft(2, "0"c) & sNewline
            ' The date string is split into its first two characters, the next two, and the two
            ' returned by mod_Functions_StringRight, joined by dots, so "ABCDEF" becomes
            ' "AB.CD.EF". Substring(2, 2) needs at least four characters, or it throws
            ' ArgumentOutOfRangeException.
            sTextboxContent = sTextboxContent & "HWDate             : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate.Substring(0, 2) & "." &
                              FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate.Substring(2, 2) & "." &
                              mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate, 2) & sNewline

            sTextboxContent = sTextboxContent & "FWMajorRelease  (h): " &
                              System.Convert.ToUInt32(
                                  FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16).
                                  ToString().PadLeft(2, "0"c) & sNewline
            ' The minor firmware field holds two parts. Its first two characters and its last two
            ' are parsed separately, and each is padded to two digits, so "0C03" prints "12.03".
            ' The report function splits the field the same way but prints the parts unpadded.
            sTextboxContent = sTextboxContent & "FWMinorRelease  (h): " &
                              System.Convert.ToUInt32(
                                  FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease.Substring(0, 2), 16).ToString().PadLeft(2, "0"c) & "." &
                              System.Convert.ToUInt32(mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease, 2), 16).ToString().PadLeft(2, "0"c) &
                              sNewline
            ' The firmware date uses the same three-part split and length need as HWDate.
            sTextboxContent = sTextboxContent & "FWDate             : " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate.Substring(0, 2) & "." &
                              FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate.Substring(2, 2) & "." &
                              mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate, 2) & sNewline

            ' The USI field is shown as its first character, a dot and the one character from
            ' mod_Functions_StringRight, with no parsing.
            sTextboxContent = sTextboxContent & "USI             (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wUSI.Substring(0, 1) &
                              "." & mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wUSI, 1) & sNewline
            ' The raw string is printed first, then converted with Convert.ToInt32 from base 16,
            ' like the release fields above, before the lookup.
            sTextboxContent = sTextboxContent & "DeviceMaxSpeed  (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_bDeviceMaxSpeed & " => max. bit rate : " &
                              mod_Functions_DefinitionDeviceMaxSpeed(
                                  System.Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_bDeviceMaxSpeed, 16)) &
                              sNewline
            ' This is the raw MDS attribute string, a different field from the iAttributes mask
            ' that drives the report function.
            sTextboxContent = sTextboxContent & "wAttributes     (h): " & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wAttributes & sNewline

            Return sTextboxContent
        Else
            ' Returned the same way in both modes, so callers get no separator or line ending on
            ' this path.
            Return "No module connected to the hardware could be detected. It is therefore not possible to display the MDS associated with the module."
        End If
    End Function

#End Region

End Module
End Namespace
