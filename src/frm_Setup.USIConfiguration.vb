Namespace Power_Config_Advanced
Partial Friend Class frm_Setup
    Inherits System.Windows.Forms.Form


#Region "----------- USI configuration -----------"

    Private Sub Tab_USIConfiguration_ButtonClicked(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim button As Button = CType(sender, Button)
        Dim iUSINumber, iModuleNumber, iModuleTypeNumberToSearchFor As Integer
        Dim CustomizeApp As Form
        Dim sOldFormName As String = String.Empty
        Dim sNewFormName As String = String.Empty
        Dim sFormName As String = String.Empty
        Dim sNonMigratableControls As String = String.Empty
        Dim bMigrationReplaceOldModuleWithNewOne As Boolean = False


        If e.Button = MouseButtons.Right Then
            '
            ' ------------------------------------------------------------------
            ' USI selected with right mouse button
            ' ==> open module configuration form
            ' ------------------------------------------------------------------
            '
            iUSINumber = Integer.Parse(button.Name.Substring(4, 2))
            ' Button names follow "USI_uu_mm", as built in CustomizeAppearanceRelatedToUSIGap, so
            ' "USI_07_03" gives USI 7, module 3. A name shorter than 9 characters, or with
            ' non-digits at those positions, makes Substring or Integer.Parse throw.
            iModuleNumber = Integer.Parse(button.Name.Substring(7, 2))

            ' A right click needs neither the setup checkbox nor the "USI" prefix.
            Call mod_Functions_OpenSlaveModuleForm(iUSINumber, iModuleNumber, True)

        ElseIf e.Button = MouseButtons.Left Then
            '
            ' ----------------------------------------------------------------------------
            ' USI selected with left mouse button + "enable" option is enabled
            ' ==> add/replace module configuration form and open/close module form
            ' ----------------------------------------------------------------------------
            '
            iUSINumber = Integer.Parse(button.Name.Substring(4, 2))
            ' This is parsed before the "USI" prefix check, so every button wired to this handler
            ' must follow the same name layout.
            iModuleNumber = Integer.Parse(button.Name.Substring(7, 2))

            ' A left click with setup enabled reads lb_ModuleTypeSelection.SelectedItem, so an
            ' item must be selected there. With setup disabled, a left click only shows the slot's
            ' MDS content.
            If chk_EnableUSIConnectionSetup.Checked = True Then
                If button.Name.Substring(0, 3) = "USI" Then

                    ' Determine module type number of selected module
                    iModuleTypeNumberToSearchFor = GetPCAModuleTypeNumber(lb_ModuleTypeSelection.SelectedItem.ToString)

                    ' First protection: If the type of module selected is an MFU then
                    '                   the module type number must be "0" or "-1" (it is not allowed
                    '                   to select a different module at the MFU position. Only an MFU
                    '                   module can be selected at this position).
                    If iUSINumber = 0 And iModuleNumber = 0 And FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iModuleClass <> 0 And FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iModuleClass <> -1 Then
                        ' Not out of USI or Uninstall USI, but wrong module class entered
                        Call ShowMessage.ShowMessage.ShowMsg( _
                                    "It is neither possible nor allowed to connect a module other than an MFU at this position.", _
                                    ShowMessage.ShowMsgImage.Information, _
                                 "Only an MFU at this position possible.", _
                                 "Microsoft Sans Serif", _
                                 8 _
                                 )
                    ElseIf (iUSINumber <> 0 Or iModuleNumber <> 0) And FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iModuleClass = 0 Then
                        ' Second protection: An MFU can only be connected at the MFU position
                        Call ShowMessage.ShowMessage.ShowMsg( _
                                        "It is neither possible nor allowed to connect an MFU to this position.", _
                                        ShowMessage.ShowMsgImage.Information, _
                                     "No MFU at this position possible.", _
                                     "Microsoft Sans Serif", _
                                     8 _
                                     )
                    Else
                        ' Start to check if a new form must be added/replaced and if
                        '   we have to migrate the old form to a new one
                        ' Check first if the selection is "not in USI"
                        If iModuleTypeNumberToSearchFor <> 999 Then
                            '
                            ' ==> HERE: Try to add or replace a module to the module
                            '
                            If FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                                '
                                ' ==> HERE: Replace a new or old module with a different module
                                '
                                ' First, check if the module to replace is really different.
                                ' If this is TRUE then check if migration is possible.
                                ' 1. Check if the module type is the same:
                                '       ModuleClass
                                '       ModuleSubClass
                                '
                                ' AND HW+FW release of new module equal or higher than HW+FW of old
                                '
                                '       HWMajorRelease
                                '       HWMinorRelease
                                '       FWMajorRelease
                                '       FWMinorRelease
                                '
                                ' OR the same HWMajor and HWMinor but higher FWMajor/FWMinor release number of new module.
                                ' OR higher Hardware/Firmware release numbers (upgrade).
                                '
                                If (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iModuleClass = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iModuleClass) And _
                                    (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iModuleSubClass = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iModuleSubClass) And _
                                    ((FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMajorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMajorRelease And _
                                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMinorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMinorRelease And _
                                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iFWMajorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iFWMajorRelease And _
                                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iFWMinorRelease < FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iFWMinorRelease) Or _
                                     (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMajorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMajorRelease And _
                                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMinorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMinorRelease And _
                                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iFWMajorRelease < FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iFWMajorRelease) Or _
                                     (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMajorRelease < FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMajorRelease) Or _
                                     (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMajorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMajorRelease And _
                                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMinorRelease < FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMinorRelease)) Then


                                    ' UPGRADE
                                    ' Module versions are allmost the same (or a later version = upgrade), migration is possible.
                                    Dim dlgMigrationResult As System.Windows.Forms.DialogResult = ShowMessage.ShowMessage.ShowMsg( _
                                        "Click YES if you want to migrate the module type from " & vbNewLine & vbNewLine & _
                                        "=> " & FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.sPCADescriptionLong & vbNewLine & _
                                        "to" & vbNewLine & _
                                        "=> " & FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).sPCADescriptionLong & vbNewLine & vbNewLine & _
                                        "Watch out! Some data from the old form may be lost" & vbNewLine & _
                                        "if the new form no longer supports these functions in the same form." & vbNewLine & _
                                        "In addition, it may be necessary to enter new data in the new form." & vbNewLine & vbNewLine & _
                                        "Click NO if you want to replace the old module type" & vbNewLine & _
                                        "to a new one without migration." & vbNewLine & vbNewLine & _
                                        "Caution, ALL data from the old form will be lost!" & vbNewLine & _
                                        "Otherwise please CANCEL the process." _
                                        , _
                                        "Do you really want to migrate?", _
                                        ShowMessage.ShowMsgImage.Exclamation, _
                                        ShowMessage.ShowMsgButtons.YesNoCancel, _
                                        ShowMessage.ShowMsgDefaultButton.Button2, _
                                        "Module migration", _
                                        "Microsoft Sans Serif", _
                                        8 _
                                        )
                                    ' YES migrates. NO queues a replace without migration, handled
                                    ' after all branches. CANCEL or closing the dialog leaves the
                                    ' slot unchanged.
                                    If dlgMigrationResult = Windows.Forms.DialogResult.Yes Then
                                        ' Because migration between modules with different module type data structures need
                                        ' the sub-controls to translate the old content into the new structure,
                                        ' the RichTextBoxes are deactivated during the migration process.
                                        Call mod_Functions_Form_EnableTrue_DisableFalse(False)

                                        ' Migrate the old module to the new form.
                                        Using new_frm_ProgressBar As New frm_ProgressBar( _
                                                        New ProgressBarEventArgs( _
                                                            6, "Migrating old form to new one", frm_Setup.ciProgressBarType_USIRescanTimerMax, 0, _
                                                            "Loading new form...", _
                                                            False, True _
                                                            ), _
                                                            0, 0)
                                            ' Close the old slave module form - if it is already opened
                                            If mod_Functions_FormIsOpened(iUSINumber, iModuleNumber) = True Then
                                                ' New form was successfully loaded, disable old form and update form identifier
                                                CustomizeApp = mod_Functions_FormSelect(iUSINumber, iModuleNumber)

                                                ' From here on the old form is addressed only as
                                                ' slot 99/99. The rollback and the final cleanup
                                                ' below can find it only under that name.
                                                sFormName = CustomizeApp.Name

                                                ' Save old form identifier and change it from {USI=xx, Mod=xx} to USI=99, Mod=99}
                                                sFormName = System.Text.RegularExpressions.Regex.Replace(sFormName, "USI No.:" + iUSINumber.ToString("00"), "USI No.:99")
                                                ' Regex.Replace treats the '.' in "USI No.:" and
                                                ' "Module No.:" as any character, which still
                                                ' matches the literal text. ToString("00") pads to
                                                ' two digits, so USI 3 becomes "USI No.:03".
                                                sFormName = System.Text.RegularExpressions.Regex.Replace(sFormName, "Module No.:" + iModuleNumber.ToString("00"), "Module No.:99")

                                                ' Change form name from old to not identified form {USI=99, MOD=99}
                                                CustomizeApp.Name = sFormName
                                                CustomizeApp.Text = sFormName

                                                ' We need the new FW compatibility module to decide from FW/HW release numbers which functions to migrate.
                                                ' Save the old form FW compatibility module and replace it with the new form FW compatibility module.
                                                Dim strct_SaveModuleInfo As strct_ModuleInfo = FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber)

                                                ' The slot definition must be switched before
                                                ' mod_Functions_OpenSlaveModuleForm, which builds
                                                ' the new form from it. strct_SaveModuleInfo is
                                                ' written back only inside the 99/99 rollback
                                                ' branch, so if the renamed form is no longer open
                                                ' there, the slot keeps the new definition.
                                                FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA = _
                                                        FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor)

                                                ' Ready to open the new form with correct FW compatibility modules for the new form
                                                ' and migrate date from the old form into the new form
                                                ' Do this by opening the new form using the new FW compatibility module definition
                                                Call mod_Functions_OpenSlaveModuleForm(iUSINumber, iModuleNumber, False)

                                                ' Allow firmware "modules2" module to setup GUI (location of controls, label information, etc...)
                                                Call mod_Functions_DelayInMilliSeconds(250)

                                                ' => save old form name and new form name
                                                sOldFormName = CustomizeApp.Name
                                                ' The new form's name is taken before migrating
                                                ' because the saved report quotes it, and on failure
                                                ' the new form is closed below.
                                                sNewFormName = mod_Functions_FormSelect(iUSINumber, iModuleNumber).Name
                                                ' The report further down appears only if
                                                ' sNonMigratableControls is non-empty after this
                                                ' call and sFormName was set. That means an old form
                                                ' was open and migration was attempted, whether or
                                                ' not it succeeded.
                                                If mod_Functions_MigrateModule(iUSINumber, iModuleNumber, new_frm_ProgressBar, sNonMigratableControls) = True Then
                                                    ' The old form is migrated and the new form can be used instead the old one.

                                                    ' Update the button text to the new module type number selected
                                                    button.Text = FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.sPCADescriptionShort

                                                Else
                                                    ' If it was not possible to migrate the old form, close the new form
                                                    ' and reopen the old form again (can be reenabled by clicking on its button again)
                                                    If mod_Functions_FormIsOpened(iUSINumber, iModuleNumber) = True Then
                                                        FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
                                                        mod_Functions_FormSelect(iUSINumber, iModuleNumber).Close()
                                                    End If

                                                    ' Rollback: the old form gets its own USI and module
                                                    ' numbers back and the saved slot info is restored,
                                                    ' so the slot again matches the form that stays
                                                    ' open.
                                                    If mod_Functions_FormIsOpened(99, 99) = True Then
                                                        ' Remember: If it was not possible to update or open new form, then
                                                        '           open the old form again

                                                        ' Change form name from old to new form {USI=99, Mod=99}
                                                        CustomizeApp = mod_Functions_FormSelect(99, 99)
                                                        sFormName = CustomizeApp.Name

                                                        ' Change form identifier from {USI=99, MOD=99} to correct USI and Module number
                                                        sFormName = System.Text.RegularExpressions.Regex.Replace(sFormName, "USI No.:99", "USI No.:" + iUSINumber.ToString("00"))
                                                        ' The same two-digit padding is used here, so the
                                                        ' restored name matches the form's original
                                                        ' identifier.
                                                        sFormName = System.Text.RegularExpressions.Regex.Replace(sFormName, "Module No.:99", "Module No.:" + iModuleNumber.ToString("00"))

                                                        CustomizeApp.Name = sFormName
                                                        CustomizeApp.Text = sFormName

                                                        ' Restore the old FW compatibility module as active
                                                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber) = strct_SaveModuleInfo
                                                    End If
                                                End If

                                                ' After a successful migration the old form still
                                                ' carries slot 99/99 and is closed here. After a
                                                ' rollback it has been renamed back to its real
                                                ' slot, so this check no longer finds it and it
                                                ' stays open.
                                                If mod_Functions_FormIsOpened(99, 99) = True Then
                                                    ' Close the form that is no longer identified
                                                    FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
                                                    mod_Functions_FormSelect(99, 99).Enabled = True      ' disabled above; a disabled form ignores Close() under Mono
                                                    mod_Functions_FormSelect(99, 99).Close()
                                                End If

                                                ' Runs on every path that changed the slot
                                                ' assignment: add, migration and replace.
                                                Call mod_Functions_SetAsteriskInFormTitelText(Me, True)
                                                Call mod_Events_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(Me, System.EventArgs.Empty)
                                            End If
                                        End Using

                                        ' Update customized appearance
                                        Call CustomizeAppearanceRelatedToUSIGap()

                                        ' Save the information about the migration
                                        If sFormName <> String.Empty And sNonMigratableControls <> String.Empty Then
                                            ' Both form names are cut at the first " - ", so each
                                            ' must contain it at index 1 or later. Otherwise
                                            ' Substring receives a negative length and throws.
                                            Dim sMessage As String = "The following controls of the NEW form are NOT part of the OLD form. Please check them manually:"

                                            If ShowMessage.ShowMessage.ShowMsg( _
                                                sMessage & vbNewLine & _
                                                sNonMigratableControls, _
                                                "You have the possibility to save this information in a file. Would you like to do this click ""Yes"".", _
                                                ShowMessage.ShowMsgImage.Information, _
                                                ShowMessage.ShowMsgButtons.YesNo, _
                                                ShowMessage.ShowMsgDefaultButton.Button3, _
                                                "Controls not migratable.", _
                                                "Courier New", _
                                                8 _
                                                ) = Windows.Forms.DialogResult.Yes Then

                                                ' User selected to save information in a file
                                                Call mod_Functions_SaveInfoFile( _
                                                            "When migrating the old form {" & _
                                                            sOldFormName.Substring(0, (sOldFormName.IndexOf(" - ") - 1)) & _
                                                            "} to the new form {" & _
                                                            sNewFormName.Substring(0, (sNewFormName.IndexOf(" - ") - 1)) & _
                                                            "} there were the following problems:" _
                                                            & vbNewLine & vbNewLine & sMessage & vbNewLine & _
                                                            sNonMigratableControls)
                                            End If
                                        End If
                                    ElseIf dlgMigrationResult = Windows.Forms.DialogResult.No Then
                                        ' Replace the old module by the new one without migration
                                        bMigrationReplaceOldModuleWithNewOne = True
                                    End If
                                Else
                                    ' Module migration is not allowed. => Version of new module is a downgrade
                                    ' Two possibilities exists.
                                    If (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iModuleClass = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iModuleClass) And _
                                        (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iModuleSubClass = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iModuleSubClass) And _
                                        (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMajorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMajorRelease) And _
                                        (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iHWMinorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iHWMinorRelease) And _
                                        (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iFWMajorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iFWMajorRelease) And _
                                        (FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iFWMinorRelease = FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).iFWMinorRelease) Then

                                        ' Same class, subclass and all four release numbers:
                                        ' nothing is changed and no replace is queued.
                                        Call ShowMessage.ShowMessage.ShowMsg( _
                                            "Exactly this module is already defined at this USI. " & vbNewLine & vbNewLine & _
                                            "=> " & FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.sPCADescriptionLong, _
                                            "", _
                                            ShowMessage.ShowMsgImage.Information, _
                                            ShowMessage.ShowMsgButtons.OK, _
                                            ShowMessage.ShowMsgDefaultButton.Button1, _
                                            "Module already defined.", _
                                            "Microsoft Sans Serif", _
                                            8 _
                                            )
                                    Else
                                        ' Reached for a downgrade or a different class or
                                        ' subclass. YES only queues the replace, which asks once
                                        ' more below.
                                        If ShowMessage.ShowMessage.ShowMsg( _
                                            "Do you really want to change the module type from" & vbNewLine & vbNewLine & _
                                            "=> " & FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.sPCADescriptionLong & vbNewLine & _
                                            "to" & vbNewLine & _
                                            "=> " & FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor).sPCADescriptionLong & vbNewLine & vbNewLine & _
                                            "Caution, ALL data from the old form will be lost!" _
                                            , _
                                            "", _
                                            ShowMessage.ShowMsgImage.Warning, _
                                            ShowMessage.ShowMsgButtons.YesNo, _
                                            ShowMessage.ShowMsgDefaultButton.Button1, _
                                            "Module change", _
                                            "Microsoft Sans Serif", _
                                            8 _
                                            ) = Windows.Forms.DialogResult.Yes Then

                                            bMigrationReplaceOldModuleWithNewOne = True
                                        End If
                                    End If
                                End If  ' END of migration/download checks
                            Else
                                ' ==> HERE: Add a module (an empty USI is filled out with a module)
                                '
                                Call mod_Functions_Form_EnableTrue_DisableFalse(False)
                                ' Add path: the slot's type number is 0, so there is no old form
                                ' to close or migrate.
                                Using new_frm_ProgressBar As New frm_ProgressBar( _
                                                            New ProgressBarEventArgs( _
                                                                6, "Adding new form", frm_Setup.ciProgressBarType_USIRescanTimerMax, 0, _
                                                                "Loading new form...", _
                                                                False, True _
                                                                ), _
                                                                0, 0)
                                    ' The slot definition must be set before the button text is
                                    ' read and before mod_Functions_OpenSlaveModuleForm builds the
                                    ' form from it.
                                    FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA = _
                                        FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor)
                                ' Type number 0 gets no attribute change. For other types, 32 is
                                ' OR'ed in so bits already set are kept.
                                If iModuleTypeNumberToSearchFor <> 0 Then
                                    ' It is an USI => Module1 - Module6
                                    FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes = _
                                                FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes Or _
                                                32
                                End If

                                ' Update the button text to the new module type number selected
                                button.Text = FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.sPCADescriptionShort

                                Call mod_Functions_OpenSlaveModuleForm(iUSINumber, iModuleNumber, False)

                                Call mod_Functions_SetAsteriskInFormTitelText(Me, True)
                                Call mod_Events_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(Me, System.EventArgs.Empty)
                                Call CustomizeAppearanceRelatedToUSIGap()
                                End Using
                            End If
                        Else
                            ' Selection "not in USI": nothing to do
                        End If
                    End If
                End If
            Else
                '
                ' ----------------------------------------------------------------------------
                ' Fill the mds content of the selected USI/Module to rtf_ModuleInfoAndMDSContent
                ' ----------------------------------------------------------------------------
                '
                rtf_ModuleInfoAndMDSContent.Text = mod_Functions_GenerateStringForFrmSetupRichTextBoxMDSContent(iUSINumber, iModuleNumber)
            End If
        End If

        ' Both ways into a replace without migration end up here: NO in the migration dialog, or
        ' YES to a downgrade or class change. Either way the user confirms once more before
        ' anything is closed or cleared.
        If bMigrationReplaceOldModuleWithNewOne = True Then
            If ShowMessage.ShowMessage.ShowMsg( _
                                            "Really replace module " & iModuleNumber & " connected to USI " & iUSINumber, _
                                            "", _
                                            ShowMessage.ShowMsgImage.Warning, _
                                            ShowMessage.ShowMsgButtons.YesNo, _
                                            ShowMessage.ShowMsgDefaultButton.Button1, _
                                            "Module change", _
                                            "Microsoft Sans Serif", _
                                            8 _
                                            ) = System.Windows.Forms.DialogResult.Yes Then

                Call mod_Functions_Form_EnableTrue_DisableFalse(False)
                Using new_frm_ProgressBar As New frm_ProgressBar( _
                                                New ProgressBarEventArgs( _
                                                    6, "Replacing old form with new one", frm_Setup.ciProgressBarType_USIRescanTimerMax, 0, _
                                                    "Closing the old form...", _
                                                    False, True _
                                                    ), _
                                                    0, 0)
                    ' Close, clear old module info and delete settings code!
                    FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
                    If mod_Functions_FormIsOpened(iUSINumber, iModuleNumber) = True Then
                        mod_Functions_FormSelect(iUSINumber, iModuleNumber).Enabled = True      ' disabled above; a disabled form ignores Close() under Mono
                        mod_Functions_FormSelect(iUSINumber, iModuleNumber).Close()
                    End If
                    ' The old form is closed before its slot info is cleared, and the new
                    ' definition is written only after clearing, so none of the old settings carry
                    ' over.
                    mod_Functions_ClearAllModuleInfosForONEModule(iUSINumber, iModuleNumber)

                    ' Type number 0 is handled as an MFU. The slot stays as cleared, no form is
                    ' opened and no attribute bit is set; instead the main window's tool strip is
                    ' refilled through the event.
                    If iModuleTypeNumberToSearchFor <> 0 Then
                        ' Set new module type number in the settings
                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA = _
                            FriendGlobal_strctAvailableModulesDefinition(iModuleTypeNumberToSearchFor)
                        ' It is an USI => Module1 - Module6
                        FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes = _
                                FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).iAttributes Or _
                                32

                        new_frm_ProgressBar.psElementNameOrText = "Opening the new form..."

                        Call mod_Functions_OpenSlaveModuleForm(iUSINumber, iModuleNumber, False)
                    Else
                        ' It is an MFU
                        RaiseEvent evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtons(Me, System.EventArgs.Empty)
                    End If

                    ' Update the button text to the new module type number selected
                    button.Text = FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.sPCADescriptionShort

                    Call mod_Functions_SetAsteriskInFormTitelText(Me, True)
                    Call mod_Events_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(Me, System.EventArgs.Empty)
                    Call CustomizeAppearanceRelatedToUSIGap()
                End Using
                ' The description is read from the slot after the replacement. In the MFU branch
                ' it is whatever mod_Functions_ClearAllModuleInfosForONEModule left there.
                Call ShowMessage.ShowMessage.ShowMsg( _
                    "The previous module " & iModuleNumber & " connected to USI " & iUSINumber & " was replaced by " & vbNewLine & _
                    FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.sPCADescriptionLong, _
                    ShowMessage.ShowMsgImage.Information, _
                    "Module replaced.", _
                    "Microsoft Sans Serif", _
                    8 _
                    )
            End If
        End If

        ' Every path ends here, including right clicks and cancelled dialogs that never disabled
        ' the form. An early Exit Sub added above would leave the form disabled.
        Call mod_Functions_Form_EnableTrue_DisableFalse(True)
    End Sub

    ''' <summary>
    ''' Unchecking first returns left clicks to MDS display before the connection tab is rebuilt.
    ''' </summary>
    Friend Sub UpdateUSIConnectionTab(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Disable USI checkbox
        chk_EnableUSIConnectionSetup.Checked = False

        ' Update USI connection tab and all related forms.
        Call frm_Setup_UpdateUSIConnection(False)
    End Sub

    ''' <summary>
    ''' Opens a form for every slot with a non-zero type number across USI 0 to 11 and modules 0 to
    ''' 8, 12 × 9 = 108 slots. FriendGlobal_strctModuleInfo must cover at least these bounds; empty
    ''' slots are skipped.
    ''' </summary>
    Friend Sub frm_Setup_LoadActiveUSIModules()
        Dim iUSINumber, iModuleNumber As Short

        ' Check for every active USI if a module is connected.
        ' If this is the case then open the module form.
        For iUSINumber = 0 To 11
            For iModuleNumber = 0 To 8
                ' Load form if a module type is defined
                If FriendGlobal_strctModuleInfo(iUSINumber, iModuleNumber).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                    Call mod_Functions_OpenSlaveModuleForm(iUSINumber, iModuleNumber, False)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' True only when slot 0/0 holds class 0 with subclass 1; class 0 is the MFU class the click
    ''' handler reserves for that position. Any other subclass, or an empty slot, counts as no gap.
    ''' </summary>
    Private Function DeterminIfUSIGapIsPresent() As Boolean
        ' THIS FUNCTION CHECKS IF THE USI GAP IS PRESENT BY CHECKING 
        ' THE INFORMATION STORED IN USI0 MODULE 0.
        ' THE FOLLOWING INFORMATION IS CHECKED:
        ' Type of slave/module connected to USI0
        If FriendGlobal_strctModuleInfo(0, 0).MinRequirementsForPCA.iModuleClass = 0 And FriendGlobal_strctModuleInfo(0, 0).MinRequirementsForPCA.iModuleSubClass = 1 Then
            ' ==> USI gap is present.
            Return True
        Else
            ' ==> USI gap is NOT present.
            Return False
        End If
    End Function

    ''' <summary>
    ''' Shows or hides USIs 07 to 10 as a block: each one's name label, connection line and buttons
    ''' 01 to 08. Every control must exist under its exact name on the first tab page. A missing one
    ''' makes Controls(...) return Nothing, and setting Visible then throws.
    ''' </summary>
    Private Sub CustomizeAppearanceRelatedToUSIGap()
        ' GET USI GAP PRESENCE INFORMATION. 
        Dim UsiGapPresent As Boolean = DeterminIfUSIGapIsPresent()

        ' For tab_index 7 this addresses "USI_NAME_07", "lbl_StylizedUSIConnectionLine07" and
        ' "USI_07_01" through "USI_07_08".
        For tab_index As Integer = 7 To 10
            ' SHOW THE NAME OF THE USI ONLY IF USI GAP IS NOT PRESENT
            DirectCast(tc_TabControl.TabPages(0).Controls("USI_NAME_" & tab_index.ToString("00")), Label).Visible = Not (UsiGapPresent)

            ' SHOW STYLIZED USI CONNECTION LINE ONLY IF USI GAP IS 
            ' NOT PRESENT
            DirectCast(tc_TabControl.TabPages(0).Controls("lbl_StylizedUSIConnectionLine" & tab_index.ToString("00")), Label).Visible = Not (UsiGapPresent)

            ' SHOW USI BUTTON TO CONNECT MODULE CONNECTED AT THIS USI
            ' ONLY IF USI GAP IS NOT PRESENT. ONLY IF USI GAP IS
            ' PRESENT IT WILL NOT BE ALLOWED TO ADD A MODULE AT THIS
            ' USI
            For lb_Index As Integer = 1 To 8
                ' Builds names like "USI_08_05". The click handler parses the same character
                ' positions, so both must keep this layout.
                DirectCast(tc_TabControl.TabPages(0).Controls("USI_" & tab_index.ToString("00") & "_" & lb_Index.ToString("00")), Button).Visible = Not (UsiGapPresent)
            Next
        Next
    End Sub

#End Region

End Class
End Namespace
