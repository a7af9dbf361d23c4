' Manages the four SPI hub channel tab pages of this form and the data storage sources that the
' SPI modules feed. When a module or version combo box changes, ChangeSPIUserControl first calls
' RemoveUserControlFromTabPage to take down the previous module control. It then creates the
' matching control, registers it in uc_SPI_IO_Hub_AdministrationListAboutConnectedModules and
' wires its events to the handlers further down. Those handlers forward send requests, update the
' connection status label and keep interlock bits 36 to 39 in step with the IO extension modules.
' Every change ends in queued USB commands, which rebuild FSP086 from the controls currently
' placed on the pages, so a control must be on its page before the write is queued.
Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters,
        ISendModuleConfiguration

    ''' <summary>
    ''' Builds the ordered list of selectable data sources and hands it to UserControl_DataStorage.
    ''' Each entry pairs a display label, a filter control (12, 16 and, for most, the resolution)
    ''' and four channel names. The order of Add calls is the order the list holds, so inserting an
    ''' entry moves every entry after it.
    ''' </summary>
    Private Sub DataStorage_Init()

        Dim plstDataSourceEntriesADV As New List(Of MultiDimList)
        Dim plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_A As New List(Of String) _
            From {"ExtSPI_3 Ch1", "ExtSPI_3 Ch2", "ExtSPI_3 Ch3", "ExtSPI_3 Ch4"}
        Dim plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_B As New List(Of String) _
            From {"ExtSPI_4 Ch1", "ExtSPI_4 Ch2", "ExtSPI_4 Ch3", "ExtSPI_4 Ch4"}
        Dim plstSPI_IO_Extension_ChannelList_WaterFlow_2_1_A As New List(Of String) _
            From {"WaterFlow2 ICM", "WaterFlow1 ICM", "WaterFlow SPI1_2 ", "WaterFlow SPI1_1"}
        Dim plstSPI_IO_Extension_ChannelList_WaterFlow_2_1_B As New List(Of String) _
            From {"WaterFlow SPI2_2 ", "WaterFlow SPI2_1", "Comp.ADC5 dir.", "Comp.ADC5 flt."}
        Dim plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_Direct_Only As New List(Of String) _
            From {"Comp.ADC1 dir.", "Comp.ADC2 dir.", "Comp.ADC3 dir.", "Comp.ADC4 dir."}
        Dim plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_Filtered_Only As New List(Of String) _
            From {"Comp.ADC1 flt.", "Comp.ADC2 flt.", "Comp.ADC3 flt.", "Comp.ADC4 flt."}
        ' The sum is 0.000244140625 + 0.00006103515625 + 0.000030517578125 = 0.000335693359375,
        ' one shared value for all filter-2 entries.
        Dim iSPI_ADC_IOHub_Resolution As Double = (2 ^ -12) + (2 ^ -14) + (2 ^ -15) '0.000335693359375

        ' The first entry carries Nothing for both filter and channel list, so whatever reads the
        ' list must accept a source with no filter and no channels.
        plstDataSourceEntriesADV.Add(New MultiDimList("Disabled", Nothing, Nothing))

        plstDataSourceEntriesADV.Add(New MultiDimList("ExtSPI_3_ADC_Ch_1/2/3/4", New uc_DS_Filter_2(12, 16, iSPI_ADC_IOHub_Resolution), plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_A))
        plstDataSourceEntriesADV.Add(New MultiDimList("ExtSPI_4_ADC_Ch_1/2/3/4", New uc_DS_Filter_2(12, 16, iSPI_ADC_IOHub_Resolution), plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_B))

        ' Unlike the other entries, uc_DS_Filter_3 is built without a resolution argument.
        plstDataSourceEntriesADV.Add(New MultiDimList("WaterFlow_2/1 (ICM), WaterFlow_2/1 (SPI1)]", New uc_DS_Filter_3(12, 16), plstSPI_IO_Extension_ChannelList_WaterFlow_2_1_A))
        ' The inline 2 ^ -12 + 2 ^ -14 + 2 ^ -15 equals iSPI_ADC_IOHub_Resolution; if one is
        ' changed, the other has to change with it.
        plstDataSourceEntriesADV.Add(New MultiDimList("WaterFlow_2/1 (SPI2), Comp._ADC_5_Direct[15..0], Compr_ADC_5_Filtered[15..0]", _
                                                      New uc_DS_Filter_4(12, 16, 2 ^ -12 + 2 ^ -14 + 2 ^ -15), plstSPI_IO_Extension_ChannelList_WaterFlow_2_1_B))

        plstDataSourceEntriesADV.Add(New MultiDimList("Comparator_ADC_1/2/3/4_Direct[15..0]", _
                                                      New uc_DS_Filter_2(12, 16, iSPI_ADC_IOHub_Resolution), _
                                                      plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_Direct_Only))

        plstDataSourceEntriesADV.Add(New MultiDimList("Comparator_ADC_1/2/3/4_Filtered[15..0]", _
                                                      New uc_DS_Filter_2(12, 16, iSPI_ADC_IOHub_Resolution), _
                                                      plstSPI_IO_Extension_ChannelList_ADC_Ch_1_2_3_4_Filtered_Only))

        ' The list is assigned only after all seven entries are added, so the control receives the
        ' complete set in one step.
        Me.UserControl_DataStorage.plstDataSourceEntriesADV = plstDataSourceEntriesADV
        Me.UserControl_DataStorage.piParentUSINr = strctModulePosition.iUSINr
        Me.UserControl_DataStorage.piParentModuleNr = strctModulePosition.iModuleNr
        ' The storage control is told each address holds 64 bits, alongside the USI and module
        ' position this form was opened for.
        Me.UserControl_DataStorage.piBitPerAddress = 64

    End Sub

    ''' <summary>
    ''' Only direct children of the newly selected page are checked, so a control nested inside a
    ''' panel on the page gets no notification.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged
        'Check for all controls if tabs are selected, if IMyTabPageWasSelected is
        'implemented, the event MyTabPageWasSelected will be raised by the uc
        'it will be up to the uc to decide how to handle it
        For Each item As Control In tabctl_FunctionalityCollection.SelectedTab.Controls
            ' The reflection check is what guarantees the TryCast on the next line returns a
            ' non-Nothing value.
            If item.GetType.GetInterfaces.Contains(GetType(IMyTabPageWasSelected)) Then
                TryCast(item, IMyTabPageWasSelected).MyTabPageWasSelected()
            End If
        Next
    End Sub

    ''' <summary>
    ''' One handler serves all eight combo boxes. The channel comes from the sender's name and the
    ''' page from the sender's parent, so each combo must sit directly on its tab page with a name
    ''' ending in the channel digit. bIgnoreComboBoxChanges stops this handler from reacting while
    ''' Init_cbo_ModuleVersion_SPI_CHx sets SelectedIndex by code.
    ''' </summary>
    Private Sub ChangeSPIUserControl(sender As Object, e As System.EventArgs) Handles cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, _
                                                                                      cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, _
                                                                                      cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, _
                                                                                      cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, _
                                                                                      cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, _
                                                                                      cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, _
                                                                                      cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, _
                                                                                      cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged
        'determine selected CH (1 to 4) from sender name
        If Not bIgnoreComboBoxChanges Then
            ' The last character of the name is the channel, e.g. "cbo_ModuleVersion_SPI_CH3"
            ' gives "3" and then 3.
            Dim iSelected_cbo_SPI_CH_Number As Integer = Convert.ToInt32(mod_Functions_StringRight((DirectCast(sender, ComboBox).Name), 1))
            Dim paramPageName As String = DirectCast(sender, ComboBox).Parent.Name
            ' IndexOfKey gives -1 when no page has that name, and TabPages(-1) would then throw,
            ' so the combo's parent must be one of this tab control's pages.
            Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(paramPageName)
            ' Both combos of the channel are read whichever one raised the event, so module and
            ' version are always evaluated as a pair.
            Dim iSelectedModuleToBeConnected As Integer = DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" + iSelected_cbo_SPI_CH_Number.ToString("0")), ComboBox).SelectedIndex
            Dim iSelectedModuleVersionToBeConnected As Integer = DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSelected_cbo_SPI_CH_Number.ToString("0")), ComboBox).SelectedIndex
            Dim bOnlyModuleVersionColorChanged As Boolean = False
            ' A change in the version combo is flagged, so the version list is not rebuilt and the
            ' user's version choice survives.
            If DirectCast(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") Then bOnlyModuleVersionColorChanged = True
            'remove uc
            If RemoveUserControlFromTabPage(iIndexOfTabPage, iSelected_cbo_SPI_CH_Number, iSelectedModuleToBeConnected, iSelectedModuleVersionToBeConnected, bOnlyModuleVersionColorChanged) Then
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iSelected_cbo_SPI_CH_Number.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iSelected_cbo_SPI_CH_Number.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
            Else
                Exit Sub
            End If
            ' Module index 0 means no module, 1 the IO extension (two versions), 2 adds nothing, 3
            ' mains sync and 4 the ADC module; these indices must match the order of the module
            ' combo's items.
            Select Case iSelectedModuleToBeConnected
                Case 0
                    RemoveUserControlFromTabPage(iIndexOfTabPage, iSelected_cbo_SPI_CH_Number, iSelectedModuleToBeConnected, iSelectedModuleVersionToBeConnected, bOnlyModuleVersionColorChanged)
                Case 1 'uc_SPI_IO_Extension_Module_00_00, uc_SPI_IO_Extension_Module_00_01
                    If bOnlyModuleVersionColorChanged = False Then
                        ' When the module itself changed, the version combo is refilled with "00"
                        ' and "01", enabled and set to index 0 while change events are ignored.
                        Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSelected_cbo_SPI_CH_Number, 2, bOnlyModuleVersionColorChanged)
                    End If
                    Select Case iSelectedModuleVersionToBeConnected
                        Case 0
                            ' The page name is passed into the control, and the handlers below
                            ' take the channel from the last character of e.sTabName, so page
                            ' names must end in the channel digit.
                            Dim UserControl_uc_SPI_IO_Extension_Module_00_00 = New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)
                            ' Every "uc_" in the control's Name is replaced and the page name is
                            ' appended. For example a Name of "uc_X" on page "tabpg_SPIHubCH2"
                            ' becomes "UserControl_X_tabpg_SPIHubCH2", which keeps instances on
                            ' different pages distinct.
                            UserControl_uc_SPI_IO_Extension_Module_00_00.Name = UserControl_uc_SPI_IO_Extension_Module_00_00.Name.Replace("uc_", "UserControl_") + "_" + paramPageName
                            ' The administration list entry is removed again in
                            ' RemoveUserControlFromTabPage, so both places must stay paired.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(UserControl_uc_SPI_IO_Extension_Module_00_00)
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(UserControl_uc_SPI_IO_Extension_Module_00_00)
                            ' Version 00_00 subscribes four events, including the interlock event.
                            ' RemoveUserControlFromTabPage detaches the same four, and any handler
                            ' added here must be detached there as well.
                            AddHandler UserControl_uc_SPI_IO_Extension_Module_00_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler UserControl_uc_SPI_IO_Extension_Module_00_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler UserControl_uc_SPI_IO_Extension_Module_00_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            AddHandler UserControl_uc_SPI_IO_Extension_Module_00_00.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                            ' The status read is queued before the FSP086/FSP097 write. The
                            ' control has already been added to the page, so GenFSP086DataString
                            ' includes its contribution.
                            Call ReadFSP106_ExtSPI_Status()
                            Call SetFSP086_097()
                        Case 1
                            ' Version 00_01 follows the same steps as 00_00 but subscribes no
                            ' interlock event, so it never changes interlock bits.
                            Dim UserControl_uc_SPI_IO_Extension_Module_00_01 = New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)
                            UserControl_uc_SPI_IO_Extension_Module_00_01.Name = UserControl_uc_SPI_IO_Extension_Module_00_01.Name.Replace("uc_", "UserControl_") + "_" + paramPageName
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(UserControl_uc_SPI_IO_Extension_Module_00_01)
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(UserControl_uc_SPI_IO_Extension_Module_00_01)
                            AddHandler UserControl_uc_SPI_IO_Extension_Module_00_01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler UserControl_uc_SPI_IO_Extension_Module_00_01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler UserControl_uc_SPI_IO_Extension_Module_00_01.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            Call ReadFSP106_ExtSPI_Status()
                            Call SetFSP086_097()
                    End Select
                ' Index 2 adds no control; the previous module's control was already removed
                ' above, so the page stays empty.
                Case 2
                Case 3 'uc_SPI_MainsSync_Module_02_00
                    Dim UserControl_uc_SPI_MainsSync_Module_02_00 = New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    UserControl_uc_SPI_MainsSync_Module_02_00.Name = UserControl_uc_SPI_MainsSync_Module_02_00.Name.Replace("uc_", "UserControl_") + "_" + paramPageName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(UserControl_uc_SPI_MainsSync_Module_02_00)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(UserControl_uc_SPI_MainsSync_Module_02_00)
                    AddHandler UserControl_uc_SPI_MainsSync_Module_02_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler UserControl_uc_SPI_MainsSync_Module_02_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    Call ReadFSP106_ExtSPI_Status()
                    Call SetFSP086_097()
                    ' Mains sync and ADC modules additionally request a read of the water flow
                    ' thresholds after the hub configuration write.
                    Call ReadModifyWriteFSP101_WaterFlow_Thresholds()
                Case 4 'uc_SPI_ADC_Module_03_00
                    Dim UserControl_uc_SPI_ADC_Module_03_00 = New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    UserControl_uc_SPI_ADC_Module_03_00.Name = UserControl_uc_SPI_ADC_Module_03_00.Name.Replace("uc_", "UserControl_") + "_" + paramPageName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(UserControl_uc_SPI_ADC_Module_03_00)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(UserControl_uc_SPI_ADC_Module_03_00)
                    AddHandler UserControl_uc_SPI_ADC_Module_03_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler UserControl_uc_SPI_ADC_Module_03_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    Call ReadFSP106_ExtSPI_Status()
                    Call SetFSP086_097()
                    Call ReadModifyWriteFSP101_WaterFlow_Thresholds()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only a read ("RD" with empty data) is queued here. It is skipped while a file is being
    ''' loaded and when the form name carries the not-connected marker.
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()
        If ProjectWideVariables.bCurrentlyLoadingFile = False And Me.Name.Contains("PCA defined module not connected!") = False Then
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")
        End If

    End Sub

    ''' <summary>
    ''' Removes the module control on the page unless it already matches the requested pair. The
    ''' matching pairs are (1,0) for 00_00, (1,1) for 00_01, (3,0) for mains sync and (4,0) for the
    ''' ADC module. Example: a page holding 00_00 with module 4 requested is cleared and the
    ''' function returns True; the same page with module 1, version 0 keeps its control and returns
    ''' False. A page without module controls returns True.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, ByVal iSPI_CHx As Integer, _
                                              ByVal iModuleID As Integer, ByVal iModuleVersion As Integer, _
                                              ByVal bOnlyModuleVersionChanged As Boolean) As Boolean
        Dim bReturnValue As Boolean = True
        ' The loop runs backwards so removing Controls(i) cannot shift controls not yet visited.
        ' Each removal ends with Exit For, so at most one module control leaves the page per call.
        For i As Integer = tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1
            'call uc.dispose
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_IO_Extension_Module_00_00 Then
                If iModuleID <> 1 Or iModuleVersion <> 0 Then
                    ' Before removal the version combo drops back to a single disabled "00" entry,
                    ' unless only the version changed.
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim uc_Current_SPI_IO_Extension_Module_00_00 As New uc_SPI_IO_Extension_Module_00_00
                    uc_Current_SPI_IO_Extension_Module_00_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_IO_Extension_Module_00_00)
                    RemoveHandler uc_Current_SPI_IO_Extension_Module_00_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_Current_SPI_IO_Extension_Module_00_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_Current_SPI_IO_Extension_Module_00_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler uc_Current_SPI_IO_Extension_Module_00_00.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                    'remove interlocks for this uc from list
                    For iTmpInterlockNumber As Integer = 1 To 2
                        evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, Nothing, New MyGenericEventArgs(False, iTmpInterlockNumber, String.Empty, Nothing)))
                    Next
                    ' Handlers are detached first, then the control leaves the page and the
                    ' administration list, and only then is it disposed, so the form holds no
                    ' subscriptions to a disposed control.
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_Current_SPI_IO_Extension_Module_00_00)
                    'Clean up the UserControl
                    uc_Current_SPI_IO_Extension_Module_00_00.Dispose()
                    ' FSP086/FSP097 are rewritten after removal, so the generated data no longer
                    ' contains the removed module's bits.
                    Call SetFSP086_097()
                    Exit For
                Else
                    'Version number not changed, but user pushed on connect button.
                    bReturnValue = False
                End If
            End If
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_IO_Extension_Module_00_01 Then
                If iModuleID <> 1 Or iModuleVersion <> 1 Then
                    ' The same removal steps as for 00_00 follow, except that no interlock bits
                    ' are cleared because this version subscribes no interlock event.
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim uc_Current_SPI_IO_Extension_Module_00_01 As New uc_SPI_IO_Extension_Module_00_01
                    uc_Current_SPI_IO_Extension_Module_00_01 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_IO_Extension_Module_00_01)
                    RemoveHandler uc_Current_SPI_IO_Extension_Module_00_01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_Current_SPI_IO_Extension_Module_00_01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_Current_SPI_IO_Extension_Module_00_01.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_Current_SPI_IO_Extension_Module_00_01)
                    'Clean up the UserControl
                    uc_Current_SPI_IO_Extension_Module_00_01.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    'Version number not changed, but user pushed on connect button.
                    bReturnValue = False
                End If
            End If
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_MainsSync_Module_02_00 Then
                ' Mains sync is kept only for module 3 with version 0; any other selection removes
                ' it.
                If iModuleID <> 3 Or iModuleVersion <> 0 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim uc_Current_SPI_MainsSync_Module_02_00 As New uc_SPI_MainsSync_Module_02_00
                    uc_Current_SPI_MainsSync_Module_02_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_MainsSync_Module_02_00)
                    RemoveHandler uc_Current_SPI_MainsSync_Module_02_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_Current_SPI_MainsSync_Module_02_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_Current_SPI_MainsSync_Module_02_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_Current_SPI_MainsSync_Module_02_00)
                    'Clean up the UserControl
                    uc_Current_SPI_MainsSync_Module_02_00.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    'Version number not changed, but user pushed on connect button.
                    bReturnValue = False
                End If
            End If
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_ADC_Module_03_00 Then
                ' The ADC module is kept only for module 4 with version 0; any other selection
                ' removes it.
                If iModuleID <> 4 Or iModuleVersion <> 0 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim uc_Current_SPI_ADC_Module_03_00 As New uc_SPI_ADC_Module_03_00
                    uc_Current_SPI_ADC_Module_03_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_ADC_Module_03_00)
                    RemoveHandler uc_Current_SPI_ADC_Module_03_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_Current_SPI_ADC_Module_03_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_Current_SPI_ADC_Module_03_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_Current_SPI_ADC_Module_03_00)
                    'Clean up the UserControl
                    uc_Current_SPI_ADC_Module_03_00.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    'Version number not changed, but user pushed on connect button.
                    bReturnValue = False
                End If
            End If
        Next
        Return bReturnValue
    End Function

    ''' <summary>
    ''' Rebuilds the version combo only when the module itself changed. Items are iNbrOfVersions
    ''' two-digit strings, so 2 gives "00" and "01". A count of 0 would leave the combo empty, and
    ''' setting SelectedIndex to 0 then throws, so callers pass at least 1.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, ByVal iSPI_Chx As Integer, ByVal iNbrOfVersions As Integer, ByVal bOnlyModuleVersionChanged As Boolean)
        If bOnlyModuleVersionChanged = False Then
            'Remove all excisting cbo entries
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Items.Clear()
            'Add new
            For iCounter As Integer = 0 To iNbrOfVersions - 1
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Items.Add(iCounter.ToString("00"))
            Next
            'Set to first entry and ignore automatic generated changed event
            bIgnoreComboBoxChanges = True
            ' Setting SelectedIndex by code raises SelectedIndexChanged. With the flag set,
            ' ChangeSPIUserControl ignores it, so no control is rebuilt from inside this call.
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
            bIgnoreComboBoxChanges = False
            'disable combo if only one module version exists
            If iNbrOfVersions = 1 Then
                ' With only one version there is nothing to choose, so the combo is disabled; with
                ' more it stays usable.
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Enabled = True
            End If
            'Init background color
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        End If
    End Sub

    ''' <summary>
    ''' Queues two writes built from the current page contents. Unlike the reads, this is not
    ''' blocked during file loading; it is skipped only for the not-connected marker name.
    ''' </summary>
    Private Sub SetFSP086_097()
        'In all cases where a change occurs (e.g. new module gets added or a existing module gets deleted)
        'FSP086, FSP097 needs to be updated and written into the ACU
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            ' FSP086 is generated by OR-ing the contributions of the controls now on the channel
            ' pages, so call this after adding or removing a control.
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())
        End If
    End Sub

    ''' <summary>
    ''' Status is requested only for a connected module and only when no file is being loaded.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            If ProjectWideVariables.bCurrentlyLoadingFile = False Then
                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies an activate/deactivate request for one interlock bit of an IO extension module, but
    ''' only for channels 1 and 2; requests for channels 3 and 4 change nothing.
    ''' </summary>
    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim strParamTabName As String = e.sTabName
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions_StringRight(strParamTabName, 1))
        Dim bParamInterlockIsActive As Boolean = e.clsOptMyGenericEventArg.bBooleanArg
        Dim iBitNbr As Integer = e.clsOptMyGenericEventArg.iIntegerArg
        ' The index is 36 + (channel-1)*2 + (bit-1). Channel 1 bits 1/2 give 36/37, and channel 2
        ' bits 1/2 give 38/39.
        Dim iInterlockBitIndex As Integer = 36 + ((iSPI_CHx - 1) * 2) + (iBitNbr - 1)
        If iSPI_CHx = 1 Or iSPI_CHx = 2 Then
            'Adjust the inerlock index in the interlock usercontrol
            InterlocklistControl.piInterlockBitIndex = iInterlockBitIndex
            'Load the interlock specific values into the interlockcontrolusercontrol
            Call InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            'Activate or deactivate the interlock bit
            InterlocklistControl.pbInterlockBitIsInUse = bParamInterlockIsActive
            'If user has activated a new interlock, then
            If bParamInterlockIsActive Then
                ' An activated bit gets interlock type 4, and its other settings stay as loaded
                ' from the list.
                InterlocklistControl.piInterlockType = 4
            Else
                'This interlock was deactivated, so reset its settings
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If
            'Write the live interlock list into the pre-selected interlock list which will be stored at the ACU
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            Call InterlocklistControl.CopyInterlockIntoInterlockList()
            'Update the interlock list usercontrol with the new interlock values
            Call InterlocklistControl.DrawInterlockListNew()
            InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(iInterlockBitIndex)
        End If
    End Sub

    ''' <summary>
    ''' Shows a module control's ID/version comparison result in the channel's status label. The
    ''' page key is rebuilt as "tabpg_SPIHubCH" plus the channel, so pages must follow that naming.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim iCurrentlyCheckedSPI_CHx As Integer = Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))
        Dim strTabPageToBeModified As String = "tabpg_SPIHubCH" + iCurrentlyCheckedSPI_CHx.ToString
        Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(strTabPageToBeModified)

        DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iCurrentlyCheckedSPI_CHx.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg
        ' A code of 0 shows green, 1 shows yellow, and 2 or any other value shows coral.
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iCurrentlyCheckedSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iCurrentlyCheckedSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iCurrentlyCheckedSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        Else
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iCurrentlyCheckedSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        End If


    End Sub

    ''' <summary>
    ''' Forwards a control's send request, always using this form's USI and module numbers. For
    ''' reads, strNewFSPData stays empty; for writes, FSP086 and FSP097 are replaced by data
    ''' regenerated for all four channels.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim strNewFSPData As String = String.Empty
        Dim iCurrentlyCheckedSPI_CHx As Integer = Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))
        If e.clsUSICommunication.sRDWR = "WR" Then
            'User sends and update to the ACU
            Select Case Convert.ToInt64(e.clsUSICommunication.sFSPNr.Substring(3, 3))
                Case 86 'ExtSPI_CfgRegister
                    'read FSP086 again.
                    strNewFSPData = GenFSP086DataString()
                Case 97
                    'generate complete string.
                    strNewFSPData = GenFSP097DataString()
                    'If module nbr changed then generate string will not return the correct value.
                    If e.clsUSICommunication.sOptFSPData <> String.Empty Then
                        Select Case iCurrentlyCheckedSPI_CHx
                            Case 1
                                strNewFSPData = strNewFSPData.Substring(0, 12) + e.clsUSICommunication.sOptFSPData
                            Case 2
                                strNewFSPData = strNewFSPData.Substring(0, 8) + e.clsUSICommunication.sOptFSPData + strNewFSPData.Substring(12, 4)
                            Case 3
                                strNewFSPData = strNewFSPData.Substring(0, 4) + e.clsUSICommunication.sOptFSPData + strNewFSPData.Substring(8, 8)
                            Case 4
                                strNewFSPData = e.clsUSICommunication.sOptFSPData + strNewFSPData.Substring(4, 12)
                        End Select
                    End If
                ' For any other FSP the control's own data is sent unchanged.
                Case Else
                    strNewFSPData = e.clsUSICommunication.sOptFSPData
            End Select
        End If
        Call mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, strNewFSPData)
    End Sub

    ''' <summary>
    ''' Merges the FSP086 contributions of every IO extension 00_00 and ADC control on the four
    ''' channel pages with bitwise OR. Overlapping bits simply combine, so 0x0001 from CH1 and
    ''' 0x0100 from CH3 give 0x0101. Controls of 00_01 or mains sync types contribute nothing here.
    ''' </summary>
    Private Function GenFSP086DataString() As String


        Dim lGeneratedFSP086_Content As ULong = 0
        Dim iIndexOfTabPage As Integer
        Dim tmpUserControl As uc_SPI_IO_Extension_Module_00_00
        For iSPI_CHx As Integer = 1 To 4
            ' Each of the pages "tabpg_SPIHubCH1" to "tabpg_SPIHubCH4" must exist, otherwise the
            ' index is -1 and indexing TabPages throws.
            iIndexOfTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + iSPI_CHx.ToString)
            For Each tmpUserControl In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf tmpUserControl Is uc_SPI_IO_Extension_Module_00_00 Then
                    lGeneratedFSP086_Content = lGeneratedFSP086_Content Or Convert.ToUInt64(tmpUserControl.flGenerateFSP086Content())
                End If
            Next
            For Each tmpADCUserControl As uc_SPI_ADC_Module_03_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_ADC_Module_03_00)()
                If TypeOf tmpADCUserControl Is uc_SPI_ADC_Module_03_00 Then
                    lGeneratedFSP086_Content = lGeneratedFSP086_Content Or Convert.ToUInt64(tmpADCUserControl.flGenerateFSP86Content())
                End If
            Next
        Next

        ' Convert.ToInt64 throws an OverflowException if bit 63 is set, so all contributions must
        ' stay within the lower 63 bits.
        Return mod_Convert_LongToHexString(Convert.ToInt64(lGeneratedFSP086_Content), 6)
    End Function

End Class

End Namespace
