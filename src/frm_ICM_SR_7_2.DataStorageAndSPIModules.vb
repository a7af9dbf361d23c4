Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form

#Region "Private declarations"

    'In uc_SPI_IO_Extension-User Controls there is a combo box with non-defined index changes
    'As a workaround, unwanted events (e.g. triggered while programatically changing the index)
    'can be suppressed in this module by using the variable bIgnoreComboBoxChanges

#End Region

#Region "Subs and functions"

    ''' <summary>
    ''' Builds the data-recording sources offered for this module. These are one "Disabled" entry
    ''' and six address entries, each with a filter control and four channel names.
    ''' </summary>
    Private Sub DataStorage_Init()

        Dim plst_Addresses As New List(Of MultiDimList)
        Dim plst_SPIxChxStrings As New List(Of String)(New String() {"ExtSPI_3 Ch1", _
                                                                     "ExtSPI_3 Ch2", _
                                                                     "ExtSPI_3 Ch3", _
                                                                     "ExtSPI_3 Ch4"})
        Dim plst_SPI2xChxStrings As New List(Of String)(New String() {"ExtSPI_4 Ch1", _
                                                                      "ExtSPI_4 Ch2", _
                                                                      "ExtSPI_4 Ch3", _
                                                                      "ExtSPI_4 Ch4"})
        Dim plst_WaterFlowStrings As New List(Of String)(New String() {"WaterFlow2 ICM", _
                                                                       "WaterFlow1 ICM", _
                                                                       "WaterFlow SPI1_2 ", _
                                                                       "WaterFlow SPI1_1"})
        Dim plst_WaterFlowStrings_2 As New List(Of String)(New String() {"WaterFlow SPI2_2 ", _
                                                                         "WaterFlow SPI2_1", _
                                                                         "Comp.ADC5 dir.", _
                                                                         "Comp.ADC5 flt."})
        Dim plst_CompDirStrings As New List(Of String)(New String() {"Comp.ADC1 dir.", _
                                                                     "Comp.ADC2 dir.", _
                                                                     "Comp.ADC3 dir.", _
                                                                     "Comp.ADC4 dir."})
        Dim plst_CompFltStrings As New List(Of String)(New String() {"Comp.ADC1 flt.", _
                                                                     "Comp.ADC2 flt.", _
                                                                     "Comp.ADC3 flt.", _
                                                                     "Comp.ADC4 flt."})
        ' The same factor is written as a literal in the uc_DS_Filter_4 entry below, so a change
        ' has to be made in both places.
        Dim pdblADCtoCurrent As Double = 0.000335693359375

        plst_Addresses.Add(New MultiDimList("Disabled", Nothing, Nothing))
        plst_Addresses.Add(New MultiDimList("ExtSPI_3_ADC_Ch_1/2/3/4", _
                                            New uc_DS_Filter_2(12, 16, pdblADCtoCurrent), _
                                            plst_SPIxChxStrings))
        plst_Addresses.Add(New MultiDimList("ExtSPI_4_ADC_Ch_1/2/3/4", _
                                            New uc_DS_Filter_2(12, 16, pdblADCtoCurrent), _
                                            plst_SPI2xChxStrings))
        plst_Addresses.Add(New MultiDimList("WaterFlow_2/1 (ICM), WaterFlow_2/1 (SPI1)]", _
                                            New uc_DS_Filter_3(12, 16), _
                                            plst_WaterFlowStrings))
        plst_Addresses.Add(New MultiDimList("WaterFlow_2/1 (SPI2), Comp._ADC_5_Direct[15..0], Compr_ADC_5_Filtered[15..0]", _
                                            New uc_DS_Filter_4(12, 16, 0.000335693359375), _
                                            plst_WaterFlowStrings_2))
        plst_Addresses.Add(New MultiDimList("Comparator_ADC_1/2/3/4_Direct[15..0]", _
                                            New uc_DS_Filter_2(12, 16, pdblADCtoCurrent), _
                                            plst_CompDirStrings))
        plst_Addresses.Add(New MultiDimList("Comparator_ADC_1/2/3/4_Filtered[15..0]", _
                                            New uc_DS_Filter_2(12, 16, pdblADCtoCurrent), _
                                            plst_CompFltStrings))

        UserControl_DataStorage.plstDataSourceEntriesADV = plst_Addresses
        ' Tells the data storage control which module the sources belong to.
        UserControl_DataStorage.piParentUSINr = strctModulePosition.iUSINr
        UserControl_DataStorage.piParentModuleNr = strctModulePosition.iModuleNr
        ' The address labels name 16-bit fields ([15..0]) and each entry lists four names: 4 x 16
        ' = 64 bits per address.
        UserControl_DataStorage.piBitPerAddress = 64

    End Sub

    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged

        ' Only direct children of the selected tab page are notified. Controls nested deeper do
        ' not get MyTabPageWasSelected.
        For Each ctl As Control In tabctl_FunctionalityCollection.SelectedTab.Controls

            If ctl.GetType.GetInterfaces.Contains(GetType(IMyTabPageWasSelected)) Then
                TryCast(ctl, IMyTabPageWasSelected).MyTabPageWasSelected()
            End If

        Next

    End Sub

    Private Sub ChangeSPIUserControl(ByVal sender As Object, ByVal e As EventArgs) Handles cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, _
                                                                                           cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, _
                                                                                           cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, _
                                                                                           cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, _
                                                                                           cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, _
                                                                                           cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, _
                                                                                           cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, _
                                                                                           cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged


        'This event handler is binded to both cbo_SelectConnectedModule_SPI_CH1..4 and cbo_ModuleVersion_SPI_CH1..4, therefore sender can be either
        'a modules combo box (with a list of all compatible modules) or a version selection combo box. The compatible modules list can be chosen
        'when a module of an older version instance is needed e.g. the SPI ADC module 3.0 can also be adressed as 2.2 version.
        'Depending on which combo box selectedindex-method was executed, different reactions (interpretation of combo box selected index)
        'shall take place.

        'First, when items in combo box are added or an index is set all event handlers are triggered. In order to avoid unwanted actions
        'the module variable bIgnoreComboBoxChanges is used

        'Controls are only drawn when the controls parent tabpage is visible i.e. internal "visible"-properties are true, 
        'this is indepandently of "visible"-property settings in the form or the latenesss of visibile-property settings of the tabpage

        If bIgnoreComboBoxChanges = True Then Exit Sub

        'Find out to which combobox we belong to
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(DirectCast(sender, ComboBox).Name, 1))
        ' Both combo boxes of a channel must be direct children of the same tab page. The page is
        ' found from the sender's Parent name, and the partner box is looked up by name in that
        ' page's Controls. The channel number is the last character of the sender's name, so the
        ' box names must end in 1 to 4.
        Dim sCurrentTabPageName As String = DirectCast(sender, ComboBox).Parent.Name
        'Find out which Tabpage holds 4 C-SPI_Hub-Tab pages
        Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(sCurrentTabPageName)
        'Get selected index values
        Dim iSelected_iModuleID As Integer = DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPI_CHx.ToString("0")), ComboBox).SelectedIndex
        ' Both indexes are read after the change, whichever box raised the event. An index of -1
        ' matches no case below, so no control is added.
        Dim iSelected_iModuleVersion As Integer = DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_CHx.ToString("0")), ComboBox).SelectedIndex

        Dim bOnlyModuleVersionChanged As Boolean = False

        ' After a version-only change, Init_cbo_ModuleVersion_SPI_CHx returns at once so the
        ' user's version choice is not reset to "00".
        If CType(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") Then
            bOnlyModuleVersionChanged = True
        End If

        'Reaction when combobox for module or version name is changed:
        'Deactivate interlocks, SPIAdmi, Ch-TabPage attached to the connected module, activate label-field
        'of the SPI_Hub channel

        'Remove 00-01, 00-00, 02_00, 03_00,... modules and 00-02 modules according to list boxes modul id and version

        If RemoveUserControlFromTabPage(iIndexOfTabPage, _
                                        iSPI_CHx, _
                                        iSelected_iModuleID, _
                                        iSelected_iModuleVersion, _
                                        bOnlyModuleVersionChanged) Then
            'no actions are necessary at different modules, that means new module is inserted
            'In this case add switch for new unknown modules is inserted
            DirectCast( _
            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage) _
            .Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."

            ' The coral "no status" state holds until the new control raises
            ' evt_uc_SendsResultOfModuleID_VersionComparison.
            ' evt_uc_SPI_TabPageModule_IDAndVersion then sets the text and color.
            DirectCast( _
            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage) _
            .Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        Else
            'if user control removed i.e. channel switched from ok to bad connection then exit
            'all further activities should not be performed in this case
            Exit Sub
        End If

        ' Reached only when RemoveUserControlFromTabPage returned True, i.e. no control already on
        ' this page matches the selected module ID and version. A matching control makes the
        ' handler exit above, so the same module is never added twice.
        Select Case iSelected_iModuleID
            ' Each RemoveUserControlFromTabPage call removes at most one control, so this second
            ' call clears another module control if one is still on the page.
            Case 0 'No connection means "00_00" or "00_01"
                'Remove 00-02 Modules
                RemoveUserControlFromTabPage(iIndexOfTabPage, _
                                             iSPI_CHx, _
                                             iSelected_iModuleID, _
                                             iSelected_iModuleVersion, _
                                             bOnlyModuleVersionChanged)

            Case 1 'SPI Admi module connected e.g. "00_00" or "00_01"
                Select Case iSelected_iModuleVersion

                    Case 0 'User selected SPI module name "ExtSPI in version 00"
                        ' The tab page name passed in comes back as e.sTabName in every event. The
                        ' handlers read the channel number from its last character, so tab page
                        ' names must end in the channel digit 1 to 4.
                        Dim uc_ExtSPI As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, _
                                                                              strctModulePosition.iModuleNr, _
                                                                              tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, _
                                                                              10, 50, 3)

                        'Note: When renaming user controls name for SPI pages please note the extension of the original name -
                        '_x where x = 0,1,3,4
                        uc_ExtSPI.Name = uc_ExtSPI.Name.Replace("uc_", "UserControl_") & "_" & sCurrentTabPageName
                        ' Every control added to a tab page is also added to this list.
                        ' RemoveUserControlFromTabPage removes it from both, so the two stay in
                        ' step.
                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_ExtSPI)
                        ' The control must be on the tab page before SetFSP086_097 below, because
                        ' GenFSP086DataString and GenFSP097DataString only see controls in the tab
                        ' page's Controls collection. The same order is kept for every module type
                        ' below.
                        tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_ExtSPI)

                        'Add event implementation static to each type of user control (not pseudo instance-specific)
                        AddHandler uc_ExtSPI.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        AddHandler uc_ExtSPI.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        AddHandler uc_ExtSPI.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                        ' Only this module type forwards interlock changes. When it is removed,
                        ' its two interlocks are cleared explicitly in
                        ' RemoveUserControlFromTabPage.
                        AddHandler uc_ExtSPI.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                        ' Requests the hub status after the change and resends both configuration
                        ' words, now including the new control.
                        ReadFSP106_ExtSPI_Status()
                        SetFSP086_097()
                    Case 1 'User selected SPI module name "ExtSPI in version 01"
                        Dim uc_ExtSPI As New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, _
                                                                              strctModulePosition.iModuleNr, _
                                                                              tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, _
                                                                              10, 50, 3)

                        'Note: When renaming user controls name for SPI pages please note the extension of the original name -
                        '_x where x = 0,1,3,4
                        uc_ExtSPI.Name = uc_ExtSPI.Name.Replace("uc_", "UserControl_") & "_" & sCurrentTabPageName


                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_ExtSPI)
                        tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_ExtSPI)

                        'Add event implementation static to each type of user control (not pseudo instance-specific)
                        AddHandler uc_ExtSPI.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        AddHandler uc_ExtSPI.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        AddHandler uc_ExtSPI.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                        ReadFSP106_ExtSPI_Status()
                        SetFSP086_097()
                End Select

            ' Selecting this entry only removes the previous control. Nothing is added, and the
            ' status label stays coral with the "No connection status readable" text.
            Case 2 'removed id 2, only 2.2 exists -> see iModuleID = 1

            Case 3
                Dim uc_SPI_MainsSync As New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, _
                                                                          strctModulePosition.iModuleNr, _
                                                                          tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, _
                                                                          10, 50)
                'Note: When renaming user controls name for SPI pages please note the extension of the original name -
                '_x where x = 0,1,3,4
                uc_SPI_MainsSync.Name = uc_SPI_MainsSync.Name.Replace("uc_", "UserControl_") & "_" & sCurrentTabPageName

                uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_MainsSync)
                tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_MainsSync)

                'Add event implementation static to each type of user control (not pseudo instance-specific)
                AddHandler uc_SPI_MainsSync.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                AddHandler uc_SPI_MainsSync.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                ReadFSP106_ExtSPI_Status()
                SetFSP086_097()
                ' Modules 3 and 4 also request FSP101. That read is skipped while a file is
                ' loading.
                ReadModifyWriteFSP101_WaterFlow_Thresholds()

            Case 4
                Dim uc_SPIADCMod3 As New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, _
                                                                 strctModulePosition.iModuleNr, _
                                                                 tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, _
                                                                 10, 50)
                'Note: When renaming user controls name for SPI pages please note the extension of the original name -
                '_x where x = 0,1,3,4
                uc_SPIADCMod3.Name = uc_SPIADCMod3.Name.Replace("uc_", "UserControl_") & "_" & sCurrentTabPageName

                uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPIADCMod3)
                tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPIADCMod3)

                'Add event implementation static to each type of user control (not pseudo instance-specific)
                AddHandler uc_SPIADCMod3.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                AddHandler uc_SPIADCMod3.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                ReadFSP106_ExtSPI_Status()
                SetFSP086_097()
                ReadModifyWriteFSP101_WaterFlow_Thresholds()

        End Select
    End Sub

    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()
        ' Queues only a read of FSP101, under the same two conditions as ReadFSP106_ExtSPI_Status.
        If mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False And Me.Name.Contains("PCA defined module not connected!") = False Then
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                         strctModulePosition.iUSINr, _
                                                         strctModulePosition.iModuleNr, _
                                                         "FSP101_WaterFlow_Thresholds", _
                                                         "")
        End If
    End Sub

    ''' <summary>
    ''' Scans the tab page from the last control backwards and removes the first module control that
    ''' does not match the selected module ID and version. Exit For stops after one removal, so one
    ''' call removes at most one control. Returns False if a control matching the selection was met
    ''' before the loop stopped; the caller takes that as "already shown, nothing to rebuild".
    ''' Returns True otherwise, including for a page without module controls. Each removal resets
    ''' the version combo box (unless only the version changed), detaches the handlers, drops the
    ''' control from the administration list, disposes it and resends FSP086 and FSP097.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, _
                                                  ByVal iSPI_CHx As Integer, _
                                                  ByVal iModuleID As Integer, _
                                                  ByVal iModuleVersion As Integer, _
                                                  ByVal bOnlyModuleVersionChanged As Boolean) As Boolean

        Dim bEverythingOK As Boolean = True

        'Delete not necessary 01-01 module
        For i As Integer = tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_IO_Extension_Module_00_00 Then

                ' A 00_00 control stays only when module ID 1, version 0 is selected. The blocks
                ' below apply the same rule for their own type: 00_01 stays for 1/1, 02_00 for 3/0
                ' and 03_00 for 4/0.
                If iModuleID <> 1 Or iModuleVersion <> 0 Then
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, _
                                                   iSPI_CHx, _
                                                   1, _
                                                   bOnlyModuleVersionChanged)
                    Dim uc_CurrentModuleVersion As New uc_SPI_IO_Extension_Module_00_00
                    uc_CurrentModuleVersion = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i), uc_SPI_IO_Extension_Module_00_00)

                    'Remove event implementation static to each type of user control (not pseudo instance-specific)
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                    ' Once its handler is detached, the control can no longer report interlock
                    ' changes. Both interlocks of this channel (numbers 1 and 2) are therefore
                    ' withdrawn here directly. The called handler acts only for channels 1 and 2.
                    For iA As Integer = 1 To 2
                        evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, _
                                                                                                                          Nothing, _
                                                                                                                          New MyGenericEventArgs(False, _
                                                                                                                                                 iA, _
                                                                                                                                                 String.Empty, _
                                                                                                                                                 Color.Empty)))
                    Next

                    ' The control must leave the page before SetFSP086_097 runs below, because the
                    ' generators read the controls still on the tab pages. Otherwise the removed
                    ' module's bits would be sent again.
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_CurrentModuleVersion)
                    uc_CurrentModuleVersion.Dispose()

                    SetFSP086_097()
                    Exit For
                Else
                    bEverythingOK = False
                End If
            End If

            'Delete not necessary 01-02 module
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_IO_Extension_Module_00_01 Then

                If iModuleID <> 1 Or iModuleVersion <> 1 Then
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, _
                                                   iSPI_CHx, _
                                                   1, _
                                                   bOnlyModuleVersionChanged)
                    Dim uc_CurrentModuleVersion As New uc_SPI_IO_Extension_Module_00_01
                    uc_CurrentModuleVersion = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i), uc_SPI_IO_Extension_Module_00_01)


                    'Remove event implementation static to each type of user control (not pseudo instance-specific)
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_CurrentModuleVersion)
                    uc_CurrentModuleVersion.Dispose()

                    SetFSP086_097()
                    Exit For
                Else
                    bEverythingOK = False
                End If

            End If

            'Delete not necessary 02-00 module
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_MainsSync_Module_02_00 Then

                If iModuleID <> 3 Or iModuleVersion <> 0 Then
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, _
                                                   iSPI_CHx, _
                                                   1, _
                                                   bOnlyModuleVersionChanged)
                    Dim uc_CurrentModuleVersion As New uc_SPI_MainsSync_Module_02_00
                    uc_CurrentModuleVersion = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i), uc_SPI_MainsSync_Module_02_00)

                    'Remove event implementation static to each type of user control (not pseudo instance-specific)
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_CurrentModuleVersion)
                    uc_CurrentModuleVersion.Dispose()

                    SetFSP086_097()
                    Exit For
                Else
                    bEverythingOK = False
                End If

            End If

            'Delete not necessary 03-00 module
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_ADC_Module_03_00 Then

                If iModuleID <> 4 Or iModuleVersion <> 0 Then
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, _
                                                   iSPI_CHx, _
                                                   1, _
                                                   bOnlyModuleVersionChanged)
                    Dim uc_CurrentModuleVersion As New uc_SPI_ADC_Module_03_00
                    uc_CurrentModuleVersion = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i), uc_SPI_ADC_Module_03_00)

                    'Remove event implementation static to each type of user control (not pseudo instance-specific)
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_CurrentModuleVersion.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_CurrentModuleVersion)
                    uc_CurrentModuleVersion.Dispose()

                    SetFSP086_097()
                    Exit For
                Else
                    bEverythingOK = False
                End If

            End If

        Next

        Return bEverythingOK
    End Function

    ''' <summary>
    ''' Fills the version box with iNbrOfVersions entries "00", "01", ..., selects the first one and
    ''' disables the box when there is only one entry. Every caller here passes 1, so after a module
    ''' change the box holds just "00" and the user cannot change it.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, _
                                               ByVal iSPI_Chx As Integer, _
                                               ByVal iNbrOfVersions As Integer, _
                                               ByVal bOnlyModuleVersionChanged As Boolean)

        If bOnlyModuleVersionChanged Then
            Exit Sub
        End If

        DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & _
                                                                                      iSPI_Chx.ToString), ComboBox).Items.Clear()

        For iA As Integer = 0 To iNbrOfVersions - 1
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & _
                                                                                          iSPI_Chx.ToString), ComboBox).Items.Add( _
                                                                                                                                   iA.ToString("00"))
        Next

        ' Setting SelectedIndex raises SelectedIndexChanged, which is wired to
        ' ChangeSPIUserControl. The flag makes that call return at once, so a removal in progress
        ' does not start a second rebuild.
        bIgnoreComboBoxChanges = True
        DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & _
                                                                                      iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
        bIgnoreComboBoxChanges = False

        If iNbrOfVersions = 1 Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & _
                                                                                          iSPI_Chx.ToString), ComboBox).Enabled = False
        Else
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & _
                                                                                          iSPI_Chx.ToString), ComboBox).Enabled = True
        End If

        DirectCast( _
        tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & _
                                                                          iSPI_Chx.ToString("0")), ComboBox).BackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged


    End Sub

    ''' <summary>
    ''' Writes the merged FSP086 and FSP097 words for all four channels, in that order. Unlike the
    ''' read requests, it is not held back by bCurrentlyLoadingFile, so module changes made while a
    ''' file loads are still queued. Nothing is sent when the form name contains "PCA defined module
    ''' not connected!".
    ''' </summary>
    Private Sub SetFSP086_097()
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                         strctModulePosition.iUSINr, _
                                                         strctModulePosition.iModuleNr, _
                                                         "FSP086_SPI_Ext_Cfg", _
                                                         GenFSP086DataString)

            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", _
                                                         strctModulePosition.iUSINr, _
                                                         strctModulePosition.iModuleNr, _
                                                         "FSP097_ExtSPI_IO_Outputs", _
                                                         GenFSP097DataString)

        End If
    End Sub

    ''' <summary>
    ''' Queues a read of the hub status. It is skipped while a file is loading or when the form name
    ''' marks the module as not connected.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            If mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False Then
                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                             strctModulePosition.iUSINr, _
                                                             strctModulePosition.iModuleNr, _
                                                             "FSP106_ExtSPI_Status", _
                                                             "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds or removes interlock 1 or 2 of a hub channel in the interlock list. bBooleanArg True
    ''' adds it with interlock type 4, and False clears it. Channels 3 and 4 are ignored.
    ''' </summary>
    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        'Get SPI Hub channel info
        Dim sTabName As String = e.sTabName
        ' For example, "tabpg_SPIHubCH2" gives channel 2.
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(sTabName, 1))

        Dim bAddInterlock As Boolean = e.clsOptMyGenericEventArg.bBooleanArg

        'Get ICM_FlowSDS interlock info compatible format
        Dim iInterlockNumber As Integer = e.clsOptMyGenericEventArg.iIntegerArg

        ' Interlock bits start after 35. Channel 1 uses 36 and 37, and channel 2 uses 38 and 39.
        ' Example: channel 2, interlock 2 gives 35 + 2 + 1 + 1 = 39.
        Dim iInterlockBitIndex As Integer = 35 + _
                                            ((iSPI_CHx - 1) * 2) + _
                                            (iInterlockNumber - 1) + 1

        'Work only with SPI Hub channel 0 and 1
        If iSPI_CHx = 1 Or iSPI_CHx = 2 Then
            'Load data into the InterlocklistControl
            InterlocklistControl.piInterlockBitIndex = iInterlockBitIndex
            ' The existing entry for the bit is loaded first, so only the fields set below change.
            ' CopyInterlockIntoInterlockList must come after all property changes, and drawing and
            ' the user-box refresh must come after the copy.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            'Set interlock to "in use"
            InterlocklistControl.pbInterlockBitIsInUse = bAddInterlock

            If bAddInterlock = True Then
                'if interlock is correctly configured the general interlock definition method will be implemented, 
                'the method remains unchanged, therefore disabled
                'see details in uc_CS_Dialog-functionality for the worksheet FSP032_CSU_Interlocklist_Builder
                InterlocklistControl.piInterlockType = 4
            Else
                ' Removing resets the type and all capture, filter and enable flags, so the bit
                ' returns to an unused entry.
                InterlocklistControl.piInterlockType = 0 'In the moment seen as the default parameter for not used interlocks -
                'however also matches well to the detected trip response flag
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If
            'Update special functions
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            'Put ICM Flow module outputs and ICM interlock configuration into the 
            'interlocklist
            InterlocklistControl.CopyInterlockIntoInterlockList()

            'Draw interlock list
            InterlocklistControl.DrawInterlockListNew()

            'Update user boxes and header for flex control with new interlock configurations
            InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(iInterlockBitIndex)
        End If
    End Sub
    ''' <summary>
    ''' Shows a control's ID and version comparison result on its channel's status label. The page
    ''' is found by the name "tabpg_SPIHubCH" plus the channel digit, so all four pages must be
    ''' named that way.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)

        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(e.sTabName, 1))
        Dim iTabPageIndex As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHx.ToString)

        DirectCast(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & _
                                                                                   iSPI_CHx.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg

        'Color change 
        '0: equal label backcolor -> lawngreen 
        '1: equal label backcolor -> yellow
        '2: equal label backcolor -> lightcoral
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & _
                                                                                       iSPI_CHx.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & _
                                                                                       iSPI_CHx.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & _
                                                                                       iSPI_CHx.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        Else
            ' Any value other than 0, 1 or 2 is shown like 2.
            DirectCast(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("lbl_ConnectionStatus_SPI_CH" & _
                                                                                       iSPI_CHx.ToString("0")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
        End If

    End Sub

    ''' <summary>
    ''' Forwards a control's USB request to this form's module address. Controls know only their own
    ''' channel, so writes to FSP086 and FSP097 are merged here with the state of the other three
    ''' channels before sending.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim sFinalFSPData As String = String.Empty
        'Get SPI Hub channel info
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(e.sTabName, 1))

        'Mege old serial bus data for 1/2/3/4ExtSPI in case of a writing action for FSP086_097 only 
        '(usercontrol has only knownedge about data related to his channel, not about channel 2,3,4!)
        If e.clsUSICommunication.sRDWR = "WR" Then
            ' The FSP number is read from characters 3 to 5 of sFSPNr. For example,
            ' "FSP086_SPI_Ext_Cfg" gives "086" = 86 and "FSP097_ExtSPI_IO_Outputs" gives 97. A
            ' name shorter than six characters, or without digits there, makes Substring or
            ' Convert.ToInt64 throw. Only write requests are merged. For reads sFinalFSPData stays
            ' empty and the request is forwarded as it is.
            Select Case Convert.ToInt64(e.clsUSICommunication.sFSPNr.Substring(3, 3))

                ' For 086 the data sent by the control is not used. The whole word is rebuilt from
                ' every control on all four tab pages, so a write from one channel always carries
                ' the current bits of the others.
                Case 86

                    '
                    'Write-Case:

                    'Generate FSP086_SPI_Ext_Cfg content:
                    '
                    '24-Bit data string transmitted to SPI GPIO expander (part of SPI-Hub):
                    'Bit0:    spare
                    'Bit1:    Interlock of SPI0-Ch0      1:but not possible to set
                    'Bit2:    Interlock of SPI0-Ch1      1:but not possible to set
                    'Bit3:    Interlock of SPI1-Ch0      1:but not possible to set
                    'Bit4:    spare
                    'Bit5:    spare
                    'Bit6:    PDx_3 Type Ch1             0: simple switch; 1: power source available
                    'Bit7:    PDx_3 Type Ch2             0: simple switch; 1: power source available
                    'Bit8:    PDx_3 Type Ch3             0: simple switch; 1: power source available
                    'Bit9:    PDx_3 Type Ch4             0: simple switch; 1: power source available
                    'Bit10..11spare
                    'Bit12..15I2C-Address selection      1100bin
                    'Bit16:   SPI_3  Ch1 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
                    'Bit17:   SPI_3  Ch2 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
                    'Bit18:   SPI_3  Ch3 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
                    'Bit19:   SPI_3  Ch4 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
                    'Bit20:   SPI_4  Ch1 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
                    'Bit21:   SPI_4  Ch2 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
                    'Bit22:   SPI_4  Ch3 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
                    'Bit23:   SPI_4  Ch4 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01


                    sFinalFSPData = GenFSP086DataString()


                Case 97
                    '
                    'Read-Modify-Write Case:
                    '
                    'Generate FSP097_ExtSPI_IO_Outputs content:
                    '
                    '23-Bit data string transmitted to SPI GPIO expander
                    'Bit0:    ADC_3Ch1_CS                    0: Disable ADC_3 Ch1 data transfer; 1: Enable ADC_3 Ch1 data transfer
                    'Bit1:    ADC_3Ch1_LDAC                  0: Disable ADC_3 Ch1 data transfer; 1: Enable ADC_3 Ch1 data transfer
                    'Bit2:   ADC_3Ch2_CS                     0: Disable ADC_3 Ch2 data transfer; 1: Enable ADC_3 Ch2 data transfer
                    'Bit3:    ADC_3Ch2_LDAC                  0: Disable ADC_3 Ch2 data transfer; 1: Enable ADC_3 Ch2 data transfer
                    'Bit4:   ADC_3Ch3_CS                     0: Disable ADC_3 Ch3 data transfer; 1: Enable ADC_3 Ch3 data transfer
                    'Bit5:    ADC_3Ch3_LDAC                  0: Disable ADC_3 Ch3 data transfer; 1: Enable ADC_3 Ch3 data transfer
                    'Bit6:   ADC_3Ch4_CS                     0: Disable ADC_3 Ch4 data transfer; 1: Enable ADC_3 Ch4 data transfer
                    'Bit7:    ADC_3Ch4_LDAC                  0: Disable ADC_3 Ch4 data transfer; 1: Enable ADC_3 Ch4 data transfer
                    'Bit8:   ADC_4Ch1_CS                     0: Disable ADC_4 Ch1 data transfer; 1: Enable ADC_4 Ch1 data transfer
                    'Bit9:    ADC_4Ch1_LDAC                  0: Disable ADC_4 Ch1 data transfer; 1: Enable ADC_4 Ch1 data transfer
                    'Bit10:   ADC_4Ch2_CS                     0: Disable ADC_4 Ch2 data transfer; 1: Enable ADC_4 Ch2 data transfer
                    'Bit11:   ADC_4Ch2_LDAC                  0: Disable ADC_4 Ch2 data transfer; 1: Enable ADC_4 Ch2 data transfer
                    'Bit12:   ADC_4Ch3_CS                     0: Disable ADC_4 Ch3 data transfer; 1: Enable ADC_4 Ch3 data transfer
                    'Bit13:   ADC_4Ch3_LDAC                  0: Disable ADC_4 Ch3 data transfer; 1: Enable ADC_4 Ch3 data transfer
                    'Bit14:   ADC_4Ch4_CS                     0: Disable ADC_4 Ch4 data transfer; 1: Enable ADC_4 Ch4 data transfer
                    'Bit15:   ADC_4Ch4_LDAC                  0: Disable ADC_4 Ch4 data transfer; 1: Enable ADC_4 Ch4 data transfer
                    'Bit16..30   spare
                    'Bit31:   DS_LED_SPI4                    LED Output for Digital Source 6
                    'Bit32:   spare
                    'Bit33:   DS_LED_SPI3                    LED Output for Digital Source 5
                    'Bit34:   spare
                    'Bit35..47   spare
                    'Bit48..53:  not related to ICB         set to 0

                    '24-Bit data string transmitted to SPI GPIO expander (part of SPI-Hub):
                    'Bit6..7                    not related to ICB ->set to 0


                    'Mege old serial bus data for 1/2/3/4ExtSPI in case of a writing action for FSP086_097 only 
                    '(usercontrol has only knownedge about data related to his channel, not about channel 2,3,4!)
                    sFinalFSPData = GenFSP097DataString()


                    ' GenFSP097DataString returns 16 characters, four per channel, with channel 4
                    ' first. Channel n therefore owns characters (4 - n) * 4 to (4 - n) * 4 + 3.
                    ' The sender's four characters replace only its own slot. The other three
                    ' slots keep what the current controls generate, or "1111" for a channel
                    ' without a 00_00 control. Example: with no 00_00 control on any page and
                    ' channel 2 sending "0000", the result is "1111111100001111". sOptFSPData must
                    ' be exactly four characters, otherwise the word is no longer 16 characters
                    ' long. An empty sOptFSPData sends the generated word unchanged.
                    If e.clsUSICommunication.sOptFSPData <> String.Empty Then
                        Select Case iSPI_CHx
                            Case 1
                                sFinalFSPData = sFinalFSPData.Substring(0, 12) & _
                                                e.clsUSICommunication.sOptFSPData
                            Case 2
                                sFinalFSPData = sFinalFSPData.Substring(0, 8) & _
                                                e.clsUSICommunication.sOptFSPData & _
                                                sFinalFSPData.Substring(12, 4)
                            Case 3
                                sFinalFSPData = sFinalFSPData.Substring(0, 4) & _
                                                e.clsUSICommunication.sOptFSPData & _
                                                sFinalFSPData.Substring(8, 8)
                            Case 4
                                sFinalFSPData = e.clsUSICommunication.sOptFSPData & _
                                                sFinalFSPData.Substring(4, 12)
                        End Select
                    End If

                Case Else
                    'All other write actions on FSP numbers, there is no need
                    'to merge survey sets or complex data of all SPI_Hub channels
                    'done like above for 86_097
                    sFinalFSPData = e.clsUSICommunication.sOptFSPData
            End Select
        End If

        mod_Events.mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, _
                                                     strctModulePosition.iUSINr, _
                                                     strctModulePosition.iModuleNr, _
                                                     e.clsUSICommunication.sFSPNr, _
                                                     sFinalFSPData)
    End Sub

    Private Function GenFSP086DataString() As String


        'During build up of data sting, data string build up depends on the instance having the
        'most up to date data, when selected module id has changed but selected module version
        'is always 1 (no update) the for this combobox unselected action is neglected, the
        'data string of last module instance representing serial GPIO data is used
        'Depending on the managed serial bus data groups bitdata of different instance
        'and e.g. channels may be combined
        'Sequence of method calls is also important when different instances and/or user 
        'boxes have to be merged

        '
        'Write-Case:

        'Generate FSP086_SPI_Ext_Cfg content:
        '
        '24-Bit data string transmitted to SPI GPIO expander (part of SPI-Hub):
        'Bit0:    not related to ICB         set to 0    
        'Bit1:    Interlock of SPI0-Ch0      1:but not possible to set
        'Bit2:    Interlock of SPI0-Ch1      1:but not possible to set
        'Bit3:    not related to ICB         set to 0
        'Bit4:    not related to ICB         set to 0
        'Bit5:    not related to ICB         set to 0
        'Bit6:    PDx_3 Type Ch1             0: simple switch; 1: power source available
        'Bit7:    PDx_3 Type Ch2             0: simple switch; 1: power source available
        'Bit8:    PDx_3 Type Ch3             0: simple switch; 1: power source available
        'Bit9:    PDx_3 Type Ch4             0: simple switch; 1: power source available
        'Bit10:   not related to ICB         set to 0
        'Bit11:   not related to ICB         set to 0
        'Bit12..15I2C-Address selection      1100bin
        'Bit16:   SPI_3  Ch1 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit17:   SPI_3  Ch2 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit18:   SPI_3  Ch3 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit19:   SPI_3  Ch4 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit20:   SPI_4  Ch1 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
        'Bit21:   SPI_4  Ch2 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
        'Bit22:   SPI_4  Ch3 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
        'Bit23:   SPI_4  Ch4 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01

        '24-Bit data string transmitted to SPI GPIO expander (part of SPI-Hub):
        'Bit16: 1:but not possible to set
        'Bit17: 1:but not possible to set
        'Bit18: 1:but not possible to set


        'All user control sets of data bits are merged into one data string, but for each bits 
        'of the data string set all connected user controls are queriedi because the number
        'of controls and type of controls may change frequently
        Dim lngBitData As UInt64 = 0
        ' The bits of all 00_00 and 03_00 controls on the four pages are ORed together. A bit set
        ' by any channel is sent as set, and no control can clear another channel's bit. A page
        ' without such a control contributes 0.
        For i As Integer = 1 To 4

            ' All four pages "tabpg_SPIHubCH1" to "tabpg_SPIHubCH4" must exist, because IndexOfKey
            ' returns -1 for a missing page and indexing with -1 throws.
            For Each uc As uc_SPI_IO_Extension_Module_00_00 In _
            tabctl_FunctionalityCollection.TabPages(tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                If TypeOf uc Is uc_SPI_IO_Extension_Module_00_00 Then
                    lngBitData = lngBitData Or Convert.ToUInt64(DirectCast(uc, uc_SPI_IO_Extension_Module_00_00).flGenerateFSP086Content)
                End If
            Next

            For Each uc As uc_SPI_ADC_Module_03_00 In _
            tabctl_FunctionalityCollection.TabPages(tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)).Controls.OfType(Of uc_SPI_ADC_Module_03_00)()

                If TypeOf uc Is uc_SPI_ADC_Module_03_00 Then
                    lngBitData = lngBitData Or Convert.ToUInt64(DirectCast(uc, uc_SPI_ADC_Module_03_00).flGenerateFSP86Content)
                End If
            Next
        Next

        ' Six hex digits cover the 24 bits of the word. For example, the 1100b address selection
        ' alone at bits 12..15 equals &HC000.
        Return _
        mod_Convert.mod_Convert_LongToHexString(Convert.ToInt64(lngBitData), 6)

    End Function

    Private Function GenFSP097DataString() As String
        'During build up of data sting, data string build up depends on the instance having the
        'most up to date data, when selected module id has changed but selected module version
        'is always 1 (no update) the for this combobox unselected action is neglected, the
        'data string of last module instance representing serial GPIO data is used
        'Depending on the managed serial bus data groups bitdata of different instance
        'and e.g. channels may be combined
        'Sequence of method calls is also important when different instances and/or user 
        'boxes have to be merged

        '
        'Write-Case:

        'Generate FSP086_SPI_Ext_Cfg content:
        '
        '24-Bit data string transmitted to SPI GPIO expander (part of SPI-Hub):
        'Bit0:    not related to ICB         set to 0
        'Bit1:    Interlock of SPI0-Ch0      1:but not possible to set
        'Bit2:    Interlock of SPI0-Ch1      1:but not possible to set
        'Bit3:    not related to ICB         set to 0
        'Bit4:    not related to ICB         set to 0
        'Bit5:    not related to ICB         set to 0
        'Bit6:    PDx_3 Type Ch1             0: simple switch; 1: power source available
        'Bit7:    PDx_3 Type Ch2             0: simple switch; 1: power source available
        'Bit8:    PDx_3 Type Ch3             0: simple switch; 1: power source available
        'Bit9:    PDx_3 Type Ch4             0: simple switch; 1: power source available
        'Bit10:   not related to ICB         set to 0
        'Bit11:   not related to ICB         set to 0
        'Bit12..15I2C-Address selection      1100bin
        'Bit16:   SPI_3  Ch1 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit17:   SPI_3  Ch2 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit18:   SPI_3  Ch3 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit19:   SPI_3  Ch4 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_3 Module 01
        'Bit20:   SPI_4  Ch1 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
        'Bit21:   SPI_4  Ch2 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
        'Bit22:   SPI_4  Ch3 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01
        'Bit23:   SPI_4  Ch4 A0/StandAlone   0: A0; 1: StandAlone; related to SPI_4 Module 01


        'Mege old serial bus data for 1/2/3/4ExtSPI in case of a writing action for FSP086_097 only 
        '(usercontrol has only knownedge about data related to his channel, not about channel 2,3,4!)
        Dim psFinalFSPData(3) As String
        ' A channel without a 00_00 control keeps "1111" in its four-character slot.
        psFinalFSPData(0) = "1111"
        psFinalFSPData(1) = "1111"
        psFinalFSPData(2) = "1111"
        psFinalFSPData(3) = "1111"

        For i As Integer = 1 To 4
            For Each uc As uc_SPI_IO_Extension_Module_00_00 In _
            tabctl_FunctionalityCollection.TabPages(tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                If TypeOf uc Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' If a page held two 00_00 controls, the last one in Controls order would set
                    ' the slot.
                    psFinalFSPData(i - 1) = DirectCast(uc, uc_SPI_IO_Extension_Module_00_00).fsGenerateFSP097Content
                End If
            Next
        Next

        ' Channel 4 comes first and channel 1 last. The slicing in
        ' evt_uc_SPI_xxx_WriteIntoUSBSendBuffer relies on this order and on four characters per
        ' slot.
        Return psFinalFSPData(3) & _
               psFinalFSPData(2) & _
               psFinalFSPData(1) & _
               psFinalFSPData(0)
    End Function

#End Region


End Class
End Namespace
