Namespace Power_Config_Advanced
Partial Module mod_Functions
    'This module contains general functions.

#Region "Functions: Everything related to ModuleInfo_MDS, ModuleInfo_Connected, ModuleInfo_MinRequirementsForPCA and AvailableModulesDefinition"

    ''' <summary>
    ''' This function fills all needed values into ModuleInfo structure.
    ''' </summary>
    ''' <param name="iUSINr"></param>
    ''' <param name="iModuleNr"></param>
    ''' <returns></returns>
    ''' <remarks>29.08.2012 Sub created</remarks>
    Friend Function mod_Functions_ConvertMDSStringsAndFillModuleInfoConnected(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Boolean
        Const csCenturyPrefix As String = "20"

        Dim sModuleDayStringXX As String
        Dim sModuleMonthStringXX As String
        Dim sModuleYearStringXX As String
        Dim iPCATypeNr As Int32 = 0

        '1. Only if available:   iPCATypeNr
        '2. Only if available:   strctAvailableModulesDefinition.iFWMinorRelease
        '3. Only if available:   strctAvailableModulesDefinition.sPCADescriptionLong
        '4. Only if available:   strctAvailableModulesDefinition.sPCADescriptionShort
        '5. Always available:    strctAvailableModulesDefinition.iModuleClass
        '6. Always available:    strctAvailableModulesDefinition.iModuleSubClass
        '7  Always available:    strctAvailableModulesDefinition.iHWMajorRelease
        '8. Always available:    strctAvailableModulesDefinition.iHWMinorRelease
        '9. Always available:    strctAvailableModulesDefinition.iFWMajorRelease

        Dim Found As Boolean = False
        ' Both stay 0 unless a candidate with the same FW major or the simulation branch sets
        ' them. That 0 is then written to Connected.iFWMinorRelease and shown in the error text.
        Dim FWMinor As UInt32
        Dim FWMajor As UInt32
        Dim bModuleFoundButHWToOld As Boolean = False

        '--------------------------------------------------------------------------------------------
        'Compare module data with PCA data. If PCA Typenumber is unequal to 0, then all values are
        'woth comparing with the information from PCA file.
        '--------------------------------------------------------------------------------------------
        For i As Integer = 0 To Convert.ToInt32(System.Enum.GetValues(GetType(enum_PCAModuleTypeNumber)).Length - 1) 'Loop through all modules available entries in PCA
            ' The loop covers as many entries as enum_PCAModuleTypeNumber has values, so
            ' FriendGlobal_strctAvailableModulesDefinition must hold at least that many. MDS
            ' fields are parsed as hex ("1B" gives 27). VB And evaluates every part, so each
            ' string must be valid hex or a FormatException leaves the function.
            If Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass, 16) = FriendGlobal_strctAvailableModulesDefinition(i).iModuleClass And _
                Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass, 16) = FriendGlobal_strctAvailableModulesDefinition(i).iModuleSubClass And _
                Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16) = FriendGlobal_strctAvailableModulesDefinition(i).iHWMajorRelease And _
                Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16) >= FriendGlobal_strctAvailableModulesDefinition(i).iHWMinorRelease Then
                '---------------------------------------------------------------------------
                'Debug HW/firmware version of simulation modules
                If Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16) = 255 Then
                    'Simulation module or error module
                    'FW needs to be set manually unless MFU simulation which returns the FW version
                    'Find out which is the highest FW technology version available to emulate or 255 = error module
                    iPCATypeNr = 0
                    ' MaxFW starts at 0 and the test below needs strictly greater. Entries with FW
                    ' minor 0 never win, and ties keep the first. With no positive minor, the
                    ' outer entry i is used.
                    Dim MaxFW As Int32 = 0
                    Dim MaxFWType As Int32 = i
                    For j As Integer = 0 To Convert.ToInt32(System.Enum.GetValues(GetType(enum_PCAModuleTypeNumber)).Length - 1) 'Loop through all modules availalbe entries in PCA
                        If Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass, 16) = FriendGlobal_strctAvailableModulesDefinition(j).iModuleClass And _
                            Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass, 16) = FriendGlobal_strctAvailableModulesDefinition(j).iModuleSubClass And _
                            Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16) = FriendGlobal_strctAvailableModulesDefinition(j).iHWMajorRelease And _
                            Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16) >= FriendGlobal_strctAvailableModulesDefinition(j).iHWMinorRelease Then
                            If FriendGlobal_strctAvailableModulesDefinition(j).iFWMinorRelease > MaxFW Then
                                MaxFW = FriendGlobal_strctAvailableModulesDefinition(j).iFWMinorRelease
                                MaxFWType = j
                            End If
                        End If
                    Next
                    If Found = False Then
                        iPCATypeNr = MaxFWType
                        ' A module reporting FW major 0xFF counts as found and gets bit 512
                        ' whatever its FW minor. FWMinor and FWMajor are forced to 255, so
                        ' dFWRelease becomes 255.255.
                        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 512
                        FWMinor = &HFF
                        FWMajor = &HFF
                        Found = True
                    End If
                Else
                    'Find out which module type description fits best (see F_WI_PCA_Class)
                    'A module of type FB could also have a class FA and subclass F1 and no FB in firmware but instead FA and F1
                    'FWMinor is 2 digits for the FW release, FWMajor is first digit of FWMinor
                    iPCATypeNr = 0
                    For j As Integer = 0 To Convert.ToInt32(System.Enum.GetValues(GetType(enum_PCAModuleTypeNumber)).Length - 1) 'Loop through all modules available entries in PCA
                        If Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass, 16) = FriendGlobal_strctAvailableModulesDefinition(j).iModuleClass And _
                           Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass, 16) = FriendGlobal_strctAvailableModulesDefinition(j).iModuleSubClass And _
                           Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16) = FriendGlobal_strctAvailableModulesDefinition(j).iHWMajorRelease And _
                           Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16) >= FriendGlobal_strctAvailableModulesDefinition(j).iHWMinorRelease Then
                            If Not Found And Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16) = FriendGlobal_strctAvailableModulesDefinition(j).iFWMajorRelease Then
                                ' iPCATypeNr takes every candidate with the same FW major before
                                ' its minor is checked. With no exact minor it keeps the last such
                                ' candidate, and the "Update PCA" branch reports that one. The
                                ' byte-order test below reads entry i's sPCADescriptionShort, not
                                ' entry j's, and calls Contains on it, so that string must not be
                                ' Nothing.
                                iPCATypeNr = j
                                'sFWMinorRelease includes Minor Release and Revision Level!
                                'For mfu the 2 first digits are minor/revision, the last digit is the release number 5.00 = 50
                                If (FriendGlobal_strctAvailableModulesDefinition(i).sPCADescriptionShort.Contains("MFU") Or FriendGlobal_strctAvailableModulesDefinition(i).sPCADescriptionShort.Contains("ICM III")) And _
                                   Not FriendGlobal_strctAvailableModulesDefinition(i).sPCADescriptionShort.Contains("LWL") And _
                                   Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16) >= 7 And _
                                   Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease.Substring(0, 2), 16) = 0 Then
                                    'MFU Firmware 7.xx before 7.04 are wrong
                                    FWMinor = Convert.ToUInt32(mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease, 2), 16)
                                    ' For MFU or ICM III (not LWL) with FW major 7 or higher and a
                                    ' zero leading pair, the roles swap: the pair from
                                    ' mod_Functions_StringRight becomes FWMinor and the leading
                                    ' pair becomes FWMajor, which is then 0.
                                    FWMajor = Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease.Substring(0, 2), 16)
                                Else
                                    ' Normal order: the first two hex characters become FWMinor
                                    ' ("0A" gives 10) and the pair from mod_Functions_StringRight
                                    ' becomes FWMajor. s_wFWMinorRelease needs at least two
                                    ' characters, or Substring throws.
                                    FWMinor = Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease.Substring(0, 2), 16)
                                    FWMajor = Convert.ToUInt32(mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease, 2), 16)
                                End If
                                ' The FW minor must match exactly. A newer minor with no entry of
                                ' its own stays not Found and ends in the "Update PCA" branch.
                                If FWMinor = FriendGlobal_strctAvailableModulesDefinition(j).iFWMinorRelease Then
                                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 512
                                    Found = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                End If
                ' iPCATypeNr 0 is treated as "no type" here, so the definition at index 0 is never
                ' assigned to a module. A match found at index 0 falls through to the Else branch
                ' and gets bit 256 on top of 512.
                If Found And iPCATypeNr <> 0 Then
                    'PCA file found a suiteable module
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iPCAModuleTypeNumber = FriendGlobal_strctAvailableModulesDefinition(iPCATypeNr).iPCAModuleTypeNumber
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionLong = FriendGlobal_strctAvailableModulesDefinition(iPCATypeNr).sPCADescriptionLong
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionShort = FriendGlobal_strctAvailableModulesDefinition(iPCATypeNr).sPCADescriptionShort
                ElseIf Not Found And iPCATypeNr <> 0 Then
                    'PCA file suggests module but FW too old
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iPCAModuleTypeNumber = FriendGlobal_strctAvailableModulesDefinition(iPCATypeNr).iPCAModuleTypeNumber
                    ' Reached when some entry had the same FW major but none the same minor. The
                    ' type and short description come from that entry, the long text from MDS, and
                    ' bit 1024 marks the slot.
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionLong = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sDescription & " (Update PCA!)"
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionShort = FriendGlobal_strctAvailableModulesDefinition(iPCATypeNr).sPCADescriptionShort
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 1024
                Else
                    'If no match is found then it's either a new module than PCA or an old one that's no longer supported
                    'PCA file has no info at all about fitting module
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iPCAModuleTypeNumber = enum_PCAModuleTypeNumber.cPCAModuleType_Disabled
                    ' Reached when no entry shared the FW major, or the chosen index was 0. The
                    ' slot is marked disabled and bit 256 is set.
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionLong = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sDescription & " (Update PCA!)"
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionShort = ""
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 256
                End If
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleClass = Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass, 16)
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleSubClass = Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass, 16)
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iHWMajorRelease = Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16)
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iHWMinorRelease = Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16)
                ' The parsed hex values are joined in decimal. For example HW major "02" and minor
                ' "03" give the string "2.3".
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dHWRelease = mod_Convert_StringToDouble(Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16).ToString & "." & Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16).ToString)

                'Discard sHWDate through sModuleDateStringYYYY
                '---------------------------------------------
                'sHWDate (XX/XX/XXXX)
                sModuleDayStringXX = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate.Substring(0, 2)
                ' The day is the first two characters, so sHWDate must start with digits and no
                ' separator. For example "15032012" gives day "15", month "03" and year "2012". A
                ' non-numeric pair throws FormatException; 0 or above 31 becomes "01".
                If (Convert.ToInt32(sModuleDayStringXX) = 0) Or (Convert.ToInt32(sModuleDayStringXX) > 31) Then
                    sModuleDayStringXX = "01"
                End If
                sModuleMonthStringXX = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate.Substring(2, 2)
                ' A month of 0 or above 12 becomes "01". Any value from 1 to 12 is passed on to
                ' the date.
                If (Convert.ToInt32(sModuleMonthStringXX) = 0) Or (Convert.ToInt32(sModuleMonthStringXX) > 12) Then
                    sModuleMonthStringXX = "01"
                End If
                ' Only the last two characters are kept and prefixed with "20", so the year is
                ' always 2000 to 2099. For example "15031999" gives 2099.
                sModuleYearStringXX = csCenturyPrefix & mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate, 2)
                ' The date is built from the numeric day, month and year, so "15032012" gives
                ' 15 March 2012 whatever the current culture's date order.
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dtHWReleaseDate = New DateTime(Convert.ToInt32(sModuleYearStringXX), Convert.ToInt32(sModuleMonthStringXX), Convert.ToInt32(sModuleDayStringXX))
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMajorRelease = Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16)
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMinorRelease = Convert.ToInt32(FWMinor)
                ' The FW major is written in decimal, followed by FWMinor. For example "05" with
                ' FWMinor 2 gives "5.2", and when FWMinor was never set it gives "5.0".
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dFWRelease = mod_Convert_StringToDouble(Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16).ToString & "." & FWMinor)

                'sFWDate (XX/XX/XXXX)
                '--------------------
                sModuleDayStringXX = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate.Substring(0, 2)
                ' The firmware date follows the same rules as the hardware date above.
                If (Convert.ToInt32(sModuleDayStringXX) = 0) Or (Convert.ToInt32(sModuleDayStringXX) > 31) Then
                    sModuleDayStringXX = "01"
                End If
                sModuleMonthStringXX = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate.Substring(2, 2)
                If (Convert.ToInt32(sModuleMonthStringXX) = 0) Or (Convert.ToInt32(sModuleMonthStringXX) > 12) Then
                    sModuleMonthStringXX = "01"
                End If
                sModuleYearStringXX = csCenturyPrefix & mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate, 2)
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dtFWReleaseDate = New DateTime(Convert.ToInt32(sModuleYearStringXX), Convert.ToInt32(sModuleMonthStringXX), Convert.ToInt32(sModuleDayStringXX))
                ' True means class, subclass and hardware matched some entry, even if the firmware
                ' did not. Only the first such entry i drives this block; later entries are
                ' reached only through the inner loops. With no match the function returns False
                ' and Connected is not written.
                mod_Functions_ConvertMDSStringsAndFillModuleInfoConnected = True 'Leave the compare loop and return a successful module detection to compare routine
                Exit For
            End If
            ' Because the loop leaves at the first full match, this is checked only for entries up
            ' to that match. It flags a module whose HW major is above that of an entry with the
            ' same class and subclass.
            If Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass, 16) = FriendGlobal_strctAvailableModulesDefinition(i).iModuleClass And _
                Convert.ToInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass, 16) = FriendGlobal_strctAvailableModulesDefinition(i).iModuleSubClass And _
                Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16) > FriendGlobal_strctAvailableModulesDefinition(i).iHWMajorRelease Then
                'Module class and sub class found, but HW to old so far.
                bModuleFoundButHWToOld = True
            End If
        Next
        If Not Found Then
            ' Messages for several modules build up in one global string, separated by a dashed
            ' line. The first message gets no separator.
            If FriendGlobal_sGenerateAutomaticConfigurationErrorMsg <> "" Then FriendGlobal_sGenerateAutomaticConfigurationErrorMsg += "-----------------------------------------------------------------------------------------------------------" & vbCrLf 'Dump all messages into one long string
            FriendGlobal_sGenerateAutomaticConfigurationErrorMsg += "The current PCA version does not support module " & iModuleNr & vbCrLf & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sDescription & vbCrLf & "connected to USI " & iUSINr & "." & vbCrLf & "The module hardware is " & Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16) & "." & Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16) & vbCrLf & "The module firmware is " & Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16) & "." & FWMinor & "." & FWMajor & vbCrLf
            ' iPCATypeNr stays 0 when no entry passed the hardware test or none had the same FW
            ' major. "Too old" plus bit 256 is then reported, unless the flag above was set.
            ' Otherwise "too new" plus bit 1024 is reported.
            If iPCATypeNr = 0 And Not bModuleFoundButHWToOld Then
                FriendGlobal_sGenerateAutomaticConfigurationErrorMsg += "The module firmware/hardware is too old." & vbCrLf & _
                  "This PCA version requires at least firmware 7.0.0" & vbCrLf & vbCrLf
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 256
            Else
                FriendGlobal_sGenerateAutomaticConfigurationErrorMsg += "The module firmware/hardware is too new." & vbCrLf & _
                  "Please update your PCA to the latest version." & vbCrLf & vbCrLf
                bModuleFoundButHWToOld = False
                FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 1024
            End If
        End If
        ' This runs whether or not a match was found. dFWRelease is compared as a Double by exact
        ' equality. Bit 65536 is only ever added here, never cleared.
        If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dFWRelease = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.dFWRelease And _
           FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleClass = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleClass And _
           FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleSubClass = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleSubClass Then
            FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 65536
        End If
    End Function

    'Note: There are two approaches on this function, depends which start point makes more sense:
    '1. Either you know ModuleInfo_MinRequirementsForPCA and want to fill in FriendGlobal_ModuleInfo_Connected
    '2. Or you have some FriendGlobal_ModuleInfo_Connected and want to fill in the rest

    ''' <summary>
    ''' Fills in all unknown informations (FriendGlobal_ModuleInfo_MinRequirementsForPCA) in relation to already known parameter (Friend Global_ModuleInfo_Connected).
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 02.08.2012  Second approach (from FriendGlobal_ModuleInfo_Connected to FriendGlobal_ModuleInfo_MinRequirementsForPCA for the entire structure array
    ''' </history>
    Friend Sub mod_Functions_CopyModuleInfo_MinRequirementsForPCA_RelatedTo_Connected()
        'Only real modules are taken into account which MDS is read and got a description
        'And which are connected. Then the connected information is linked to a the complete "home of all supported modules" (enum_AvailableModulesTypeNumber)

        'Lts say this module has an unknown hardware version. Then it is not connected.
        'Conseqeuently bit 3 is set but not bit 4. But PCA file may have the exact
        'module class and subclass number with the real (higher) hardware version. Then
        '5. Aspect: It is supported to work togher.

        'Combining bit 3 with bit 5 gives the opportunity to do shortcuts


        'Friend Global_ModuleInfo_Connected is filled from FriendGlobal_ModuleInfo_MDS:
        '-------------------------------------------------------------------------------
        '1. Aspect: Module is plugged
        '2. Aspect: Valid description inside FriendGlobal_ModuleInfo_MDS
        '3. Aspect: Real module
        'sPCADescription has to be filled already from FriendGlobal_ModuleInfo_MDS.sDescription with iPCATypeNumber
        'The rest has to be from FriendGlobal_ModuleInfo_MinRequirementsForPCA

        For USINr As Integer = 0 To 11
            ' The loops assume the module array spans at least 12 USIs by 9 modules.
            For ModuleNr As Integer = 0 To 8
                'Missing requirement:
                '4. All existing connected modules has to be defined in FriendGlobal_ModuleInfo_MinRequirementsForPCA
                '   Because of this reason it was simply a "paste" kind of function to import all informations
                'Missing requirement:
                '5. Aspect: It is supported to work togher.

                If Convert.ToBoolean(FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes And 1) = True Then
                    ' Bit 32 is set after the copy, so a slot is copied at most once while that
                    ' bit stays set.
                    If Convert.ToBoolean(FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes And 32) = False Then
                        If Convert.ToBoolean(FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes And 16) = True Then
                            ' Connected.iPCAModuleTypeNumber is used as an index into
                            ' FriendGlobal_strctAvailableModulesDefinition. Each entry's
                            ' iPCAModuleTypeNumber must therefore equal its own index, because the
                            ' value stored earlier is the entry's number, not the loop index.
                            If Convert.ToBoolean(FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes And 512) = True Then
                                'Copy all necessary information from ModuleInfo_Connected to ModuleInfo_MinRequirementsForPCA including iPCATypenumber
                                FriendGlobal_strctModuleInfo(USINr, ModuleNr).MinRequirementsForPCA = FriendGlobal_strctAvailableModulesDefinition(FriendGlobal_strctModuleInfo(USINr, ModuleNr).Connected.iPCAModuleTypeNumber)
                                'Must copy the following variables from ModuleInfo_Connected
                                FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes = FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes Or 32
                                mod_Functions_CheckIfModuleClassAndModuleSUBClassFits(USINr, ModuleNr)      ' sets the class and sub-class flags the slot's description reads
                                ' Bit 65536 is set here without the firmware, class and subclass
                                ' comparison that the conversion function makes.
                                FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes = FriendGlobal_strctModuleInfo(USINr, ModuleNr).iAttributes Or 65536
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills in all unknown informations (FriendGlobal_ModuleInfo_MinRequirementsForPCA) in relation to already known parameter (Friend Global_ModuleInfo_Connected).
    ''' </summary>
    ''' <param name="iUSINr"></param>
    ''' <param name="iModuleNr"></param>
    ''' <param name="iModuleType"></param>
    ''' <returns></returns>
    ''' <remarks>Supports to fill every parameter which is defined by PCA definition and which can used by any software version</remarks>
    ''' <history>
    ''' 02.08.2012  First approach (from FriendGlobal_ModuleInfo_MinRequirementsForPCA to FriendGlobal_ModuleInfo_MDS)
    ''' </history>
    Friend Function mod_Functions_Copy_AvailableModulesDefinition_To_ModuleInfoMinRequirement(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, _
                                                                                             ByVal iModuleType As enum_PCAModuleTypeNumber) As Boolean
        'This module handles the informations between a real module and the PCA definitions
        'In general we can distinguish between file and non-file or connected informations.

        'This module is used to import PCA definitions into the online/connected structure
        'Only one available copy directitions "Folder To Folder" is possible
        'Or in other words: Only the MinRequirementsForPCA is modified.

        'First condition: The setup module is selected by the user or preselected. It doesn't matter if the module exists or not. 
        'It could right not be connected. But we will have at least one real module which can be used to extract the 
        'other static informations from.

        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA = FriendGlobal_strctAvailableModulesDefinition(iModuleType)

        'Search the right entry in FriendGlobal_AvailableModulesDefinition(iModuleTypeNumber)
        'and support all avaialbe information into FriendGlobal_ModuleInfo_MinRequirementsForPCA:
        'sPCADescriptionShort
        'iModuleClass
        'iModuleSubClass
        'iHWMajorRelease
        'iHWMinorRelease
        'iFWMajorRelease
        'iFWMinorRelease
        'dFWRelease
        'dHWRelease
        'iBMRPluginTypeNr
        'dtHWReleaseDate
        'dtFWReleaseDate
        'Take care if the module is not plugged. Then FriendGlobal_ModuleInfo_MinRequirementsForPCA has to be used for static values.
        'FriendGlobal_ModuleInfo_Connected holds the online dynamic values.
    End Function

    ''' <summary>
    ''' This function copies from AvailableModulesDefinition into the MinRequirementsForPCA structure.
    ''' Used: ChangeModuleConfiguration.
    ''' </summary>
    ''' <param name="iUSINr"></param>
    ''' <param name="iModuleNr"></param>
    ''' <param name="iModuleType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Friend Function mod_Functions_Copy_ModuleInfo_MinRequirementsForPCA_RelatedTo_ModuleType(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, _
                                                                                             ByVal iModuleType As enum_PCAModuleTypeNumber) As Boolean

        ' Any exception, such as an index outside the arrays, returns False instead of
        ' propagating.
        Try
            FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA = FriendGlobal_strctAvailableModulesDefinition(iModuleType)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' This function copies the whole PCAfile from Connected to RequirementsByConfigFile.
    ''' First usage: OpenCfgFile. If all requirements are met, then a PCAfile name has to be taken over from Connected to RequirementsByConfigFile.
    '''              While loading the file, this part is only activated if no CFGfile is loaded.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub mod_Functions_CopyModuleInfo_Connected_To_RequirementsByConfigFile()

    End Sub

    ''' <summary>
    ''' This function checks if a connected module is supported by PCA. If so the module class, module subclass, and sHW and sFW (with FW subrevision for all FW groups
    ''' except for MFU, where FW group 7 or higher, release = 0 the subrevision needs to be checked) are checked. If a module is too immature or older than supported, the 
    ''' PCA is not doing any checks.
    ''' </summary>
    ''' <param name="iUSINr">iUSINr</param>
    ''' <param name="iModuleNr">iModuleNr</param>
    ''' <returns></returns>
    ''' <remarks>May 4th change of fFW_MajorRelease = strctAvailableModulesDefinition(i).fFWRelease In And to minor release was missing</remarks>
    ''' <history>
    ''' </history>
    ''' <revisionHistory>
    ''' Changed in such a way that only compare the connected values against the available module definition list, the main difference to the name, see explanation within the function itself.
    ''' Changed in such a way that the return variable is set to false as default.
    ''' </revisionHistory>
    Friend Function mod_Functions_CheckIfPCASupportsThisModule(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Boolean
        ' Every path that does not reach a Return True yields False, including unconnected
        ' modules. In the test above, = Nothing and <> Nothing on strings treat Nothing and ""
        ' alike.
        mod_Functions_CheckIfPCASupportsThisModule = False
        'Name of this function is artificial. In future HW is always suiteable to FW.
        'We have to compare a connected MCB module against a module in the AvailableModulesDefinition list (PCA file)
        'Possibilities how things could be:
        'o  FWMajor doesn't fit (incompatible PCA and module)
        'o  FWMinor doesn't fit (PCA includes better, not yet released, more secrity related added FW release (large hardware may also add FW release))
        'This applies to high sophistic modules with the obligation to secrity export option
        'Or the module FW is too outdated compared to the PCA definition
        'o  Or the HW release is incompatible to the chip programming (DSP, FPGA, memory), or (FB to FB option)
        'o  Or the class or subclass is missing since it's new or the PCA is out of date.
        'Possibility at least to compare is if the description equals.
        'But what if more than one description belongs to an unique class/sub-class/MDD database equivalent?

        'We need an identifier to indentify a module:
        '   o  Module description
        '   o  Class, subclass

        'All change processes are based on the HW release.

        If mod_Functions_CheckIfARealModuleIsConnected(iUSINr, iModuleNr) = True Then
            'PCA bug: FB module has FA support in PCA!
            'MDS description is empty and FR then the PCA has an old description.
            If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sDescription <> Nothing And FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.sPCADescriptionLong = Nothing _
                And FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.sPCADescriptionLong = Nothing Then

                'if both are empty, we have a new module and just have to update PCA
                Return False
            Else
                ' Class and HW major must be equal, but subclass and HW minor only need to reach
                ' the required value. This is looser than the equality checks in the two Fits
                ' functions. FW example: if 5.2 is required, 5.1 fails while 5.2 and 6.0 pass.
                If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleClass = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleClass Then
                    If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleSubClass >= FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleSubClass Then
                        If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iHWMajorRelease = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iHWMajorRelease Then
                            If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iHWMinorRelease >= FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iHWMinorRelease Then
                                'Module had already been continousely checked for to old new HW and firmare revisions.
                                'file     		class   subclass    HardwareVersion    FirmwareVersion
                                'E60mA06F9F2p11.dat	0x1B00	0xFA00	    0x1000  	    0x05010007
                                'has Firmware 5.01.07 but PCA expects at least 5.02.06 to work. Since the foundation of the PCA the 5th number of the FW release has not been changed. But released per update.
                                'Therefore firmware revision must be more precisely evaluated now from small to large firmware revision number.
                                If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMajorRelease = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMajorRelease Then
                                    'Major FW version must be on frist FW subrevision
                                    If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMinorRelease >= FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMinorRelease Then
                                        Return True
                                    End If
                                ElseIf FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iFWMajorRelease > FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iFWMajorRelease Then
                                    Return True
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks if a real module is connected to the MCB-USI
    ''' </summary>
    ''' <param name="iUSINr"></param>
    ''' <param name="iModuleNr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function mod_Functions_CheckIfARealModuleIsConnected(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Boolean
        ' Bit 1 alone decides this, and other functions in this module test the same bit directly.
        Return Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 1)
    End Function

