' Manages the SPI hub tab pages of this form. When a module-type or version combo box for one of
' four SPI channels changes, the module user control on that channel's tab page is removed or
' replaced, and the new one is wired to the form's handlers. Those handlers queue read and write
' requests into the USB send buffer for this module position, and update the channel's
' connection-status label and the interlock list. The FSP086 and FSP097 configuration strings are
' rebuilt on each change by scanning all four tab pages, so a control must be on its tab page
' before they are sent. The shared flag bIgnoreComboBoxChanges stops programmatic combo updates
' from re-entering the change handler, and uc_SPI_IO_Hub_AdministrationListAboutConnectedModules
' holds a reference to every hosted control this code adds.
Option Explicit On

Imports ACU_Controls
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Variables

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    ''' <summary>
    ''' Shared handler for the module-type and module-version combo boxes of all four channels. It
    ''' first removes any hosted control that no longer matches the selection, then creates and
    ''' wires the control for the new selection. Both combos of a channel are read together, so
    ''' changing only the version still uses the module index already selected.
    ''' </summary>
    Private Sub ChangeSPIUserControl(sender As Object, e As EventArgs) Handles cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, _
                                                                               cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, _
                                                                               cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, _
                                                                               cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged

        ' Init_cbo_ModuleVersion_SPI_CHx raises this flag while it sets SelectedIndex itself, so
        ' the resulting SelectedIndexChanged event is ignored here and does not rebuild the
        ' controls recursively.
        If bIgnoreComboBoxChanges = False Then
            ' The channel number is the last character of the combo's name, e.g.
            ' "cbo_ModuleVersion_SPI_CH3" gives 3. Combo names must therefore end in a single
            ' digit from 1 to 4.
            Dim iSPI_CHx As Integer = CInt(mod_Functions_StringRight(CType(sender, ComboBox).Name, 1))
            ' The combo's parent is taken as the tab page, so both combos and the status label of
            ' a channel must sit directly on their tab page for the Controls(...) lookups by name
            ' below to work.
            Dim sTabName As String = CType(sender, ComboBox).Parent.Name

            Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(sTabName)

            Dim iModuleID As Integer = CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPI_CHx.ToString("0")), ComboBox).SelectedIndex
            Dim iModuleVersion As Integer = CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_CHx.ToString("0")), ComboBox).SelectedIndex

            Dim bOnlyModuleVersionChanged As Boolean = False

            ' A version-only change is passed down so that Init_cbo_ModuleVersion_SPI_CHx leaves
            ' the version list the user just picked from intact.
            If CType(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") = True Then
                bOnlyModuleVersionChanged = True
            End If

            ' False means a hosted control already matches the selected module ID and version, so
            ' nothing is rebuilt and the status label keeps its value. True also results when the
            ' tab page hosts no module control at all, e.g. on the first selection.
            If RemoveUserControlFromTabPage(iIndexOfTabPage, iSPI_CHx, iModuleID, iModuleVersion, bOnlyModuleVersionChanged) = True Then
                ' Close Status

                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."
                ' The status is reset to "no connection" here; the new control reports its real
                ' state later through evt_uc_SPI_TabPageModule_IDAndVersion.
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

            Else
                ' Nothing is changed, exit.
                Exit Sub
            End If


            Select Case iModuleID
                Case 0  ' "not connected"
                    ' The earlier call has already removed a non-matching control; this repeats
                    ' the same scan with the same arguments, and no new control is created for
                    ' index 0.
                    RemoveUserControlFromTabPage(iIndexOfTabPage, iSPI_CHx, iModuleID, iModuleVersion, bOnlyModuleVersionChanged)

                Case 1  ' "IO extension module"
                    Select Case iModuleVersion
                        Case 0  ' "00"
                            ' The first three arguments tie the control to this form's USI and
                            ' module numbers and to its tab page. The tab page name is later
                            ' echoed back in event args, and handlers parse the channel from its
                            ' last character.
                            Dim suc_SPI_IO_Extension_Module_00_00 As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, _
                                                                                                          strctModulePosition.iModuleNr, _
                                                                                                          tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, _
                                                                                                          10, 50, 3)
                            ' Any "uc_" in the control's name is replaced with "UserControl_" and
                            ' the tab name is appended, so each channel's instance gets its own
                            ' name.
                            suc_SPI_IO_Extension_Module_00_00.Name = suc_SPI_IO_Extension_Module_00_00.Name.Replace("uc_", "UserControl_") & "_" & sTabName

                            ' Keep reference of the user controls.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(suc_SPI_IO_Extension_Module_00_00)

                            ' Add the User Control to the chosen tabPage
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(suc_SPI_IO_Extension_Module_00_00)

                            ' Wire-up Events...
                            ' ... of the uwrs_SPI_IO_Extension_Module_00_00 UserControl
                            AddHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            ' Module ID and version comparison results from the control end up on
                            ' this channel's connection-status label.
                            AddHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                            ' Only the version 00 IO extension control is wired to the interlock
                            ' handler, so only it can add or remove entries 36 to 39 of the
                            ' interlock list.
                            AddHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist
                            ' ... of this module and send out commands
                            ReadFSP106_ExtSPI_Status()
                            ' Runs after the control has been added to the tab page, because
                            ' GenFSP086DataString and GenFSP097DataString scan the tab pages and
                            ' would otherwise leave out the new control.
                            SetFSP086_097()


                        Case 1  ' "01"
                            Dim uc_SPI_IO_Extension_Module_00_01 As uc_SPI_IO_Extension_Module_00_01
                            uc_SPI_IO_Extension_Module_00_01 = New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, _
                                                                                                     strctModulePosition.iModuleNr, _
                                                                                                     tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, _
                                                                                                     10, 50, 3)
                            ' Same naming scheme as for version 00: the "uc_" prefix becomes
                            ' "UserControl_" and the tab name is appended.
                            uc_SPI_IO_Extension_Module_00_01.Name = uc_SPI_IO_Extension_Module_00_01.Name.Replace("uc_", "UserControl_") & "_" & sTabName

                            ' Keep reference of the user controls.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Extension_Module_00_01)

                            ' Add the User Control to the chosen tabPage
                            tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_IO_Extension_Module_00_01)

                            ' Wire-up Events...
                            ' ... of the uwrs_SPI_IO_Extension_Module_00_01 UserControl
                            AddHandler uc_SPI_IO_Extension_Module_00_01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            ' The version 01 control is wired to three events; unlike version 00
                            ' it has no interlock-update subscription.
                            AddHandler uc_SPI_IO_Extension_Module_00_01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler uc_SPI_IO_Extension_Module_00_01.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                            ReadFSP106_ExtSPI_Status()
                            ' Requests the status and resends the configuration. The version 01
                            ' control is of a different type than the one GenFSP086DataString and
                            ' GenFSP097DataString scan, so it adds nothing to those strings.
                            SetFSP086_097()

                    End Select

                ' No user control is created. Any previous control on this tab was already removed
                ' and the configuration resent by RemoveUserControlFromTabPage.
                Case 2  ' "Relay module (ICM-Ext)"
                ' No further configuration of subsequent User Control needed.

                Case 3  ' "MainSync module"
                    ' This constructor takes two numeric arguments fewer than the IO extension
                    ' controls.
                    Dim uc_SPI_MainsSync_Module_02_00 As New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, _
                                                                                           strctModulePosition.iModuleNr, _
                                                                                           tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    uc_SPI_MainsSync_Module_02_00.Name = uc_SPI_MainsSync_Module_02_00.Name.Replace("uc_", "UserControl_") & "_" & sTabName

                    ' Keep reference of the user controls.
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_MainsSync_Module_02_00)

                    ' Add the User Control to the chosen tabPage
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_MainsSync_Module_02_00)

                    ' Wire-up Events...
                    ' ... of the uwrs_SPI_MainsSync_Module_02_00 UserControl
                    AddHandler uc_SPI_MainsSync_Module_02_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    ' Two events are wired here. RemoveUserControlFromTabPage also detaches a
                    ' water-measurement handler, which is harmless because RemoveHandler on a
                    ' delegate that was never added has no effect.
                    AddHandler uc_SPI_MainsSync_Module_02_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    ' ... of this module and send out commands
                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ' Unlike the IO extension cases, this case also requests the FSP101 water-flow
                    ' thresholds from the module.
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()

                Case 4  ' "ADC Module"
                    Dim uc_SPI_ADC_Module_03_00 As New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, _
                                                                               strctModulePosition.iModuleNr, _
                                                                               tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                    uc_SPI_ADC_Module_03_00.Name = uc_SPI_ADC_Module_03_00.Name.Replace("uc_", "UserControl_") & "_" & sTabName

                    ' Keep reference of the user controls.
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_ADC_Module_03_00)

                    ' Add the User Control to the chosen tabPage
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_ADC_Module_03_00)

                    ' Wire-up Events...
                    ' ... of the uwrs_SPI_ADC_Module_03_00 UserControl
                    AddHandler uc_SPI_ADC_Module_03_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    ' Same two events as for the MainsSync control; the ADC control does
                    ' contribute to FSP086 through GenFSP086DataString.
                    AddHandler uc_SPI_ADC_Module_03_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    ' ... of this module and send out commands
                    ReadFSP106_ExtSPI_Status()
                    SetFSP086_097()
                    ' Status read, configuration write and threshold read are queued in this order
                    ' for the ADC module.
                    ReadModifyWriteFSP101_WaterFlow_Thresholds()

            End Select

        End If
    End Sub


    ''' <summary>
    ''' Only queues a read ("RD") request for FSP101 with empty data. It sends nothing while a file
    ''' is being loaded, or when the form's name marks the module as not connected.
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()
        ' Both conditions must hold: no file is currently loading, and the form name lacks the
        ' not-connected marker.
        If (ProjectWideVariables.bCurrentlyLoadingFile = False) And (Me.Name.Contains("PCA defined module not connected!") = False) Then
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")
        End If
    End Sub


    ''' <summary>
    ''' Scans the given tab page for a hosted SPI module control. If that control does not match the
    ''' requested module ID and version, it detaches the control's handlers, removes it, disposes it
    ''' and resends the configuration, then stops the scan. It returns False only when a hosted
    ''' control already matches the request, which tells the caller to leave things as they are.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, ByVal iSPI_CHx As Integer, ByVal iModuleID As Integer, ByVal iModuleVersion As Integer, ByVal bOnlyModuleVersionChanged As Boolean) As Boolean
        Dim bRemovingOK As Boolean = True

        ' Iterates downwards so that removing a control does not shift the indices still to be
        ' visited; the loop also ends right after the first removal.
        For iOuterCounter As Integer = tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter) Is uc_SPI_IO_Extension_Module_00_00 Then
                ' A 00_00 control is kept only for module 1 version 0. For example, module 1
                ' version 1 gives True Or True, so the control is removed, while module 1 version
                ' 0 gives False Or False and the function returns False.
                If (iModuleID <> 1) Or (iModuleVersion <> 0) Then

                    ' The version list is rebuilt with one entry, "00", unless only the version
                    ' changed.
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim suc_SPI_IO_Extension_Module_00_00 As New uc_SPI_IO_Extension_Module_00_00()
                    ' The new instance created on the line above is replaced at once by the hosted
                    ' control, which the TypeOf check has already proved to be of this type.
                    suc_SPI_IO_Extension_Module_00_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter), uc_SPI_IO_Extension_Module_00_00)

                    ' Handlers are detached before removal so the disposed control no longer keeps
                    ' this form's methods subscribed.
                    RemoveHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler suc_SPI_IO_Extension_Module_00_00.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                    ' Clears the interlocks of both IO channels of this SPI channel by calling the
                    ' interlock handler with bAdd = False. For tab "..._SPIHubCH2" this frees list
                    ' indices 38 and 39.
                    For iCHxCounter As Integer = 1 To 2

                        evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, Nothing, _
                                                                                                                           New MyGenericEventArgs(False, iCHxCounter, String.Empty, Nothing)))

                    Next iCHxCounter

                    ' ... of this module and send out commands
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter))
                    ' Keeps the administration list in step with the tab page, so it does not go
                    ' on referencing a control that has been disposed.
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(suc_SPI_IO_Extension_Module_00_00)
                    suc_SPI_IO_Extension_Module_00_00.Dispose()
                    ' Resent after removal, so FSP086 and FSP097 no longer include this control's
                    ' contribution; an FSP097 slot without a control falls back to "1111".
                    SetFSP086_097()
                    Exit For
                Else
                    ' The matching control stays; the scan goes on over the remaining controls of
                    ' the tab page.
                    bRemovingOK = False
                End If

            End If

            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter) Is uc_SPI_IO_Extension_Module_00_01 Then
                ' A 00_01 control is kept only for module 1 version 1.
                If (iModuleID <> 1) Or (iModuleVersion <> 1) Then

                    ' The version list is reset to one entry even though the IO extension has two
                    ' version controls, unless the change came from the version combo itself.
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim suc_SPI_IO_Extension_Module_00_01 As New uc_SPI_IO_Extension_Module_00_01()
                    suc_SPI_IO_Extension_Module_00_01 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter), uc_SPI_IO_Extension_Module_00_01)


                    ' Only three handlers are detached here, matching the three wired when a 00_01
                    ' control is created.
                    RemoveHandler suc_SPI_IO_Extension_Module_00_01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler suc_SPI_IO_Extension_Module_00_01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler suc_SPI_IO_Extension_Module_00_01.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    ' ... of this module and send out commands
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter))
                    ' The control is first removed from the tab page, then from the administration
                    ' list, then disposed.
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(suc_SPI_IO_Extension_Module_00_01)
                    suc_SPI_IO_Extension_Module_00_01.Dispose()
                    SetFSP086_097()
                    Exit For
                Else
                    bRemovingOK = False
                End If

            End If

            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter) Is uc_SPI_MainsSync_Module_02_00 Then
                ' A MainsSync control is kept only for module 3 version 0.
                If (iModuleID <> 3) Or (iModuleVersion <> 0) Then

                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim suc_SPI_MainsSync_Module_02_00 As New uc_SPI_MainsSync_Module_02_00()
                    ' Safe cast of the hosted control, which TypeOf has already confirmed.
                    suc_SPI_MainsSync_Module_02_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter), uc_SPI_MainsSync_Module_02_00)

                    RemoveHandler suc_SPI_MainsSync_Module_02_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler suc_SPI_MainsSync_Module_02_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    ' Removing the water-measurement handler that this control type never had
                    ' wired has no effect.
                    RemoveHandler suc_SPI_MainsSync_Module_02_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    ' ... of this module and send out commands
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter))
                    ' Keeps the administration list and the tab page in agreement.
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(suc_SPI_MainsSync_Module_02_00)

                    suc_SPI_MainsSync_Module_02_00.Dispose()
                    ' Resends FSP086 and FSP097 now that the control is gone; this control type
                    ' never contributed to either string.
                    SetFSP086_097()
                    Exit For
                Else
                    bRemovingOK = False
                End If

            End If

            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter) Is uc_SPI_ADC_Module_03_00 Then
                ' An ADC control is kept only for module 4 version 0.
                If (iModuleID <> 4) Or (iModuleVersion <> 0) Then

                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim suc_SPI_ADC_Module_03_00 As New uc_SPI_ADC_Module_03_00()
                    ' Safe cast of the hosted control, which TypeOf has already confirmed.
                    suc_SPI_ADC_Module_03_00 = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter), uc_SPI_ADC_Module_03_00)

                    RemoveHandler suc_SPI_ADC_Module_03_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler suc_SPI_ADC_Module_03_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler suc_SPI_ADC_Module_03_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    ' ... of this module and send out commands
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(iOuterCounter))
                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(suc_SPI_ADC_Module_03_00)

                    ' Disposed only after it has been removed from the tab page and the list.
                    suc_SPI_ADC_Module_03_00.Dispose()
                    ' Resent so FSP086 loses the ADC control's bits.
                    SetFSP086_097()
                    Exit For
                Else
                    bRemovingOK = False
                End If

            End If

        Next iOuterCounter

        ' True when nothing on the tab page matched the request, whether or not anything was
        ' removed.
        Return bRemovingOK
    End Function

    ''' <summary>
    ''' Refills the version combo of a channel with iNbrOfVersions entries, formatted "00", "01" and
    ''' so on, selects the first one and disables the combo when only one version exists. A
    ''' version-only change skips all of this, so the user's own choice stays in place.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, ByVal iSPI_Chx As Integer, ByVal iNbrOfVersions As Integer, ByVal bOnlyModuleVersionChanged As Boolean)
        If bOnlyModuleVersionChanged = False Then
            ' No version has to be changed, fill only one version
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Clear()

            ' With iNbrOfVersions = 1 this adds only "00"; with 0 the list would stay empty and
            ' setting SelectedIndex = 0 below would throw.
            For iModuleVersionCounter As Integer = 0 To iNbrOfVersions - 1
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Add(iModuleVersionCounter.ToString("00"))
            Next

            ' Select first entry
            bIgnoreComboBoxChanges = True
            ' Setting the index raises SelectedIndexChanged; the surrounding flag makes
            ' ChangeSPIUserControl ignore that event.
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
            bIgnoreComboBoxChanges = False

            If iNbrOfVersions = 1 Then
                ' With one version there is nothing to choose, so the combo is locked.
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = True
            End If

            ' Set backcolor back to unchanged color
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        End If
    End Sub


    ''' <summary>
    ''' Queues writes of the current FSP086 SPI extension configuration and the FSP097 IO output
    ''' string. Both strings are built from the controls now hosted on the four tab pages. Unlike
    ''' the read helpers, this runs even while a file is loading; it is only suppressed when the
    ''' form name carries the not-connected marker.
    ''' </summary>
    Private Sub SetFSP086_097()
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString)
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString)
        End If
    End Sub

    ''' <summary>
    ''' Queues a read request for the extension status FSP106, only when the module is marked
    ''' connected and no file is being loaded.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        If Me.Name.Contains("PCA defined module not connected!") = False Then
            If ProjectWideVariables.bCurrentlyLoadingFile = False Then
                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds or frees one SPI interlock in the interlock list. The tab name selects the SPI channel,
    ''' and the event's integer argument selects the IO channel, 1 or 2. A removed interlock gets
    ''' type 0 and all capture and filter options cleared.
    ''' </summary>
    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(ByVal sender As Object, e As uc_SPI_ModuleEventArgs)
        Dim sTabName As String = e.sTabName
        ' The SPI channel again comes from the last character of the tab name, so the name must
        ' end in the channel digit.
        Dim iSPI_CHx As Integer = CInt(mod_Functions_StringRight(sTabName, 1))
        Dim bAdd As Boolean = e.clsOptMyGenericEventArg.bBooleanArg
        Dim iChannelNr As Integer = e.clsOptMyGenericEventArg.iIntegerArg

        Dim iInterlocklistIndex As Integer

        ' Two list entries per SPI channel, starting at 36. For example, SPI channel 2, IO channel
        ' 1 gives 36 + 2 + 0 = 38, and SPI channel 1, IO channel 2 gives 37.
        iInterlocklistIndex = 36 + (iSPI_CHx - 1) * 2 + (iChannelNr - 1)

        ' Only SPI channels 1 and 2 have entries (36 to 39); for other channels the computed index
        ' is not used.
        If iSPI_CHx = 1 Or iSPI_CHx = 2 Then  ' evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist should only be sent if iSPI_CHx = 1 Or 2! - But we better check it again...
            ' Sets the desired start indexes and refreshes the displayed values.
            InterlocklistControl.piInterlockBitIndex = iInterlocklistIndex

            '   by setting the current InterlocklistControl.piInterlockBitIndex, the
            '   InterlocklistControl.piInterlockSpiAdditionalModuleIdentification is automatically
            '   set and calculated.

            ' Read the interrupt flag register bit and interrupt mask register bit states of the given indexed interlock.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' Set the bit states according to the given ones.
            InterlocklistControl.pbInterlockBitIsInUse = bAdd

            ' Set default NEW values.
            If bAdd = True Then
                ' Interlock type to lock
                InterlocklistControl.piInterlockType = 4
            Else
                ' Interlock type to undef
                InterlocklistControl.piInterlockType = 0

                ' A freed interlock must not keep capturing pending or memorized states.
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False

                ' Filter and conditional enable are cleared too, so the entry returns to a neutral
                ' state.
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If

            ' Adds or remove from/to special function lists.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()

            ' Renew the interlocklist table entries
            InterlocklistControl.CopyInterlockIntoInterlockList()

            ' Refresh the displayed InterlocklistBox values.
            InterlocklistControl.DrawInterlockListNew()

            ' Refreshes the displayed values.
            InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(iInterlocklistIndex)

        End If
    End Sub

    ''' <summary>
    ''' Shows the control's ID and version comparison result on the status label of the channel's
    ''' tab page. The integer argument selects the colour: 0 green, 1 yellow, 2 or any other value
    ''' light coral.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(sender As Object, e As uc_SPI_ModuleEventArgs)

        Dim iSPI_CHx As Integer = CInt(mod_Functions_StringRight(e.sTabName, 1))
        ' The tab page is found by the key "tabpg_SPIHubCH" plus the channel digit, so tab pages
        ' must be named that way.
        Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHx.ToString)

        CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg

        ' The label text is set from the string argument whatever the code; only the background
        ' colour depends on the integer.
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then
            ' Set the module to LOCKED
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen

        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then
            ' Set the module to LOCKED
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow

        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then
            ' Set the module to LOCKED
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

        Else
            ' Set the module to UNLOCKED
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

        End If
    End Sub

    ''' <summary>
    ''' Forwards a control's request to the USB send buffer under this form's USI and module
    ''' numbers. For writes of FSP086 and FSP097 the data is rebuilt from all four tabs, so one
    ''' control cannot overwrite another channel's part.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        ' Writes the given sFSPData into the USB Send Buffer
        Dim sFSPData As String = String.Empty
        ' Used only for the FSP097 splice below.
        Dim iSPI_CHx As Integer = CInt(mod_Functions_StringRight(e.sTabName, 1))

        ' Read requests keep sFSPData empty and are passed through with the requested FSP number.
        If e.clsUSICommunication.sRDWR = "WR" Then
            ' Parses three characters from index 3 of the FSP name, e.g.
            ' "FSP097_ExtSPI_IO_Outputs" gives "097" and so 97. The name must be at least six
            ' characters long, with digits at that position.
            Select Case CLng(e.clsUSICommunication.sFSPNr.Substring(3, 3))
                Case 86
                    sFSPData = GenFSP086DataString()

                Case 97
                    sFSPData = GenFSP097DataString()

                    ' also works on FSP096 !
                    If e.clsUSICommunication.sOptFSPData <> String.Empty Then
                        ' GenFSP097DataString returns 16 characters, CH4 first and CH1 last, four
                        ' per channel. The supplied part replaces this channel's slot, e.g. for
                        ' channel 2 the result is the first 8 characters, then sOptFSPData, then
                        ' the last 4. The total stays 16 characters only if sOptFSPData has four.
                        Select Case iSPI_CHx
                            Case 1
                                sFSPData = sFSPData.Substring(0, 12) & e.clsUSICommunication.sOptFSPData
                            Case 2
                                sFSPData = sFSPData.Substring(0, 8) & e.clsUSICommunication.sOptFSPData & sFSPData.Substring(12, 4)
                            Case 3
                                sFSPData = sFSPData.Substring(0, 4) & e.clsUSICommunication.sOptFSPData & sFSPData.Substring(8, 8)
                            Case 4
                                sFSPData = e.clsUSICommunication.sOptFSPData & sFSPData.Substring(4, 12)
                        End Select
                    End If

                ' Other FSP numbers are written with the control's data unchanged.
                Case Else
                    sFSPData = e.clsUSICommunication.sOptFSPData

            End Select

        End If

        ' Reads arrive here with empty data, writes with the data built above.
        mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, sFSPData)
    End Sub

    ''' <summary>
    ''' Builds the FSP086 value by OR-ing the bit contributions of every version 00 IO extension
    ''' control and every ADC control on the four SPI tab pages. The result is converted to a hex
    ''' string with width argument 6. Other control types and empty tabs add nothing, so with no
    ''' such control the value is 0.
    ''' </summary>
    Private Function GenFSP086DataString() As String
        ' ULong lets the 64-bit OR run unsigned before the value is narrowed with CLng for the hex
        ' conversion.
        Dim ulFSP086Content As ULong = 0
        Dim iIndexOfTabPage As Integer

        For iSPI_CHxCounter As Integer = 1 To 4
            iIndexOfTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHxCounter.ToString)

            ' OfType returns only controls of this exact kind, so channels hosting another module
            ' type are skipped.
            For Each ucIOExtension As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If ucIOExtension Is Nothing = False Then
                    ' OR merges the contributions, so bits set by different channels are all kept.
                    ulFSP086Content = ulFSP086Content Or CULng(ucIOExtension.flGenerateFSP086Content())
                End If
            Next ucIOExtension

            For Each ucADC As uc_SPI_ADC_Module_03_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_ADC_Module_03_00)()
                If ucADC Is Nothing = False Then
                    ulFSP086Content = ulFSP086Content Or CULng(ucADC.flGenerateFSP86Content())
                End If
            Next ucADC

        Next iSPI_CHxCounter

        Return mod_Convert_LongToHexString(CLng(ulFSP086Content), 6)
    End Function

    ''' <summary>
    ''' Builds the 16-character FSP097 string from four 4-character slots, one per SPI channel. A
    ''' channel without a version 00 IO extension control keeps the default "1111".
    ''' </summary>
    Private Function GenFSP097DataString() As String

        ' Index 0 holds CH1 and index 3 holds CH4; these are the slots
        ' evt_uc_SPI_xxx_WriteIntoUSBSendBuffer splices into.
        Dim sFSP097Content As String() = {"1111", "1111", "1111", "1111"}
        Dim iIndexOfTabPage As Integer

        For iSPI_CHxCounter As Integer = 1 To 4
            iIndexOfTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHxCounter.ToString)

            For Each ucIOExtension As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If ucIOExtension Is Nothing = False Then
                    ' If a tab hosted more than one such control, the last one found would set the
                    ' slot.
                    sFSP097Content(iSPI_CHxCounter - 1) = ucIOExtension.fsGenerateFSP097Content()

                End If
            Next ucIOExtension

        Next iSPI_CHxCounter

        ' Channels are joined in reverse order, CH4 first; e.g. only CH1 reporting "0000" gives
        ' "1111111111110000".
        Return sFSP097Content(3) & sFSP097Content(2) & sFSP097Content(1) & sFSP097Content(0)

    End Function

End Class
End Namespace
