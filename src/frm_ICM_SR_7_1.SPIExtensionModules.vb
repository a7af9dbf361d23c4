Imports PPC = Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports PPV = Power_Config_Advanced.mod_Variables.ProjectWideVariables

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------
    ' Lists contains all dynamic created Usercontrols concerning ScreenUpdate
    ' -------------------------------------------------------------------------------------------------------

    ' dataflow control:
    ' True: Event "ChangeSPIUserControl" is locked
    ' False:   Event "ChangeSPIUserControl" is unlocked

    ''' <summary>
    ''' Handles the module and version comboboxes of all four channels.
    ''' </summary>
    Private Sub ChangeSPIUserControl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged
        ' to avoid reactions based on changes of controls inside this routine, the execution of this routine is cancled,
        ' when the bIgnoreComboBoxChanges variable is set to "true"
        If Not bIgnoreComboBoxChanges Then
            ' The channel is the last character of the combobox name, so the names must end in
            ' 1-4.
            Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions_StringRight(CType(sender, ComboBox).Name, 1))
            ' The combobox must sit directly on its tab page, because the parent's name is used as
            ' the page key.
            Dim sFullTabName As String = CType(sender, ComboBox).Parent.Name
            ' detect which TabPage is affected by the combobox-change
            Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(sFullTabName)
            ' detect the selected Index of the ComboBox which was changed - same index, both automatically changed
            Dim iModuleID As Integer = CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPI_CHx.ToString("0")), ComboBox).SelectedIndex
            Dim iModuleVersion As Integer = CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_CHx.ToString("0")), ComboBox).SelectedIndex
            Dim bOnlyModuleVersionChanged As Boolean = False

            ' if only module Version changed, it is not necessary to reinitialize the module version
            If CType(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") Then
                bOnlyModuleVersionChanged = True
            End If
            ' -------------------------------------------------------------
            If RemoveUserControlFromTabPage(iIndexOfTabPage, iSPI_CHx, iModuleID, iModuleVersion, bOnlyModuleVersionChanged) Then
                ' The status keeps this placeholder until the new panel reports its ID/version
                ' comparison through evt_uc_SPI_TabPageModule_IDAndVersion.
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = PPC.cColorLightCoral
            Else
                ' if an version of an module is already dynamically added to the Form, then module and version are not modified
                Exit Sub
            End If
            ' -------------------------------------------------------------

            Select Case iModuleID
                Case 0
                    ' Index 0 means no module, so the page is left without a panel.
                    RemoveUserControlFromTabPage(iIndexOfTabPage, iSPI_CHx, iModuleID, iModuleVersion, bOnlyModuleVersionChanged)
                Case 1
                    Select Case iModuleVersion
                        Case 0
                            Dim uc_SPI_IO_Extension_Module_00_00 As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)
                            ' replaces in the name uc_ with UserControl_  then adds the name of the tabpagename and adds the acutal version to the name
                            uc_SPI_IO_Extension_Module_00_00.Name = uc_SPI_IO_Extension_Module_00_00.Name.Replace("uc_", "UserControl_") & "_" & sFullTabName
                            ' The list and the page controls are kept in step;
                            ' RemoveUserControlFromTabPage removes the panel from both.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Extension_Module_00_00)
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_IO_Extension_Module_00_00)
                            ' connect incoming event of uc_SPI_IO_Extension_Module_00 (distribution of comm to lower layers -> uslb) to mod_event_methods
                            AddHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_WriteWaterMeassurementSettings, AddressOf Me.btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            ' Only this version hooks the interlock event, and only its removal
                            ' clears the channel's interlocks.
                            AddHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf Me.evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                            ' The panel is added to the page before these calls because
                            ' GenFSP086DataString and GenFSP097DataString scan the tab pages for
                            ' panels. Called earlier, the new module would be missing from the
                            ' written configuration.
                            ReadFSP106_ExtSPI_Status()
                            SetFSP086_097()
                        Case 1
                            Dim uc_SPI_IO_Extension_Module_00_01 As New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)
                            ' replaces in the name uc_ with UserControl_ then adds the name of the tabpagename and adds the acutal version to the name
                            uc_SPI_IO_Extension_Module_00_01.Name = uc_SPI_IO_Extension_Module_00_01.Name.Replace("uc_", "UserControl_") & "_" & sFullTabName
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Extension_Module_00_01)
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_IO_Extension_Module_00_01)
                            ' connect incoming event of uc_SPI_IO_Extension_Module_00 (distribution of comm to lower layers -> uslb) to mod_event_methods
                            AddHandler uc_SPI_IO_Extension_Module_00_01.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler uc_SPI_IO_Extension_Module_00_01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler uc_SPI_IO_Extension_Module_00_01.evt_uc_WriteWaterMeassurementSettings, AddressOf Me.btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            ReadFSP106_ExtSPI_Status()
                            SetFSP086_097()
                    End Select

                Case 3
                    Dim uc_SPI_MainsSync_Module_02_00 As New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    ' replaces in the name uc_ with UserControl_ then adds the name of the tabpagename and adds the acutal version to the name
                    uc_SPI_MainsSync_Module_02_00.Name = uc_SPI_MainsSync_Module_02_00.Name.Replace("uc_", "UserControl_") & "_" & sFullTabName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_MainsSync_Module_02_00)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_MainsSync_Module_02_00)
                    ' connect incoming event of uc_SPI_Mainssync_Module_02_00 (distribution of comm to lower layers -> uslb) to mod_event_methods
                    AddHandler uc_SPI_MainsSync_Module_02_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler uc_SPI_MainsSync_Module_02_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ' Mains sync and ADC modules also queue a read of FSP101.
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()
                Case 4
                    Dim uc_SPI_ADC_Module_03_00 As New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    ' replaces in the name uc_ with UserControl_ then adds the name of the tabpagename and adds the acutal version to the name
                    uc_SPI_ADC_Module_03_00.Name = uc_SPI_ADC_Module_03_00.Name.Replace("uc_", "UserControl_") & "_" & sFullTabName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_ADC_Module_03_00)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_ADC_Module_03_00)
                    ' connect incoming event of uc_SPI_ADC_Module_03_00 (distribution of comm to lower layers -> uslb) to mod_event_methods
                    AddHandler uc_SPI_ADC_Module_03_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler uc_SPI_ADC_Module_03_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only queues a read ("RD") of FSP101. It is skipped while a file is loading, or when the form
    ''' name contains the not-connected marker.
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()
        'issue: 5 - This call is not required
        '       2 - there is no reason which give reasons for the Modification of FSP101_WaterFlow_Thresholds
        '       1 - Effort to reducte the unwanted send USBCommands to the uC >> increase responsibility of the CPS Programm.
        '           o less Commands - less chance for fails
        '           o less risk, to expose the Application functionality to the customer

        If PPV.bCurrentlyLoadingFile = False And Not Me.Name.Contains("PCA defined module not connected!") Then Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")
    End Sub

    ' Return value: If no UserControl of the source code can be found, then return value is "true"
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, ByVal iSPI_CHx As Integer, ByVal iModuleID As Integer, ByVal iModuleVersion As Integer, ByVal bOnlyModuleVersionChanged As Boolean) As Boolean
        ' Stays True unless a panel matching the selected ID and version is found. Counting down
        ' keeps lower indices valid when a control is removed. Exit For stops after the first
        ' removal, so at most one panel is removed per call.
        Dim bNoContainerFound As Boolean = True

        ' track all Control of TabPage Xy (TabPages.Control.Count)
        ' control count "-1", because index to "Control.count" starts with "0"!
        For icnt As Integer = tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1
            'Version 1 - UserControl detection
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt) Is uc_SPI_IO_Extension_Module_00_00 Then
                ' The panel stays only when both the module ID and the version match the
                ' selection.
                If iModuleID <> 1 Or iModuleVersion <> 0 Then
                    ' Remove Version items of combobox of indexOftabpage and all Control of TabPage Xy "cbo_ModuleVersion_SPI_CHx" (tabControl_Xy.Controls)
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim uc_SPI_IO_Extension_Module_00_00 As New uc_SPI_IO_Extension_Module_00_00
                    ' damit nicht immer wieder ein vollständig neues UC dim'd wird, wird hier in uc_SPI_IO_Extension_Module_00_00 das control index vom tabcontroll angelegt
                    uc_SPI_IO_Extension_Module_00_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt), uc_SPI_IO_Extension_Module_00_00)

                    ' remove previous reference to uc_SPI_UAI from mod_mainevents
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_WriteWaterMeassurementSettings, AddressOf Me.btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf Me.evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                    Dim icntSPI_CHx As Integer
                    For icntSPI_CHx = 1 To 2
                        ' Marks interlocks 1 and 2 of this channel as no longer in use. The
                        ' handler only acts on channels 1 and 2. The loop counter is passed as the
                        ' interlock number.
                        evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, Nothing, New MyGenericEventArgs(False, icntSPI_CHx, String.Empty, Nothing)))
                    Next

                    ' remove UserControl and UserControl from TabPage Xy (TabControl_Xy)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt))
                    ' remove usercontrol from UCList
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_IO_Extension_Module_00_00)
                    ' Disposed only after it has been taken off the page and out of the list.
                    uc_SPI_IO_Extension_Module_00_00.Dispose()
                    ' Sent after the panel is off the page, so the new FSP086/FSP097 data no
                    ' longer include it.
                    Call SetFSP086_097()
                    Exit For
                Else
                    ' A matching panel was found. It is kept, and False tells the caller to skip
                    ' rebuilding.
                    bNoContainerFound = False
                End If
            End If
            'Version 2 - UserControl detection
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt) Is uc_SPI_IO_Extension_Module_00_01 Then
                If iModuleID <> 1 Or iModuleVersion <> 1 Then
                    ' Remove Version items of combobox of indexOftabpage and all Control of TabPage Xy "cbo_ModuleVersion_SPI_CHx" (tabControl_Xy.Controls)
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim uc_SPI_IO_Extension_Module As New uc_SPI_IO_Extension_Module_00_01
                    ' damit nicht immer wieder ein vollständig neues UC dim'd wird, wird hier in uc_SPI_IO_Extension_Module_00 das control index vom tabcontroll angelegt
                    uc_SPI_IO_Extension_Module = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt), uc_SPI_IO_Extension_Module_00_01)

                    ' remove previous reference to uc_SPI_IO_Extension_Module_00_01 from mod_mainevents
                    RemoveHandler uc_SPI_IO_Extension_Module.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_IO_Extension_Module.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_IO_Extension_Module.evt_uc_WriteWaterMeassurementSettings, AddressOf Me.btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    ' remove UserControl and UserControl from TabPage Xy (TabControl_Xy)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt))
                    ' remove usercontrol from UCList
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_IO_Extension_Module)
                    uc_SPI_IO_Extension_Module.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    bNoContainerFound = False
                End If
            End If
            'Version 1 - UserControl detection
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt) Is uc_SPI_MainsSync_Module_02_00 Then
                If iModuleID <> 3 Or iModuleVersion <> 0 Then
                    ' Remove Version items of combobox of indexOftabpage and all Control of TabPage Xy "cbo_ModuleVersion_SPI_CHx" (tabControl_Xy.Controls)
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim uc_SPI_MainsSync_Module_02_00 As New uc_SPI_MainsSync_Module_02_00
                    ' damit nicht immer wieder ein vollständig neues UC dim'd wird, wird hier in uc_SPI_IO_Extension_Module_00 das control index vom tabcontroll angelegt
                    uc_SPI_MainsSync_Module_02_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt), uc_SPI_MainsSync_Module_02_00)

                    ' remove previous reference to uc_SPI_UAI from mod_mainevents
                    RemoveHandler uc_SPI_MainsSync_Module_02_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_MainsSync_Module_02_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_MainsSync_Module_02_00.evt_uc_WriteWaterMeassurementSettings, AddressOf Me.btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    ' remove UserControl and UserControl from TabPage Xy (TabControl_Xy)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt))
                    ' remove usercontrol from UCList
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_MainsSync_Module_02_00)
                    uc_SPI_MainsSync_Module_02_00.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    bNoContainerFound = False
                End If
            End If
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt) Is uc_SPI_ADC_Module_03_00 Then
                If iModuleID <> 4 Or iModuleVersion <> 0 Then
                    ' Remove Version items of combobox of indexOftabpage and all Control of TabPage Xy "cbo_ModuleVersion_SPI_CHx" (tabControl_Xy.Controls)
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim uc_SPI_ADC_Module_03_00 As New uc_SPI_ADC_Module_03_00
                    ' damit nicht immer wieder ein vollständig neues UC dim'd wird, wird hier in uc_SPI_ADC_Module_03_00 das control index vom tabcontroll angelegt
                    uc_SPI_ADC_Module_03_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt), uc_SPI_ADC_Module_03_00)

                    ' remove previous reference to uc_SPI_UAI from mod_mainevents
                    RemoveHandler uc_SPI_ADC_Module_03_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf Me.evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_ADC_Module_03_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf Me.evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_ADC_Module_03_00.evt_uc_WriteWaterMeassurementSettings, AddressOf Me.btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    ' remove UserControl and UserControl from TabPage Xy (TabControl_Xy)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(icnt))
                    ' remove usercontrol from UCList
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_ADC_Module_03_00)
                    uc_SPI_ADC_Module_03_00.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    bNoContainerFound = False
                End If
            End If
        Next
        Return bNoContainerFound
    End Function

    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, ByVal iSPI_Chx As Integer, ByVal iNbrOfVersions As Integer, ByVal bOnlyModuleVersionChanged As Boolean)
        ' For a version-only change the combobox keeps its items and the user's choice.
        If Not bOnlyModuleVersionChanged Then
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Clear()
            For icnt As Integer = 0 To iNbrOfVersions - 1
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Add(icnt.ToString("00"))
            Next
            ' Setting SelectedIndex raises SelectedIndexChanged. The flag makes
            ' ChangeSPIUserControl ignore it instead of rebuilding the panel from inside this
            ' reset.
            bIgnoreComboBoxChanges = True
            ' select version index 0 of items in combobox
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
            bIgnoreComboBoxChanges = False
            ' With a single version there is nothing to choose, so the combobox is locked.
            If iNbrOfVersions = 1 Then
                ' disable combobox
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = True
            End If

            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString("0")), ComboBox).BackColor = PPC.cColorBackUnchanged
        End If
    End Sub

    ''' <summary>
    ''' Unlike the reads, these writes are skipped only for the not-connected marker, not while a
    ''' file is loading.
    ''' </summary>
    Private Sub SetFSP086_097()
        If Not Me.Name.Contains("PCA defined module not connected!") Then
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())
        End If
    End Sub

    ''' <summary>
    ''' Skipped for the not-connected marker and while a file is loading.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        If Not Me.Name.Contains("PCA defined module not connected!") Then
            If mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False Then Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")
        End If
    End Sub


    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(sender As Object, e As uc_SPI_ModuleEventArgs)
        ' local variables for all modules
        Dim sTabName As String = e.sTabName
        ' The channel is the last character of the tab name, so tab names must end in a digit 1-4.
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions_StringRight(sTabName, 1))
        Dim bInterlock_IsInUse As Boolean = e.clsOptMyGenericEventArg.bBooleanArg
        ' The interlock list bit is 36 + (channel - 1) * 2 + (interlock - 1). Channel 1 uses bits
        ' 36 and 37, and channel 2 uses bits 38 and 39. An interlock number other than 1 or 2
        ' would land on a neighbouring channel's bits.
        Dim iInterlockNr As Integer = e.clsOptMyGenericEventArg.iIntegerArg
        ' variables for SPI-Module
        Dim iInterlockListBitIndex As Integer = 36 + ((iSPI_CHx - 1) * 2) + (iInterlockNr - 1)

        ' Collect data only for Hub CH1 +2
        If (iSPI_CHx = 1) Or (iSPI_CHx = 2) Then
            With InterlocklistControl
                .piInterlockBitIndex = iInterlockListBitIndex
                .ReadInterlockDataFromInterlockList(-1)
                .pbInterlockBitIsInUse = bInterlock_IsInUse
                If bInterlock_IsInUse Then
                    .piInterlockType = ACU_Controls.clsInterlockControlAdvanced.enumInterlockType.SPIModuleInterlock
                Else
                    ' A freed bit is reset to no interlock, with capture, filter and conditional
                    ' enable all cleared.
                    .piInterlockType = ACU_Controls.clsInterlockControlAdvanced.enumInterlockType.NoInterlock
                    .pbCapturePendingInterlock = False
                    .pbCaptureMemorizedInterlock = False
                    .pbInterlockDigitalFilterIsEnabled = False
                    .pbInterlockConditionallyEnabled = False
                End If
                .AddOrRemoveFromSpecialFunctionLists()
                .CopyInterlockIntoInterlockList()
                .DrawInterlockListNew()
                .RefreshInterlockBitDataInAssociatedUserBoxes(iInterlockListBitIndex)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The page is found from the fixed "tabpg_SPIHubCH" prefix plus the channel taken from the tab
    ''' name, not from the sender.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(sender As Object, e As uc_SPI_ModuleEventArgs)
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))
        Dim iIndexOfFullTabName As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHx.ToString)

        CType(tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg
        ' 0 gives green, 1 gives yellow, and 2 or any other value gives coral.
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = PPC.cColorLightGreen
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = PPC.cColorLightYellow
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = PPC.cColorLightCoral
        Else
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = PPC.cColorLightCoral

        End If
    End Sub

    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        ' For read commands the data stays empty.
        Dim sFSPData As String = String.Empty
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))

        ' CPS-1337 begin
        If e.clsUSICommunication.sRDWR = "WR" Then
            ' The FSP number is read from characters 3-5 of the name, e.g. "FSP086_SPI_Ext_Cfg"
            ' gives "086", which is 86. A name shorter than 6 characters, or without digits there,
            ' throws.
            Select Case Convert.ToInt64(e.clsUSICommunication.sFSPNr.Substring(3, 3))
                Case 86
                    sFSPData = GenFSP086DataString()
                Case 97
                    sFSPData = GenFSP097DataString()

                    ' sFSP097Required is override only, when the optional data was given by the calling (or generating) module itself
                    If Not e.clsUSICommunication.sOptFSPData = String.Empty Then
                        Select Case iSPI_CHx
                            Case 1
                                ' FSP097 holds 16 characters, four per channel, with channel 4
                                ' leftmost: channel 1 is chars 12-15, channel 2 is 8-11, channel 3
                                ' is 4-7 and channel 4 is 0-3. Each case splices sOptFSPData into
                                ' its channel's slot, so it must be exactly 4 characters to keep
                                ' the length at 16.
                                sFSPData = sFSPData.Substring(0, 16 - 4) & e.clsUSICommunication.sOptFSPData
                            Case 2
                                ' Channel 2 example: chars 0-7 (channels 4 and 3), then the new
                                ' data, then Substring(12, 4), which is channel 1.
                                sFSPData = sFSPData.Substring(0, 16 - 8) & e.clsUSICommunication.sOptFSPData & sFSPData.Substring(16 - 8 + 4, 4)
                            Case 3
                                sFSPData = sFSPData.Substring(0, 16 - 12) & e.clsUSICommunication.sOptFSPData & sFSPData.Substring(16 - 12 + 4, 8)
                            Case 4
                                sFSPData = e.clsUSICommunication.sOptFSPData & sFSPData.Substring(4, 16 - 4)
                        End Select
                    End If

                ' Any other FSP number is written with the data supplied by the panel, unchanged.
                Case Else
                    ' String.Empty for read commands is OK.
                    ' for write commands requires a valid pre-fill of the sOptFSPData
                    sFSPData = e.clsUSICommunication.sOptFSPData
            End Select
        End If
        ' CPS-1337 end

        ' Events to USI-Layer
        mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, sFSPData)
    End Sub


    ''' <summary>
    ''' ORs the FSP086 contribution of every extension 00_00 panel and ADC panel on all four
    ''' channels into one value, sent as 6 hex digits. Mains sync and 00_01 panels add nothing.
    ''' </summary>
    Private Function GenFSP086DataString() As String
        Dim lFSP086_SPI_Ext_CFG As ULong = 0
        Dim iIndexOfFullTabName As Integer
        For iSPI_CHx As Integer = 1 To 4 Step 1
            ' All four pages "tabpg_SPIHubCH1" to "tabpg_SPIHubCH4" must exist. IndexOfKey returns
            ' -1 for a missing key, and indexing with -1 throws.
            iIndexOfFullTabName = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHx.ToString)

            ' This extension module Version 1
            For Each uc_SPI01 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)
                If TypeOf uc_SPI01 Is uc_SPI_IO_Extension_Module_00_00 Then
                    lFSP086_SPI_Ext_CFG = lFSP086_SPI_Ext_CFG Or Convert.ToUInt64(uc_SPI01.flGenerateFSP086Content())
                End If
            Next
            ' This Mains synchronisation module Version 1
            'no Hardware connected!!

            ' This ADC Module version 1
            For Each uc_SPI03 As uc_SPI_ADC_Module_03_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls.OfType(Of uc_SPI_ADC_Module_03_00)
                If TypeOf uc_SPI03 Is uc_SPI_ADC_Module_03_00 Then
                    lFSP086_SPI_Ext_CFG = lFSP086_SPI_Ext_CFG Or Convert.ToUInt64(uc_SPI03.flGenerateFSP86Content())
                End If
            Next
        Next
        Return mod_Convert_LongToHexString(Convert.ToInt64(lFSP086_SPI_Ext_CFG), 6)
    End Function
    Private Function GenFSP097DataString() As String
        ' A channel without a uc_SPI_IO_Extension_Module_00_00 panel keeps "1111". Panels of
        ' version 00_01 are not read here.
        Dim sData() As String = {"1111", "1111", "1111", "1111"}
        Dim iIndexOfFullTabName As Integer
        For iSPI_CHx As Integer = 1 To 4 Step 1
            iIndexOfFullTabName = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHx.ToString)
            ' This extension module Version 1
            For Each uc_SPI01 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfFullTabName).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)
                If TypeOf uc_SPI01 Is uc_SPI_IO_Extension_Module_00_00 Then
                    sData(iSPI_CHx - 1) = uc_SPI01.fsGenerateFSP097Content()
                End If
            Next
        Next
        ' Reversed so that channel 4 comes first; the splicing in
        ' evt_uc_SPI_xxx_WriteIntoUSBSendBuffer relies on this layout.
        Return sData(3) & sData(2) & sData(1) & sData(0)
    End Function
End Class
End Namespace
