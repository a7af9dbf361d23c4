' Builds the data-storage source table and manages the SPI module user controls shown on the four
' SPI hub channel tab pages. When a module or version combo box changes, ChangeSPIUserControl
' calls RemoveUserControlFromTabPage to drop the channel's control if it no longer matches the
' selection. It then creates the matching control, hooks its events to this form's handlers and
' queues status reads and configuration writes. Those handlers forward the control's requests into
' the USB send buffer, colour the connection status label and add or remove interlock bits. The
' flag bIgnoreComboBoxChanges, set by Init_cbo_ModuleVersion_SPI_CHx, keeps its own combo updates
' from re-entering the change handler.
Imports System.Math
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Functions


Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Initialization and layout functions"
    ''' <summary>
    ''' Fills the data-storage control's source list. Entry 0 is "Disabled" with no filter and no
    ''' channel names; each later entry pairs a filter control with the four channel captions it
    ''' offers. A selection index therefore maps directly to a position in this list.
    ''' </summary>
    Private Sub DataStorage_Init()
        ' The order of the Add calls below fixes the index of each source, so inserting or
        ' reordering entries shifts every later index.
        Dim plstDataSourceEntriesADV As New List(Of MultiDimList)
        Dim plstCh                   As List(Of String) = New List(Of String) _
            (New String() {"ExtSPI_3 Ch1", "ExtSPI_3 Ch2", "ExtSPI_3 Ch3", "ExtSPI_3 Ch4"})
        Dim plstCh2                  As List(Of String) = New List(Of String) _
            (New String() {"ExtSPI_4 Ch1", "ExtSPI_4 Ch2", "ExtSPI_4 Ch3", "ExtSPI_4 Ch4"})
        Dim plstDACEntries           As List(Of String) = New List(Of String) _
            (New String() {"WaterFlow2 ICM", "WaterFlow1 ICM", "WaterFlow SPI1_2 ", "WaterFlow SPI1_1"})
        Dim plstDAC5Eentries         As List(Of String) = New List(Of String) _
            (New String() {"WaterFlow SPI2_2 ", "WaterFlow SPI2_1", "Comp.ADC5 dir.", "Comp.ADC5 flt."})
        Dim plstADC14Entries         As List(Of String) = New List(Of String) _
            (New String() {"Comp.ADC1 dir.", "Comp.ADC2 dir.", "Comp.ADC3 dir.", "Comp.ADC4 dir."})
        Dim plstADC14FltEntries      As List(Of String) = New List(Of String) _
            (New String() {"Comp.ADC1 flt.", "Comp.ADC2 flt.", "Comp.ADC3 flt.", "Comp.ADC4 flt."})
        ' One multiplier value is handed to every uc_DS_Filter_2 and uc_DS_Filter_4 instance
        ' below; uc_DS_Filter_3 is built without it.
        Dim dYUnitMultiplier         As Double = 0.000335693359375

        plstDataSourceEntriesADV.Add(
            New MultiDimList("Disabled", Nothing, Nothing))
        plstDataSourceEntriesADV.Add(
            New MultiDimList("ExtSPI_3_ADC_Ch_1/2/3/4",
                             New uc_DS_Filter_2(12, 16, dYUnitMultiplier), plstCh))
        plstDataSourceEntriesADV.Add(
            New MultiDimList("ExtSPI_4_ADC_Ch_1/2/3/4",
                             New uc_DS_Filter_2(12, 16, dYUnitMultiplier), plstCh2))
        plstDataSourceEntriesADV.Add(
            New MultiDimList("WaterFlow_2/1 (ICM), WaterFlow_2/1 (SPI1)]",
                             New uc_DS_Filter_3(12, 16), plstDACEntries))
        plstDataSourceEntriesADV.Add(
            New MultiDimList("WaterFlow_2/1 (SPI2), Comp._ADC_5_Direct[15..0], Compr_ADC_5_Filtered[15..0]",
                             New uc_DS_Filter_4(12, 16, dYUnitMultiplier), plstDAC5Eentries))
        plstDataSourceEntriesADV.Add(
            New MultiDimList("Comparator_ADC_1/2/3/4_Direct[15..0]",
                             New uc_DS_Filter_2(12, 16, dYUnitMultiplier), plstADC14Entries))
        plstDataSourceEntriesADV.Add(
            New MultiDimList("Comparator_ADC_1/2/3/4_Filtered[15..0]",
                             New uc_DS_Filter_2(12, 16, dYUnitMultiplier), plstADC14FltEntries))

        ' The list and this module's USI and module numbers must be assigned together, so the
        ' data-storage control knows which module its sources belong to.
        UserControl_DataStorage.plstDataSourceEntriesADV = plstDataSourceEntriesADV
        UserControl_DataStorage.piParentUSINr = strctModulePosition.iUSINr
        UserControl_DataStorage.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_DataStorage.piBitPerAddress = 64
    End Sub

    ''' <summary>
    ''' Notifies controls on a newly selected tab so they can refresh themselves.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged
        For Each Con As Control In tabctl_FunctionalityCollection.SelectedTab.Controls
            ' Only direct children of the selected tab page are checked; a control nested inside a
            ' panel is not notified.
            If Con.GetType().GetInterfaces.Contains(GetType(IMyTabPageWasSelected)) Then TryCast(Con, IMyTabPageWasSelected).MyTabPageWasSelected()
        Next
    End Sub

    ''' <summary>
    ''' One handler serves the module combo and the version combo of all four channels; the channel
    ''' and tab page are worked out from the sender.
    ''' </summary>
    Private Sub ChangeSPIUserControl(sender As Object, e As EventArgs) _
        Handles cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, _
                cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, _
                cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, _
                cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, _
                cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, _
                cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, _
                cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, _
                cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged

        ' ******************************************************************************************************
        ' This event handler is used when the dropdown panels are changed. I ignore the events when 
        ' bIgnoreComboBoxChanges = True.
        ' ******************************************************************************************************

        If bIgnoreComboBoxChanges = False Then
            ' The channel number is the last character of the combo name, e.g.
            ' "cbo_ModuleVersion_SPI_CH3" gives 3, so this relies on single-digit channel
            ' suffixes.
            Dim iChannel        As Integer = System.Convert.ToInt32(mod_Functions_StringRight(DirectCast(sender, ComboBox).Name, 1))
            ' The combo's parent is taken to be the tab page itself; a combo placed inside another
            ' container would yield the wrong name and an index of -1.
            Dim sTabPageName    As String = DirectCast(sender, ComboBox).Parent.Name
            Dim iTabItem        As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey(sTabPageName)
            Dim iNewModuleID    As Integer = -1
            Dim iNewModuleVers  As Integer = -1
            Dim bModuleVerChng  As Boolean = False
            Dim bReturn         As Boolean = False
            
            ' Store the combo box data of the channel combobox
            iNewModuleID = DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls("cbo_SelectConnectedModule_SPI_CH" & iChannel.ToString("0")), ComboBox).SelectedIndex
            ' Both indices are read from the channel's two combos whatever the sender is, so a
            ' version change still knows the selected module ID and the reverse.
            iNewModuleVers = DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls("cbo_ModuleVersion_SPI_CH" & iChannel.ToString("0")), ComboBox).SelectedIndex

            ' A version-combo change is passed on so that the version list is not rebuilt while
            ' the user is picking from it.
            If DirectCast(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") = True Then
                bModuleVerChng = True
            End If

            ' False means a control already on the page matches the new ID and version, so it is
            ' kept; True means no matching control is present and a new one may be added.
            bReturn = RemoveUserControlFromTabPage(iTabItem, iChannel, iNewModuleID, iNewModuleVers, bModuleVerChng)

            ' Reset the module connection status message
            If bReturn = True Then
                ' The label is reset to "no status" before the new control is added; the new
                ' control reports its status later through evt_uc_SPI_TabPageModule_IDAndVersion.
                DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls("lbl_ConnectionStatus_SPI_CH" & iChannel.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."
                ' Coral is the same colour that evt_uc_SPI_TabPageModule_IDAndVersion uses for a
                ' failed or unknown comparison.
                DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls("lbl_ConnectionStatus_SPI_CH" & iChannel.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
            Else
                ' The existing control already fits the selection, so nothing is rebuilt and its
                ' current status label stays.
                Exit Sub
            End If


            ' add new UserControl
            Select Case iNewModuleID
                ' ID 0 means no module; the removal runs again with ID 0 and no control is added.
                Case 0
                    ' No module connected!
                    RemoveUserControlFromTabPage(iTabItem, iChannel, iNewModuleID, iNewModuleVers, bModuleVerChng)

                ' Only a change made in the module combo rebuilds the version list to two entries,
                ' "00" and "01", and enables it; a change made in the version combo leaves the
                ' list alone.
                Case 1
                    ' SPI IO Extension connected -> ID = 01
                    If bModuleVerChng = False Then Init_cbo_ModuleVersion_SPI_CHx(iTabItem, iChannel, 2, bModuleVerChng)
                    ' The version index chooses the control class: 0 creates
                    ' uc_SPI_IO_Extension_Module_00_00, 1 creates
                    ' uc_SPI_IO_Extension_Module_00_01. Any other index adds nothing.
                    Select Case iNewModuleVers
                        Case 0
                            ' No module connected!
                            Dim uc_SPI_IO_Hub_AdministrationAddModuleType01 As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Name, 10, 50, 3)
                            ' The control name gets "uc_" replaced and the tab page name appended,
                            ' e.g. a name "uc_X" on "tabpg_SPIHubCH2" becomes
                            ' "UserControl_X_tabpg_SPIHubCH2", which keeps names distinct across
                            ' channels.
                            uc_SPI_IO_Hub_AdministrationAddModuleType01.Name = uc_SPI_IO_Hub_AdministrationAddModuleType01.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                            ' The list of connected module controls must stay in step with the tab
                            ' pages; RemoveUserControlFromTabPage removes the same instance from
                            ' both.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)
                            Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)

                            ' Each AddHandler here has a matching RemoveHandler in
                            ' RemoveUserControlFromTabPage; adding a new event here without
                            ' removing it there keeps the disposed control attached to this form.
                            AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            ' Only the version 00 extension control is hooked to the interlock
                            ' update event, so only it can add or remove interlock bits 1 and 2 of
                            ' its channel.
                            AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                            ' Status is read first; the FSP086/097 write that follows is generated
                            ' from the controls now on the tab pages, including the one just
                            ' added.
                            Call ReadFSP106_ExtSPI_Status()
                            Call SetFSP086_097()
                        ' The version 01 extension control is wired like version 00 except for the
                        ' interlock event.
                        Case 1
                            Dim uc_SPI_IO_Hub_AdministrationAddModuleType01 As New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Name, 10, 50, 3)
                            uc_SPI_IO_Hub_AdministrationAddModuleType01.Name = uc_SPI_IO_Hub_AdministrationAddModuleType01.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)
                            Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)

                            AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            Call ReadFSP106_ExtSPI_Status()
                            Call SetFSP086_097()
                    End Select

                ' ID 2 adds no control; the earlier removal and label reset still take effect.
                Case 2
                    ' not yet used module nbr, but already reserved -> ID = 02

                Case 3
                    ' mains synch and pump speeed unit module -> ID = 03
                    Dim uc_SPI_IO_Hub_AdministrationAddModuleType01 As New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Name, 10, 50)
                    uc_SPI_IO_Hub_AdministrationAddModuleType01.Name = uc_SPI_IO_Hub_AdministrationAddModuleType01.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)
                    Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)

                    AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    Call ReadFSP106_ExtSPI_Status()
                    Call SetFSP086_097()
                    ' The mains sync module additionally requests the FSP101 water-flow
                    ' thresholds, subject to the loading and not-connected checks in that method.
                    Call ReadModifyWriteFSP101_WaterFlow_Thresholds()

                Case 4
                    ' The ADC module control takes one constructor argument fewer than the
                    ' extension controls; its FSP086 share is collected by GenFSP086DataString.
                    Dim uc_SPI_IO_Hub_AdministrationAddModuleType01 As New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Name, 10, 50)
                    uc_SPI_IO_Hub_AdministrationAddModuleType01.Name = uc_SPI_IO_Hub_AdministrationAddModuleType01.Name.Replace("uc_", "UserControl_") & "_" & sTabPageName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)
                    Me.tabctl_FunctionalityCollection.TabPages(iTabItem).Controls.Add(uc_SPI_IO_Hub_AdministrationAddModuleType01)

                    AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler uc_SPI_IO_Hub_AdministrationAddModuleType01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    Call ReadFSP106_ExtSPI_Status()
                    Call SetFSP086_097()
                    Call ReadModifyWriteFSP101_WaterFlow_Thresholds()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Requests the FSP101 thresholds from the module. Nothing is sent while a file is being loaded
    ''' or when the form name marks the module as not connected.
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()
        If ProjectWideVariables.bCurrentlyLoadingFile = False And Me.Name.Contains("PCA defined module not connected!") = False Then
            ' A read request carries an empty data string.
            Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")
        End If

    End Sub

    ''' <summary>
    ''' Scans the channel tab page for a known module control whose type differs from the requested
    ''' pair. The pairs are 00_00 for ID 1 version 0, 00_01 for ID 1 version 1, 02_00 for ID 3
    ''' version 0 and 03_00 for ID 4 version 0. The first non-matching control found is unhooked,
    ''' removed, disposed, and the configuration is resent. Example: with 03_00 on the page,
    ''' selecting ID 4 version 0 returns False, while selecting ID 3 removes it and returns True.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, ByVal iSPI_CHx As Integer, ByVal iModuleID As Integer, ByVal iModuleVersion As Integer, ByVal bOnlyModuleVersionChanged As Boolean) As Boolean
        ' ******************************************************************************************************
        ' Removes all or certain UserControls from the current tabpage.
        ' Returns FALSE when the function ended without completely canceling all UserControls.
        ' Returns TRUE if the function ended correctly after removing the current UserControl.
        ' ******************************************************************************************************

        Dim bControlsRemoved            As Boolean = True

        ' The scan runs from the last control down so that removing by index does not shift
        ' controls not yet visited.
        For iControlSearchLoop As Integer = Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1
            ' A version 00 extension control is kept only when ID 1 version 0 is requested; any
            ' other selection removes it.
            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop) Is uc_SPI_IO_Extension_Module_00_00 Then
                ' Only remove version if 
                '   1. The module ID is not module 01 or 
                '   2. If it will be a unknown module version 
                ' of the same Extension module with ID 00.
                If iModuleID <> 1 Or iModuleVersion <> 0 Then
                    ' When the current module is type 01 the version will be defined. Do
                    ' not change the Version combobox or layout otherwise!
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl As New uc_SPI_IO_Extension_Module_00_00
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop), uc_SPI_IO_Extension_Module_00_00)
                    ' These RemoveHandler calls mirror the AddHandler calls in
                    ' ChangeSPIUserControl so the disposed control no longer calls into this form.
                    RemoveHandler uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                    ' Update the Interlocklist and remove the "old" interlocks
                    For iCH As Integer = 1 To 2
                        ' Clears interlock bits 1 and 2 of this channel by calling the interlock
                        ' handler with a False status, e.g. on tab CH1 this frees interlock
                        ' indices 36 and 37.
                        Call evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, Nothing, New MyGenericEventArgs(False, iCH, String.Empty, Nothing)))
                    Next
                    ' The control is removed from the tab page by index; the reference from
                    ' TryCast is kept for the list removal and Dispose that follow.
                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(iControlSearchLoop))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl)
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.Dispose()
                    ' The resend happens after the control left the tab page, so the FSP086 value
                    ' no longer includes its share.
                    Call SetFSP086_097()
                    ' At most one control is removed per call.
                    Exit For
                Else
                    ' A matching control stays, and the result turns False so that the caller does
                    ' not add a duplicate.
                    bControlsRemoved = False
                End If

            End If
            ' The version 01 extension control is handled the same way, but it has no interlock
            ' handler to unhook and its interlock bits are not cleared.
            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop) Is uc_SPI_IO_Extension_Module_00_01 Then
                If iModuleID <> 1 Or iModuleVersion <> 1 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl As New uc_SPI_IO_Extension_Module_00_01
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop), uc_SPI_IO_Extension_Module_00_01)
                    RemoveHandler uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(iControlSearchLoop))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl)
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModulesUsrCtrl.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    bControlsRemoved = False
                End If
            End If

            ' The mains sync control is kept only when ID 3 version 0 is requested.
            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop) Is uc_SPI_MainsSync_Module_02_00 Then
                If iModuleID <> 3 Or iModuleVersion <> 0 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim uc_SPI_MainsSync_Module As New uc_SPI_MainsSync_Module_02_00
                    uc_SPI_MainsSync_Module = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop), uc_SPI_MainsSync_Module_02_00)
                    RemoveHandler uc_SPI_MainsSync_Module.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_MainsSync_Module.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_MainsSync_Module.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(iControlSearchLoop))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_MainsSync_Module)
                    uc_SPI_MainsSync_Module.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    bControlsRemoved = False
                End If
            End If

            ' The ADC control is kept only when ID 4 version 0 is requested.
            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop) Is uc_SPI_ADC_Module_03_00 Then
                If iModuleID <> 4 Or iModuleVersion <> 0 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim ucSPI_ADC_Module As New uc_SPI_ADC_Module_03_00
                    ucSPI_ADC_Module = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlSearchLoop), uc_SPI_ADC_Module_03_00)
                    RemoveHandler ucSPI_ADC_Module.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler ucSPI_ADC_Module.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler ucSPI_ADC_Module.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Item(iControlSearchLoop))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(ucSPI_ADC_Module)
                    ucSPI_ADC_Module.Dispose()
                    Call SetFSP086_097()
                    Exit For
                Else
                    bControlsRemoved = False
                End If
            End If

        Next

        ' Stays True when a control was removed or when no known module control was on the page.
        RemoveUserControlFromTabPage = bControlsRemoved

    End Function

    ''' <summary>
    ''' Rebuilds the channel's version combo with iNbrOfVersions entries named "00", "01" and so on.
    ''' When only the version changed, the list is left as it is, so the user's pick stays.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, ByVal iSPI_Chx As Integer, ByVal iNbrOfVersions As Integer, ByVal bOnlyModuleVersionChanged As Boolean)
        ' ******************************************************************************************************
        ' Init the combobox to seelct different module versions for the given tabpage and channel.
        ' ******************************************************************************************************
        Dim iLoopCh As Integer = 0

        If bOnlyModuleVersionChanged = True Then
            ' Do nothing. The combobox is initialized in another step. 
        Else
            ' Clearing the list first keeps the version count equal to iNbrOfVersions on every
            ' call.
            DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Clear()
            ' For iNbrOfVersions = 2 the entries are "00" and "01"; for 1 only "00".
            For iLoopCh = 0 To iNbrOfVersions - 1
                DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Add(iLoopCh.ToString("00"))
            Next

            ' The flag makes ChangeSPIUserControl ignore the SelectedIndexChanged raised by the
            ' next line, which would otherwise start a new remove and add cycle from inside this
            ' one.
            bIgnoreComboBoxChanges = True
            DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
            bIgnoreComboBoxChanges = False

            ' A single-version module gets a disabled combo, since there is nothing to choose.
            If iNbrOfVersions = 1 Then
                DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = True
            End If

            ' The back colour is reset to the unchanged colour because the selection was set by
            ' code, not by the user.
            DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        End If
    End Sub

    ''' <summary>
    ''' Queues writes of FSP086 and FSP097 built from the module controls now present. Nothing is
    ''' sent when the form name marks the module as not connected.
    ''' </summary>
    Private Sub SetFSP086_097()
        ' ******************************************************************************************************
        ' The function sets the configuration for this module
        ' ******************************************************************************************************

        If Me.Name.Contains("PCA defined module not connected!") = False Then
            ' FSP086 is generated first and then FSP097; each call builds its data string at the
            ' moment of the call.
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString)
            Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString)
        End If
    End Sub

    ''' <summary>
    ''' Requests the FSP106 status. Both conditions must hold: the module is connected according to
    ''' the form name, and no file is being loaded.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        ' ******************************************************************************************************
        ' This Sub-function reads onle the SPI module connect status - not the module version!
        ' ******************************************************************************************************

        If Me.Name.Contains("PCA defined module not connected!") = False Then
            If ProjectWideVariables.bCurrentlyLoadingFile = False Then
                Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles interlock updates from an extension control and from RemoveUserControlFromTabPage.
    ''' It loads the chosen interlock entry, sets or clears it, writes it back and refreshes the
    ''' views.
    ''' </summary>
    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(sender As Object, e As uc_SPI_ModuleEventArgs)
        ' ******************************************************************************************************
        ' The function reads the parameters in te event stack and adds or removes the respective SPI bit
        ' to or from the Interlocklist
        ' ******************************************************************************************************

        Dim sCurrTabPageName        As String = e.sTabName
        ' The channel comes from the last character of the tab name, e.g. "tabpg_SPIHubCH2" gives
        ' 2.
        Dim iCHNr                   As Integer = System.Convert.ToInt32(mod_Functions_StringRight(sCurrTabPageName, 1))
        Dim bStatus                 As Boolean = e.clsOptMyGenericEventArg.bBooleanArg
        Dim iBitNbr                 As Integer = e.clsOptMyGenericEventArg.iIntegerArg
        ' Each channel owns two consecutive interlock indices starting at 36: CH1 bit 1 gives 36,
        ' CH1 bit 2 gives 37, CH2 bit 1 gives 38 and CH2 bit 2 gives 39.
        Dim iInterlockNbrInterlockList    As Integer = 36 + (iCHNr - 1) * 2 + (iBitNbr - 1)

        ' Only channels 1 and 2 have interlock indices; events from channels 3 and 4 change
        ' nothing.
        If iCHNr = 1 Or iCHNr = 2 Then
            ' The index must be set before the read so that the current data of that entry is
            ' loaded and later written back.
            Me.InterlocklistControl.piInterlockBitIndex = iInterlockNbrInterlockList
            Me.InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' Setting an entry in use gives it type 4; clearing it resets the type to 0 and
            ' switches off capture, digital filter and conditional enabling.
            Me.InterlocklistControl.pbInterlockBitIsInUse = bStatus
            If bStatus = True Then
                Me.InterlocklistControl.piInterlockType = 4
            Else
                Me.InterlocklistControl.piInterlockType = 0
                Me.InterlocklistControl.pbCapturePendingInterlock = False
                Me.InterlocklistControl.pbCaptureMemorizedInterlock = False
                Me.InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                Me.InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If
            ' The order matters: special-function lists are updated, the entry is copied into the
            ' list, the list is redrawn, and then the user boxes tied to that index are refreshed.
            Me.InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            Me.InterlocklistControl.CopyInterlockIntoInterlockList()
            Me.InterlocklistControl.DrawInterlockListNew()
            Me.InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(iInterlockNbrInterlockList)
        End If

    End Sub

    ''' <summary>
    ''' Shows the module comparison result sent by a module control on the channel's status label.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        ' ******************************************************************************************************
        ' The function reads the parameters in te event stack and informs the user about the detected module
        ' ******************************************************************************************************
        Dim iCHNr                           As Integer = System.Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))
        ' The tab page is found by its key built from the channel, e.g. channel 3 gives
        ' "tabpg_SPIHubCH3".
        Dim iIndexOfTabPage                 As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iCHNr.ToString)

        ' The label text is taken as sent by the control.
        DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHNr.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg
        ' Colour by result code: 0 is green, 1 is yellow, and 2 or any other value is coral.
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then
            DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then
            DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then
            DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        Else
            DirectCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        End If

    End Sub

    ''' <summary>
    ''' Forwards a module control's read or write request to the USB send buffer, replacing write
    ''' data for FSP086 and FSP097 with values built across all channels. Read requests go out with
    ''' empty data.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        ' ******************************************************************************************************
        ' This Sub-function reads the event stack data and writes the relevant data into the USB send buffer
        ' *****************************************************************************************************

        Dim sFSPData            As String = ""
        ' The channel comes from the last character of the sending control's tab name.
        Dim iLoopCh             As Integer = System.Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))

        If e.clsUSICommunication.sRDWR = "WR" Then
            ' The FSP number is the three characters after the first three, e.g.
            ' "FSP097_ExtSPI_IO_Outputs" gives "097", which is 97.
            Select Case System.Convert.ToInt64(e.clsUSICommunication.sFSPNr.Substring(3, 3))
                ' FSP086 is always sent in full as built from every channel, so one control cannot
                ' overwrite the others' share.
                Case 86
                    ' FSP086
                    sFSPData = Me.GenFSP086DataString
                Case 97
                    ' FSP097
                    sFSPData = Me.GenFSP097DataString
                    ' With no channel data, the full generated FSP097 string is sent unchanged.
                    If e.clsUSICommunication.sOptFSPData <> String.Empty Then
                        Select Case iLoopCh
                            ' The 16-character FSP097 string holds four characters per channel in
                            ' reverse order: CH4 at 0-3, CH3 at 4-7, CH2 at 8-11 and CH1 at 12-15.
                            ' The generated string must be at least 16 characters long.
                            Case 1
                                ' Write the 4 bits CH1 4...1
                                sFSPData = sFSPData.Substring(0, 12) & e.clsUSICommunication.sOptFSPData
                            ' Example for CH2 with channel data "1010": characters 0-7 are kept,
                            ' "1010" follows, and characters 12-15 are kept.
                            Case 2
                                ' Write the 4 bits CH2 4...1
                                sFSPData = sFSPData.Substring(0, 8) & e.clsUSICommunication.sOptFSPData & sFSPData.Substring(12, 4)
                            Case 3
                                ' Write the 4 bits CH3 4...1
                                sFSPData = sFSPData.Substring(0, 4) & e.clsUSICommunication.sOptFSPData & sFSPData.Substring(8, 8)
                            Case 4
                                ' Write the 4 bits CH4 4...1
                                sFSPData = e.clsUSICommunication.sOptFSPData & sFSPData.Substring(4, 12)
                        End Select
                    End If
                ' Other FSP numbers pass the control's own data through unchanged.
                Case Else
                    ' All other fsp's
                    sFSPData = e.clsUSICommunication.sOptFSPData
            End Select
        End If

        ' Write data into USB communication
        Call mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, sFSPData)

    End Sub

    ''' <summary>
    ''' Builds the FSP086 value by OR-ing the contribution of every version 00 extension control and
    ''' every ADC control on the four channel tabs. The result is returned as a hex string.
    ''' </summary>
    Private Function GenFSP086DataString() As String
        ' ******************************************************************************************************
        ' The Sub-function loops throug all connected SPI modlue user controls and generates the FSP086 data 
        ' from all connected SPI modules and returns this values.-
        ' ******************************************************************************************************

        Dim uInt64FSP086        As UInt64 = 0
        Dim iSPI_CHx            As Integer = 1
        Dim iIndexOfTabPage     As Integer

        For iSPI_CHx = 1 To 4
            ' Each channel tab is found by its key; a missing key gives -1, and indexing TabPages
            ' with -1 throws.
            iIndexOfTabPage = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHx.ToString)
            For Each ucSPI_IO_ExtensionModule As uc_SPI_IO_Extension_Module_00_00 In Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf ucSPI_IO_ExtensionModule Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' OR combines the channels' contributions, so bits set by different controls
                    ' add up and a bit set by several controls stays set.
                    uInt64FSP086 = uInt64FSP086 Or System.Convert.ToUInt64(ucSPI_IO_ExtensionModule.flGenerateFSP086Content())
                End If
            Next
            For Each ucSPI_ADC_Module As uc_SPI_ADC_Module_03_00 In Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_ADC_Module_03_00)()
                If TypeOf ucSPI_ADC_Module Is uc_SPI_ADC_Module_03_00 Then
                    uInt64FSP086 = uInt64FSP086 Or System.Convert.ToUInt64(ucSPI_ADC_Module.flGenerateFSP86Content())
                End If
            Next
        Next

        ' The combined value must stay below 2^63, because Convert.ToInt64 throws
        ' OverflowException for a UInt64 with the top bit set. It is then formatted by
        ' mod_Convert_LongToHexString with argument 6.
        GenFSP086DataString = mod_Convert_LongToHexString(System.Convert.ToInt64(uInt64FSP086), 6)

    End Function


#End Region

End Class
End Namespace