#End Region

#Region "Functions: Everything related to any kind of checks."

    ''' <summary>
    ''' This functions checks if at least one PCA_ModuleType is defined in any slot.
    ''' </summary>
    ''' <returns></returns>
    Friend Function mod_Functions_CheckIfAtLeastOneModuleIsDefined() As Boolean
        mod_Functions_CheckIfAtLeastOneModuleIsDefined = False
        ' While a file is loading, this returns False at once, regardless of the slots.
        If ProjectWideVariables.bCurrentlyLoadingFile = True Then Exit Function
        For USINr As Integer = 0 To 11
            For ModuleNr As Integer = 0 To 8
                ' The type number is used as a condition: any nonzero value counts as defined, and
                ' 0 does not. All slots are scanned, with no early exit.
                If FriendGlobal_strctModuleInfo(USINr, ModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber Then
                    mod_Functions_CheckIfAtLeastOneModuleIsDefined = True
                End If
            Next
        Next
        Return mod_Functions_CheckIfAtLeastOneModuleIsDefined
    End Function

    Friend Function mod_Functions_CheckIfModuleClassAndModuleSUBClassFits(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Boolean
        'A real module has to be connected, supported by PCA and no activated known PCA problem

        mod_Functions_CheckIfModuleClassAndModuleSUBClassFits = False

        ' Without bits 1 and 32 this returns False and leaves 4096 and 8192 as an earlier call set
        ' them.
        If Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 1) Then
            If Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 32) Then

                'Remark: The module class cannot change from SK module to BX module. If in the future module class number can change
                '        an adaptive compare is more useful to give the user a proposal

                If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleClass = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleClass Then
                    ' Bits 4096 and 8192 are set or cleared on every qualifying call, so they
                    ' reflect the latest comparison only.
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 4096
                Else
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And Not 4096
                End If

                'See remark above
                If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iModuleSubClass = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleSubClass Then
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 8192
                Else
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And Not 8192
                End If

                'Return only a value if all checks are already done for this module
                If (Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 4096) = True) And (Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 8192) = True) Then
                    Return True
                End If
            End If
        End If
    End Function

    Friend Function mod_Functions_CheckIfModuleMajorHWAndModuleMinorHWFits(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Boolean
        'A real module has to be connected, supported by PCA and no activated known PCA problem

        mod_Functions_CheckIfModuleMajorHWAndModuleMinorHWFits = False

        'Check only if the real module is plugged and if the module has a description in PCA-file.
        If Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 1) Then
            ' Without bits 1 and 32 this returns False and leaves 32768 and 16384 unchanged.
            If Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 32) Then

                If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iHWMajorRelease = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iHWMajorRelease Then
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 32768
                Else
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And Not 32768
                End If

                ' This needs exact equality, so a higher HW minor accepted by
                ' mod_Functions_CheckIfPCASupportsThisModule clears bit 16384 here.
                If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.iHWMinorRelease = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iHWMinorRelease Then
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes Or 16384
                Else
                    FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And Not 16384
                End If

                'Return only a value if all checks are already done for this module
                If (Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 32768) = True) And _
                     (Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 16384) = True) Then
                    Return True
                End If

            End If
        End If
    End Function

#End Region

End Module
End Namespace
