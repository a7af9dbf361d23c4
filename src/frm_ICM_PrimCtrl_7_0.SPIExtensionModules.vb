' Builds the per-channel handling of this form's four external SPI hub tab pages and sets up the
' data-storage source list. On each channel page a module combobox and a version combobox pick at
' most one module user control, which ChangeSPIUserControl creates and
' RemoveUserControlFromTabPage takes away. Each new control's events are wired back to the
' handlers here, which forward FSP read and write requests to the USB send buffer, update the
' interlock list and colour the channel's connection-status label. FSP086 and FSP097 are always
' rebuilt from the controls that currently sit on the tab pages. Those frames are rewritten after
' every add or remove. bIgnoreComboBoxChanges is set around code-driven combobox changes so the
' change handler does not run again.
Imports ACU_Controls
Imports System.Linq
Imports System.Windows.Forms
Imports System.Drawing
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_IO_Control
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_FSP_Functions

' ReSharper disable InconsistentNaming
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "controls"

#End Region

#Region "local variables"

#End Region

#Region "subs&functions"
    ''' <summary>
    ''' Fills the data-storage control's source list. Index 0 is a "Disabled" entry with no filter
    ''' and no options. It is followed by six sources, each with a caption, a filter user control
    ''' and four per-channel captions.
    ''' </summary>
    Private Sub DataStorage_Init()
        Dim plst_DataSourceEntriesADV As New List(Of MultiDimList)
        'generate/fill list with CAPTIONs for data storage
        Dim plst_DataSourceOptionsADV_CarrierBoard As New List(Of String)(New String() {"ExtSPI_3 Ch1", "ExtSPI_3 Ch2", "ExtSPI_3 Ch3", "ExtSPI_3 Ch4"})
        ' Every option list holds exactly four captions, matching the four channel entries shown
        ' in each source caption.
        Dim plst_DataSourceOptionsADV_IO As New List(Of String)(New String() {"ExtSPI_4 Ch1", "ExtSPI_4 Ch2", "ExtSPI_4 Ch3", "ExtSPI_4 Ch4"})
        Dim plst_DataSourceOptionsADV_Watermeter1 As New List(Of String)(New String() {"WaterFlow2 ICM", "WaterFlow1 ICM", "WaterFlow SPI1_2 ", "WaterFlow SPI1_1"})
        Dim plst_DataSourceOptionsADV_Watermeter2 As New List(Of String)(New String() {"WaterFlow SPI2_2 ", "WaterFlow SPI2_1", "Comp.ADC5 dir.", "Comp.ADC5 flt."})
        Dim plst_DataSourceOptionsADV_DirectADC As New List(Of String)(New String() {"Comp.ADC1 dir.", "Comp.ADC2 dir.", "Comp.ADC3 dir.", "Comp.ADC4 dir."})
        Dim plst_DataSourceOptionsADV_FilteredADC As New List(Of String)(New String() {"Comp.ADC1 flt.", "Comp.ADC2 flt.", "Comp.ADC3 flt.", "Comp.ADC4 flt."})

        ' Only the two ExtSPI entries below use this variable. The last three sources pass the
        ' same literal directly, so changing dLSBx alone does not change them.
        Dim dLSBx As Double = 0.000335693359375

        ' The disabled entry passes Nothing for both filter and options, so consumers of the list
        ' must allow a null filter at this position.
        plst_DataSourceEntriesADV.Add(New MultiDimList("Disabled", Nothing, Nothing))

        ' Both ExtSPI sources share the same filter type and arguments and differ only in caption
        ' and channel captions.
        plst_DataSourceEntriesADV.Add(New MultiDimList("ExtSPI_3_ADC_Ch_1/2/3/4", New uc_DS_Filter_2(12, 16, dLSBx), plst_DataSourceOptionsADV_CarrierBoard))
        plst_DataSourceEntriesADV.Add(New MultiDimList("ExtSPI_4_ADC_Ch_1/2/3/4", New uc_DS_Filter_2(12, 16, dLSBx), plst_DataSourceOptionsADV_IO))
        ' ReSharper disable once StringLiteralTypo
        plst_DataSourceEntriesADV.Add(New MultiDimList("WaterFlow_2/1 (ICM), WaterFlow_2/1 (SPI1)]", New uc_DS_Filter_3(12, 16), plst_DataSourceOptionsADV_Watermeter1))
        ' ReSharper disable once StringLiteralTypo
        plst_DataSourceEntriesADV.Add(New MultiDimList("WaterFlow_2/1 (SPI2), Comp._ADC_5_Direct[15..0], Compr_ADC_5_Filtered[15..0]", New uc_DS_Filter_4(12, 16, 0.000335693359375), plst_DataSourceOptionsADV_Watermeter2))
        ' These two sources repeat the LSB literal instead of using dLSBx, so all values must be
        ' edited together if they are meant to stay equal.
        plst_DataSourceEntriesADV.Add(New MultiDimList("Comparator_ADC_1/2/3/4_Direct[15..0]", New uc_DS_Filter_2(12, 16, 0.000335693359375), plst_DataSourceOptionsADV_DirectADC))
        plst_DataSourceEntriesADV.Add(New MultiDimList("Comparator_ADC_1/2/3/4_Filtered[15..0]", New uc_DS_Filter_2(12, 16, 0.000335693359375), plst_DataSourceOptionsADV_FilteredADC))

        ' The list is handed over whole after it is fully built, so the data-storage control never
        ' sees a partly filled list.
        UserControl_DataStorage.plstDataSourceEntriesADV = plst_DataSourceEntriesADV
        UserControl_DataStorage.piParentUSINr = strctModulePosition.iUSINr 'to define the source of data - MUST BE EQUAL TO THE USiNr at mainDebugInterface
        UserControl_DataStorage.piParentModuleNr = strctModulePosition.iModuleNr 'to define the source of data - MUST BE EQUAL TO THE module that holds the user control
        UserControl_DataStorage.piBitPerAddress = 64
    End Sub

#Region "subs and functions for SPI tab control handling"
    ''' <summary>
    ''' Only direct children of the selected page are checked, so a control nested inside a panel on
    ''' that page is not notified.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged
        'Select all user controls of the selected tab page that implement the "IMyTabPageWasSelected" interface
        'and call the sub "MyTabPageWasSelected" for every user control that matches the conditions
        For Each SelectedControl As Control In tabctl_FunctionalityCollection.SelectedTab.Controls
            'Check if control implements IMyTabPageWasSelected
            If SelectedControl.GetType.GetInterfaces.Contains(GetType(IMyTabPageWasSelected)) Then
                'Yes -> Call the sub
                TryCast(SelectedControl, IMyTabPageWasSelected).MyTabPageWasSelected()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shared handler for the module and version comboboxes of all four channels. It first removes
    ''' a control that no longer matches the selection, then creates the one for the new module ID
    ''' and version.
    ''' </summary>
    Private Sub ChangeSPIUserControl(sender As Object, e As EventArgs) Handles _
        cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged,
        cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged

        ' Set while Init_cbo_ModuleVersion_SPI_CHx changes SelectedIndex in code, so that change
        ' does not run this handler again.
        If Not bIgnoreComboBoxChanges Then
            ' The channel comes from the last character of the combobox name. For example,
            ' "cbo_ModuleVersion_SPI_CH3" gives 3. Names must therefore end in a single digit.
            Dim iCHx As Integer = Convert.ToInt32(mod_Functions_StringRight(DirectCast(sender, ComboBox).Name, 1))
            ' The sender's parent must be the channel's tab page itself, because its name is used
            ' as the TabPages key.
            Dim sTabName As String = DirectCast(sender, ComboBox).Parent.Name
            Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(sTabName)
            ' Both comboboxes of the channel are read regardless of which one fired, so module ID
            ' and version always come as a pair.
            Dim iModuleID = DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" + iCHx.ToString("0")), ComboBox).SelectedIndex
            Dim iModuleVersion = DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iCHx.ToString("0")), ComboBox).SelectedIndex
            Dim OnlyModuleVersionChanged As Boolean = False
            ' A version-only change leaves the version combobox contents alone, so the user's
            ' version choice is kept.
            If CType(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") Then OnlyModuleVersionChanged = True

            ' A False return means the control already on the page matches the selection, so
            ' nothing is rebuilt. True means a control was removed or none was present.
            If RemoveUserControlFromTabPage(iIndexOfTabPage, iCHx, iModuleID, iModuleVersion, OnlyModuleVersionChanged) Then
                'usercontrol removed or no usercontrol UserControl_SPIModuleCH1_SPI_CH1 found
                'Init label for connectionstatus
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHx.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."
                ' The label stays red with this text until a created control reports its ID and
                ' version through evt_uc_SPI_TabPageModule_IDAndVersion.
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
            Else
                'No i/o control created or removing selected user control disabled
                Exit Sub
            End If
            ' Module ID is the combobox index, so reordering the module combobox items changes
            ' which control is created.
            Select Case iModuleID
                Case 0 'User didn't select any module but only cleared one combobox -> If user control is added remove it from the tabpage
                    RemoveUserControlFromTabPage(iIndexOfTabPage, iCHx, iModuleID, iModuleVersion, OnlyModuleVersionChanged)

                ' Only module 1 has two versions. Selecting it as a new module refills the version
                ' box with "00" and "01" and preselects 00.
                Case 1 '2.) Create user control according to the selected module version
                    If Not OnlyModuleVersionChanged Then
                        Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iCHx, 2, OnlyModuleVersionChanged)
                    End If
                    ' Version indexes other than 0 and 1 create no control.
                    Select Case iModuleVersion
                        Case 0 'UserControl_SPIModuleCH1_SPI_CH1 of module IO 19113-02.00 selected
                            ' Constructed with this form's USI and module numbers and the
                            ' channel's tab name. The tab name is what the event handlers later
                            ' parse for the channel number.
                            Dim tmp_uc_SPI As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)
                            ' Appending the tab name gives each channel's instance a distinct
                            ' control name.
                            tmp_uc_SPI.Name = tmp_uc_SPI.Name.Replace("uc_", "UserControl_") + "_" + sTabName
                            ' The control is added to the administration list and to the page
                            ' together. RemoveUserControlFromTabPage removes it from both.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(tmp_uc_SPI)
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(tmp_uc_SPI)
                            ' Version 00 is the only control wired to the interlock event. Its
                            ' removal is also the only one that clears channel interlocks.
                            AddHandler tmp_uc_SPI.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler tmp_uc_SPI.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler tmp_uc_SPI.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            AddHandler tmp_uc_SPI.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                            ' Status is requested only after the control is on the page.
                            ' SetFSP086_097 scans the pages, so the new module is included in
                            ' FSP086.
                            ReadFSP106_ExtSPI_Status()
                            SetFSP086_097()

                        Case 1 'UserControl_SPIModuleCH1_SPI_CH1 of module IO 19113-02.01 selected
                            Dim tmp_uc_SPI As New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)
                            tmp_uc_SPI.Name = tmp_uc_SPI.Name.Replace("uc_", "UserControl_") + "_" + sTabName
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(tmp_uc_SPI)
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(tmp_uc_SPI)
                            AddHandler tmp_uc_SPI.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler tmp_uc_SPI.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler tmp_uc_SPI.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                            ReadFSP106_ExtSPI_Status()
                            SetFSP086_097()

                    End Select

                ' No control is created here, so the channel keeps the red "no connection status"
                ' label set above.
                Case 2 'External SPI pot control not available at the moment

                Case 3 '3.) Create user control according to the selected module version
                    ' Modules 3 and 4 ignore the version combobox and always create their single
                    ' version.
                    Dim tmp_uc_SPI As New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    tmp_uc_SPI.Name = tmp_uc_SPI.Name.Replace("uc_", "UserControl_") + "_" + sTabName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(tmp_uc_SPI)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(tmp_uc_SPI)
                    AddHandler tmp_uc_SPI.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler tmp_uc_SPI.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ' Modules 3 and 4 also queue a read of the FSP101 water-flow thresholds after
                    ' the status read and configuration write.
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()

                Case 4 '3.) Create user control according to the selected module version
                    Dim tmp_uc_SPI As New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    tmp_uc_SPI.Name = tmp_uc_SPI.Name.Replace("uc_", "UserControl_") + "_" + sTabName
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(tmp_uc_SPI)
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(tmp_uc_SPI)
                    AddHandler tmp_uc_SPI.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    AddHandler tmp_uc_SPI.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, it only queues an RD request with empty data. It is skipped while a file
    ''' is loading or when the form name marks the module as not connected.
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()
        If mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False And Me.Name.Contains("PCA defined module not connected!") = False Then
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")
        End If
    End Sub

    ''' <summary>
    ''' Removes at most one module control from the given page when it does not match the requested
    ''' module ID and version. It returns False only when the control found already matches.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(iIndexOfTabPage As Integer, iSPI_CHx As Integer, iModuleID As Integer, iModuleVersion As Integer, bOnlyModuleVersionChanged As Boolean) As Boolean
        'Variable for returning status of selected button
        Dim bTypeOfIOControlCanBeDeleted As Boolean = True

        'Loop through the controls collection of the selected tabpage
        'Check if user control of the selected tabpage is contained in the collection
        'If so remove the user control from the tabpage and dispose it

        For iControlCounter = tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1
            ' Each type has its own match rule. For example, an existing 00_00 control with module
            ' 1 and version 1 selected differs, so it is removed and True is returned. Module 1
            ' with version 0 selected matches, so it stays and False is returned.
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter) Is uc_SPI_IO_Extension_Module_00_00 Then
                If iModuleID <> 1 Or iModuleVersion <> 0 Then
                    ' On removal the version box is reset to the single entry "00" and disabled,
                    ' unless only the version changed.
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim MyUserControl As New uc_SPI_IO_Extension_Module_00_00
                    MyUserControl = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter), uc_SPI_IO_Extension_Module_00_00)
                    ' Handlers are detached before disposal so this form holds no delegate
                    ' references into the disposed control.
                    RemoveHandler MyUserControl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler MyUserControl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler MyUserControl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler MyUserControl.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                    ' Sends a disable event for interlocks 1 and 2 of this tab. For example, on
                    ' "tabpg_SPIHubCH2" this frees bits 38 and 39 from the interlock list before
                    ' the control goes away.
                    For i = 1 To 2
                        evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, Nothing, New MyGenericEventArgs(False, i, String.Empty, Nothing)))
                    Next
                    ' Removal happens before SetFSP086_097, so the regenerated FSP086 no longer
                    ' contains this module's bits.
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(MyUserControl)
                    MyUserControl.Dispose()
                    SetFSP086_097()
                    ' Leaves after the first removal. The loop runs backwards, so removing a
                    ' control never shifts the indexes of controls that are still unvisited.
                    Exit For
                Else
                    ' A matching control keeps the result False even if the loop continues over
                    ' other controls.
                    bTypeOfIOControlCanBeDeleted = False
                End If
            End If
            ' Same pattern for version 01. This control never had the interlock handler, so no
            ' interlocks are cleared.
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter) Is uc_SPI_IO_Extension_Module_00_01 Then
                If iModuleID <> 1 Or iModuleVersion <> 1 Then
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim MyUserControl As New uc_SPI_IO_Extension_Module_00_01
                    MyUserControl = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter), uc_SPI_IO_Extension_Module_00_01)
                    RemoveHandler MyUserControl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler MyUserControl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler MyUserControl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(MyUserControl)
                    MyUserControl.Dispose()
                    SetFSP086_097()
                    Exit For
                Else
                    bTypeOfIOControlCanBeDeleted = False
                End If
            End If

            ' The MainsSync control matches only module 3 with version index 0.
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter) Is uc_SPI_MainsSync_Module_02_00 Then
                If iModuleID <> 3 Or iModuleVersion <> 0 Then
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim MyUserControl As New uc_SPI_MainsSync_Module_02_00
                    MyUserControl = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter), uc_SPI_MainsSync_Module_02_00)
                    RemoveHandler MyUserControl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler MyUserControl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler MyUserControl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(MyUserControl)
                    MyUserControl.Dispose()
                    SetFSP086_097()
                    Exit For
                Else
                    bTypeOfIOControlCanBeDeleted = False
                End If
            End If

            ' The ADC control matches only module 4 with version index 0.
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter) Is uc_SPI_ADC_Module_03_00 Then
                If iModuleID <> 4 Or iModuleVersion <> 0 Then
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)
                    Dim MyUserControl As New uc_SPI_ADC_Module_03_00
                    MyUserControl = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter), uc_SPI_ADC_Module_03_00)
                    RemoveHandler MyUserControl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler MyUserControl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler MyUserControl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iControlCounter))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(MyUserControl)
                    MyUserControl.Dispose()
                    SetFSP086_097()
                    Exit For
                Else
                    bTypeOfIOControlCanBeDeleted = False
                End If
            End If
        Next iControlCounter
        ' An empty page, or one without any of the four module types, returns True, so the caller
        ' goes on to create a control.
        Return bTypeOfIOControlCanBeDeleted
    End Function

    ''' <summary>
    ''' Rebuilds a channel's version combobox with iNbrOfVersions two-digit entries. For example, 2
    ''' gives "00" and "01". Nothing changes when only the version was changed.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage As Integer, iSPI_Chx As Integer, iNbrOfVersions As Integer, bOnlyModuleVersionChanged As Boolean)
        If Not bOnlyModuleVersionChanged Then
            'Clear combobox module version
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Items.Clear()
            'Init combobox module version
            For i As Integer = 0 To iNbrOfVersions - 1
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Items.Add(i.ToString("00"))
            Next
            'Preselect Item 1 (00) or disable combobox (if there is only 1 version available
            bIgnoreComboBoxChanges = True
            ' Preselecting index 0 under bIgnoreComboBoxChanges keeps ChangeSPIUserControl from
            ' reacting to this code-driven change.
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
            bIgnoreComboBoxChanges = False
            ' A single version leaves nothing to choose, so the box is disabled. More than one
            ' version enables it.
            If iNbrOfVersions = 1 Then
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString), ComboBox).Enabled = True
            End If
            ' Resets the colour to the unchanged colour, because the box now shows freshly
            ' initialised content.
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        End If
    End Sub

    ''' <summary>
    ''' Writes FSP086 and FSP097 built from the current page contents. Unlike the read helpers, it
    ''' does not check whether a file is being loaded.
    ''' </summary>
    Private Sub SetFSP086_097()
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())
        End If
    End Sub

    ''' <summary>
    ''' Queues a status read with empty data. It is skipped for a not-connected module or while a
    ''' file is loading.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            If mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False Then
                'Request the status of all external SPI connected user controls
                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds or frees one interlock bit of a channel in the interlock list. The channel comes from
    ''' the tab name's last digit and the interlock number from the event's integer argument.
    ''' </summary>
    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(sender As Object, e As uc_SPI_ModuleEventArgs)
        Dim tabName = e.sTabName
        Dim NumberOfCHx = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(tabName, 1))
        Dim InterlockStatus As Boolean = e.clsOptMyGenericEventArg.bBooleanArg
        Dim InterlockNumber As Integer = e.clsOptMyGenericEventArg.iIntegerArg
        ' The bit is 36 + (channel - 1) * 2 + (interlock - 1). For example, channel 1 gives bits
        ' 36 and 37, and channel 2 interlock 2 gives 39.
        Dim FSP085_Interlock As Integer = 36 + (NumberOfCHx - 1) * 2 + (InterlockNumber - 1)
        ' Only channels 1 and 2 are handled. Events from channels 3 and 4 leave the interlock list
        ' unchanged.
        If NumberOfCHx = 1 Or NumberOfCHx = 2 Then
            InterlocklistControl.piInterlockBitIndex = FSP085_Interlock
            ' The index is set first, and the entry for that bit is read before its fields are
            ' changed.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            InterlocklistControl.pbInterlockBitIsInUse = InterlockStatus
            If InterlockStatus Then
                InterlocklistControl.piInterlockType = 4
            Else
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If
            ' The changed entry goes to the special-function lists before being copied into the
            ' list, then is redrawn. Finally, user boxes tied to this bit are refreshed.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()
            InterlocklistControl.DrawInterlockListNew()
            InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(FSP085_Interlock)
        End If

    End Sub

    ''' <summary>
    ''' Shows a control's ID and version check result on its channel label. The page is found by
    ''' rebuilding the key "tabpg_SPIHubCH" plus the channel digit, so pages must keep that naming.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(sender As Object, e As uc_SPI_ModuleEventArgs)
        Dim iCHx As Integer = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(e.sTabName, 1))
        Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + iCHx.ToString)
        CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHx.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then '0 = Module ID and Version = green
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then '1 = Module but wrong version connected = yellow
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then '2 = wrong or no module connected = red
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        Else
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iCHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        End If
    End Sub

    ''' <summary>
    ''' Forwards a control's FSP request using this form's USI and module numbers. RD requests are
    ''' passed on with empty data, and WR data for FSP086 and FSP097 is rebuilt here.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(sender As Object, e As uc_SPI_ModuleEventArgs)
        Dim sFSPDataToWrite As String = String.Empty
        Dim iCHx As Integer = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(e.sTabName, 1))
        If e.clsUSICommunication.sRDWR = "WR" Then
            'Modify existing data -> Check if frame = 086 or 097
            Select Case Convert.ToInt64(e.clsUSICommunication.sFSPNr.Substring(3, 3))
                Case 86 'Check if frame = 086
                    ' The control's own data is ignored for FSP086, so the frame always combines
                    ' the modules of all channels.
                    sFSPDataToWrite = GenFSP086DataString()
                Case 97 'Check if frame = 097
                    sFSPDataToWrite = GenFSP097DataString()
                    If e.clsUSICommunication.sOptFSPData <> String.Empty Then
                        Select Case iCHx
                            Case 1 'Write data of channel 1 into FSP097
                                ' FSP097 is four 4-character groups, with channel 4 leftmost and
                                ' channel 1 rightmost. For example, "AAAABBBBCCCCDDDD" with
                                ' channel 2 data "xxxx" becomes "AAAABBBBxxxxDDDD". The channel
                                ' data must be four characters to keep this layout.
                                sFSPDataToWrite = sFSPDataToWrite.Substring(0, 12) + e.clsUSICommunication.sOptFSPData
                            Case 2 'Write data of channel 2 into FSP097
                                sFSPDataToWrite = sFSPDataToWrite.Substring(0, 8) + e.clsUSICommunication.sOptFSPData + sFSPDataToWrite.Substring(12, 4)
                            Case 3 'Write data of channel 3 into FSP097
                                sFSPDataToWrite = sFSPDataToWrite.Substring(0, 4) + e.clsUSICommunication.sOptFSPData + sFSPDataToWrite.Substring(8, 8)
                            Case 4 'Write data of channel 4 into FSP097
                                sFSPDataToWrite = e.clsUSICommunication.sOptFSPData + sFSPDataToWrite.Substring(4, 12)
                        End Select
                    End If
                Case Else
                    ' Any other frame is written with the control's data unchanged.
                    sFSPDataToWrite = e.clsUSICommunication.sOptFSPData
            End Select
        End If

        mod_Events.mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, sFSPDataToWrite)
    End Sub

    ''' <summary>
    ''' ORs the FSP086 contributions of every version 00 IO control and ADC control on the four
    ''' channel pages into one value. Version 01 IO and MainsSync controls add nothing.
    ''' </summary>
    Private Function GenFSP086DataString() As String
        Dim iFSP086 As ULong = 0
        For iIndexCHx = 1 To 4
            ' The pages "tabpg_SPIHubCH1" to "tabpg_SPIHubCH4" must exist. A missing key gives
            ' index -1, and indexing TabPages with -1 throws.
            Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + iIndexCHx.ToString)
            For Each myIOModule_00_00 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf myIOModule_00_00 Is uc_SPI_IO_Extension_Module_00_00 Then iFSP086 = iFSP086 Or Convert.ToUInt64(myIOModule_00_00.flGenerateFSP086Content())
            Next
            For Each myADCModule_03_00 As uc_SPI_ADC_Module_03_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_ADC_Module_03_00)()
                If TypeOf myADCModule_03_00 Is uc_SPI_ADC_Module_03_00 Then iFSP086 = iFSP086 Or Convert.ToUInt64(myADCModule_03_00.flGenerateFSP86Content())
            Next
        Next iIndexCHx
        ' With no contributing control the value stays 0. The ULong is converted to Int64 before
        ' being formatted as a six-digit hex string.
        Return mod_Convert_LongToHexString(Convert.ToInt64(iFSP086), 6)
    End Function
#End Region

#End Region

End Class
End Namespace
' ReSharper restore InconsistentNaming
