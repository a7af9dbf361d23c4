' Manages the four SPI extension channels of this form: on each tab page, a module-ID combo and a
' module-version combo decide which module user control is hosted there. ChangeSPIUserControl
' reacts to those combos, calls RemoveUserControlFromTabPage to drop a control that no longer
' matches, and then creates and wires the new one. After each change, the register strings that
' GenFSP086DataString and GenFSP097DataString build from the controls on the tabs are queued for
' writing. Events from the hosted controls come back to handlers here, which forward USB traffic,
' colour the channel's connection label and set or clear interlock bits 36 to 39.
' bIgnoreComboBoxChanges is shared between Init_cbo_ModuleVersion_SPI_CHx and ChangeSPIUserControl
' to stop programmatic selections from re-entering the handler, and each added control is also
' tracked in uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "Private Variables"


#End Region


    ''' <summary>
    ''' Only the direct children of the newly selected tab page are checked, so a control nested
    ''' inside a panel or group box on that page is not notified.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged

        'This Code defines all Controls of the selected tab, to check if any control of the selected tabPage has the interface IMyTabPageWasSelected
        For Each clsControl As Control In tabctl_FunctionalityCollection.SelectedTab.Controls
            ' The interface is detected through reflection on the control's runtime type, so the
            ' TryCast on the next line cannot yield Nothing here.
            If clsControl.GetType.GetInterfaces().Contains(GetType(IMyTabPageWasSelected)) Then
                TryCast(clsControl, IMyTabPageWasSelected).MyTabPageWasSelected()
            End If
        Next

    End Sub


    ''' <summary>
    ''' A single handler serves both combos of all four channels, so it always re-reads both combos
    ''' of the affected channel instead of trusting only the sender's value.
    ''' </summary>
    Private Sub ChangeSPIUserControl(sender As Object, e As EventArgs) Handles cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, _
                                                                               cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, _
                                                                               cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, _
                                                                               cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, _
                                                                               cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged

        ' Init_cbo_ModuleVersion_SPI_CHx raises this flag while it sets SelectedIndex in code, so
        ' that programmatic selection does not re-enter this handler and swap controls a second
        ' time.
        If bIgnoreComboBoxChanges Then Exit Sub

        ' The channel number is the last character of the combo's name, e.g.
        ' "cbo_ModuleVersion_SPI_CH3" gives 3, so this only works for single-digit channel
        ' suffixes.
        Dim iTabPageNr As Integer = CInt(mod_Functions_StringRight(CType(sender, ComboBox).Name, 1))

        ' The combo must sit directly on its channel's tab page, because the page is found by the
        ' name of the combo's parent.
        Dim sTabPage As String = CType(sender, ComboBox).Parent.Name
        Dim iTabPageIndexNr As Integer = CInt(tabctl_FunctionalityCollection.TabPages.IndexOfKey(sTabPage))

        ' SelectedIndex is -1 when a combo has no selection, and -1 matches none of the cases
        ' below, so nothing is removed or added.
        Dim iChosenModuleID As Integer = CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("cbo_SelectConnectedModule_SPI_CH" & iTabPageNr.ToString("0")), ComboBox).SelectedIndex
        Dim iChosenModuleVersion As Integer = CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("cbo_ModuleVersion_SPI_CH" & iTabPageNr.ToString("0")), ComboBox).SelectedIndex

        Dim bModuleVersionChanged As Boolean = False
        ' This is True only when the version combo fired; Init_cbo_ModuleVersion_SPI_CHx then
        ' leaves that combo untouched so the user's version choice survives the swap.
        If CType(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") Then bModuleVersionChanged = True

        'set back the connection status of the "cbo_SelectConnectedModule_SPI_CHx" 
        CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("lbl_ConnectionStatus_SPI_CH" & iTabPageNr.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."
        ' The label stays in this reset state until the newly hosted control reports its ID and
        ' version comparison through evt_uc_SPI_TabPageModule_IDAndVersion.
        CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("lbl_ConnectionStatus_SPI_CH" & iTabPageNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

        ' The module-ID index selects the case: 0 and 2 to 4 only remove whatever control is
        ' present, and 1 removes a mismatching control and then adds the control for the chosen
        ' version.
        Select Case iChosenModuleID

            ' Index 0 means no module is selected, so the channel's tab is simply cleared.
            Case 0  ' The selection in combo box "cbo_SelectConnectedModule_SPI_CHx" for Modul id was set to this text - ""

                RemoveUserControlFromTabPage(iTabPageIndexNr, iTabPageNr, iChosenModuleID, iChosenModuleVersion, bModuleVersionChanged)

            Case 1

                ' The removal returns False when the hosted control already matches ID 1 and the
                ' chosen version; nothing is added in that case, which prevents a duplicate
                ' control on the tab.
                If RemoveUserControlFromTabPage(iTabPageIndexNr, iTabPageNr, iChosenModuleID, iChosenModuleVersion, bModuleVersionChanged) Then

                    ' Only versions 0 and 1 create a control; any other index leaves the tab empty
                    ' after the removal.
                    Select Case iChosenModuleVersion

                        Case 0  ' The selection in combo box "cbo_ModuleVersion_SPI_CHx" for Module version was set to this text - "00"

                            ' The tab page name is handed to the control, and the control reports
                            ' it back in e.sTabName, which is how the event handlers below find
                            ' the channel number.
                            Dim clsUserControl_SPI_IO_ExtSPI_00_00 As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Name, 20, 50, 2)
                            ' The tab page name is appended to the control's name, giving the same
                            ' module type a different name on each channel.
                            clsUserControl_SPI_IO_ExtSPI_00_00.Name = clsUserControl_SPI_IO_ExtSPI_00_00.Name.Replace("uc_", "UserControl_") & "_" & sTabPage
                            ' The water measurement part is switched off only for version 00 on
                            ' this form; version 01 gets no such setting.
                            clsUserControl_SPI_IO_ExtSPI_00_00.pbDisableWaterMeassurementControlAtAll = True

                            ' The control is tracked in the administration list in addition to the
                            ' tab page, and RemoveUserControlFromTabPage takes it out of both.
                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(clsUserControl_SPI_IO_ExtSPI_00_00)

                            tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls.Add(clsUserControl_SPI_IO_ExtSPI_00_00)

                            AddHandler clsUserControl_SPI_IO_ExtSPI_00_00.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler clsUserControl_SPI_IO_ExtSPI_00_00.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler clsUserControl_SPI_IO_ExtSPI_00_00.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                            ' Only version 00 subscribes to interlock updates, and likewise only
                            ' the version 00 branch of RemoveUserControlFromTabPage unsubscribes
                            ' it and clears interlock bits.
                            AddHandler clsUserControl_SPI_IO_ExtSPI_00_00.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                            ' The status read and the register writes come after Controls.Add,
                            ' because GenFSP086DataString and GenFSP097DataString scan the tab
                            ' pages and must see the new control.
                            ReadFSP106_ExtSPI_Status()

                            'set the General SPI Output register
                            SetFSP086_097()


                        ' Wiring is the same as for version 00 except that water measurement is
                        ' left enabled and the interlock event is not subscribed.
                        Case 1  ' The selection in combo box "cbo_ModuleVersion_SPI_CHx" for Module version was set to this text - "01"

                            Dim clsUserControl_SPI_IO_ExtSPI_00_01 As New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Name, 20, 50, 2)
                            clsUserControl_SPI_IO_ExtSPI_00_01.Name = clsUserControl_SPI_IO_ExtSPI_00_01.Name.Replace("uc_", "UserControl_") & "_" & sTabPage

                            uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(clsUserControl_SPI_IO_ExtSPI_00_01)

                            tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls.Add(clsUserControl_SPI_IO_ExtSPI_00_01)

                            AddHandler clsUserControl_SPI_IO_ExtSPI_00_01.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                            AddHandler clsUserControl_SPI_IO_ExtSPI_00_01.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                            AddHandler clsUserControl_SPI_IO_ExtSPI_00_01.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                            ReadFSP106_ExtSPI_Status()

                            'set the General SPI Output register
                            SetFSP086_097()

                    End Select
                End If

            ' Module IDs 2 to 4 only clear the channel; when the removal returns False, the
            ' existing control already matched and is kept.
            Case 2  ' The selection in combo box "cbo_SelectConnectedModule_SPI_CHx" for Modul id was set to this text - ""

                If RemoveUserControlFromTabPage(iTabPageIndexNr, iTabPageNr, iChosenModuleID, iChosenModuleVersion, bModuleVersionChanged) Then
                    ' do nothing
                End If

            Case 3  ' The selection in combo box "cbo_SelectConnectedModule_SPI_CHx" for Modul id was set to this text - ""

                If RemoveUserControlFromTabPage(iTabPageIndexNr, iTabPageNr, iChosenModuleID, iChosenModuleVersion, bModuleVersionChanged) Then
                    ' do nothing
                End If

            Case 4  ' The selection in combo box "cbo_SelectConnectedModule_SPI_CHx" for Modul id was set to this text - ""

                If RemoveUserControlFromTabPage(iTabPageIndexNr, iTabPageNr, iChosenModuleID, iChosenModuleVersion, bModuleVersionChanged) Then
                    ' do nothing
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Only a read of the threshold group is queued here. It is skipped while a file is being
    ''' loaded and on a form whose name marks the module as not connected.
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()

        If Not mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile And Not Me.Name.Contains("PCA defined module not connected!") Then
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")
        End If

    End Sub

    ''' <summary>
    ''' Returns False when a hosted control already matches the requested ID and version, and so
    ''' must stay, and True otherwise, including when the tab holds no module control. At most one
    ''' control is removed per call because of the Exit For statements.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, ByVal iSPI_CHx As Integer, ByVal iModuleID As Integer, ByVal iModuleVersion As Integer, bOnlyModuleVersionChanged As Boolean) As Boolean

        Dim bRemoveUserControlIsPossible As Boolean

        bRemoveUserControlIsPossible = True


        ' Remove all controls previously added to the dynamically added Controls array.
        For k As Integer = tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1

            'check if the typs of the found user control is a specific type according to the ModuleName
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k) Is uc_SPI_IO_Extension_Module_00_00 Then

                ' Worked example: a hosted 00_00 with ID 1 and version 0 requested makes both
                ' tests False, so the control is kept and False is returned; requesting ID 1
                ' version 1 instead removes it.
                If iModuleID <> 1 Or iModuleVersion <> 0 Then

                    ' With bOnlyModuleVersionChanged False, the version combo is reset to the
                    ' single entry "00"; when the version combo itself fired, it is left as the
                    ' user set it.
                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim clsRemoveControl As New uc_SPI_IO_Extension_Module_00_00

                    ' The hosted control is what gets unhooked and disposed; the instance created
                    ' on the line above is replaced here.
                    clsRemoveControl = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k), uc_SPI_IO_Extension_Module_00_00)

                    RemoveHandler clsRemoveControl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler clsRemoveControl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler clsRemoveControl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler clsRemoveControl.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                    'remove from Interlocklist
                    For iIndexOfInterlockBitnumberWithinModule As Integer = 1 To 2
                        evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, Nothing, New MyGenericEventArgs(False, iIndexOfInterlockBitnumberWithinModule, String.Empty, Nothing)))
                    Next

                    ' The control has to leave the tab page before SetFSP086_097 below, otherwise
                    ' the regenerated register strings would still include it.
                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k))

                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(clsRemoveControl)

                    ' Dispose comes after the handlers are removed, so the disposed control holds
                    ' no delegates back to this form.
                    clsRemoveControl.Dispose()

                    'set the General SPI Output register
                    SetFSP086_097()

                    ' Leaving the loop here stops the later TypeOf tests from reading Controls(k)
                    ' after that slot has been removed.
                    Exit For
                Else
                    bRemoveUserControlIsPossible = False
                End If

            End If

            ' This is the same removal as for 00_00 but without interlock cleanup, since version
            ' 01 never subscribed to the interlock event.
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k) Is uc_SPI_IO_Extension_Module_00_01 Then

                If iModuleID <> 1 Or iModuleVersion <> 1 Then

                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim clsRemoveControl As New uc_SPI_IO_Extension_Module_00_01

                    clsRemoveControl = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k), uc_SPI_IO_Extension_Module_00_01)

                    RemoveHandler clsRemoveControl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler clsRemoveControl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler clsRemoveControl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k))

                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(clsRemoveControl)

                    clsRemoveControl.Dispose()

                    'set the General SPI Output register
                    SetFSP086_097()

                    Exit For
                Else
                    bRemoveUserControlIsPossible = False
                End If

            End If

            ' An ADC control is kept only when ID 4 with version 0 is requested;
            ' ChangeSPIUserControl's case 4 adds nothing itself, so a kept ADC control stays as it
            ' was.
            If TypeOf tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k) Is uc_SPI_ADC_Module_03_00 Then

                If iModuleID <> 4 Or iModuleVersion <> 0 Then

                    Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    Dim clsRemoveControl As New uc_SPI_ADC_Module_03_00

                    clsRemoveControl = TryCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k), uc_SPI_ADC_Module_03_00)

                    RemoveHandler clsRemoveControl.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler clsRemoveControl.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler clsRemoveControl.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(k))

                    uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(clsRemoveControl)

                    clsRemoveControl.Dispose()

                    'set the General SPI Output register
                    SetFSP086_097()

                    Exit For
                Else
                    bRemoveUserControlIsPossible = False
                End If
            End If
        Next k

        Return bRemoveUserControlIsPossible

    End Function

    ''' <summary>
    ''' Refills the channel's version combo with iNbrOfVersions entries formatted "00", "01", and so
    ''' on, selects the first entry and enables the combo only when there is more than one choice.
    ''' Nothing happens when only the version was changed.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, ByVal iSPI_Chx As Integer, ByVal iNbrOfVersions As Integer, bOnlyModuleVersionChanged As Boolean)

        If Not bOnlyModuleVersionChanged Then

            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Clear()

            ' Worked example: with iNbrOfVersions = 1, the loop runs once and adds only "00", and
            ' the combo is then disabled at the check below.
            For iNbrOfVersionsCounter As Integer = 0 To iNbrOfVersions - 1
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Add(iNbrOfVersionsCounter.ToString("00"))
            Next

            ' The guard is raised just around the SelectedIndex assignment, so
            ' ChangeSPIUserControl ignores the change event this assignment raises.
            bIgnoreComboBoxChanges = True

            'The first entry in the ComboBox cbo_ModuleVersion_SPI_CHx will be selected.
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).SelectedIndex = 0

            bIgnoreComboBoxChanges = False

            If iNbrOfVersions = 1 Then
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = True
            End If

            'set back the color
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged

        End If


    End Sub


    ''' <summary>
    ''' Queues write commands for the configuration group FSP086 and then the output group FSP097,
    ''' each regenerated from the controls currently on the four tabs. It is skipped on a form whose
    ''' name marks the module as not connected, but unlike the reads it is not skipped during file
    ''' loading.
    ''' </summary>
    Private Sub SetFSP086_097()

        If Not Me.Name.Contains("PCA defined module not connected!") Then

            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())

            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())

        End If

    End Sub


    ''' <summary>
    ''' Queues a read of the extension status group. It is skipped on a not-connected form and while
    ''' a file is being loaded.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()

        If Not Me.Name.Contains("PCA defined module not connected!") Then

            'If you don't read or write the defined FSPGroup, you do it here in the start up procedure in frm_ACU.....
            If Not mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile Then


                ' bFSP106InterpretationDone is cleared each time a new status read is queued.
                bFSP106InterpretationDone = False

                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")

            End If
        End If

    End Sub

    ''' <summary>
    ''' if an "uc_SPI_IO_xxx" sends the information (if a interrupt is possible with this extension SPI module) 
    ''' that the interlock bit can be activated in the Interlocklist (or the use of this interlock bit can be canceled)
    ''' the interlock bit will be activated in the Interlocklist (or the use of this interlock bit will be canceled) 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(sender As Object, e As uc_SPI_ModuleEventArgs)

        ' e.sTabName is the tab page name the control was constructed with, e.g.
        ' "tabpg_SPIHubCH2", so its last character is the channel number.
        Dim sTabName As String = e.sTabName
        Dim iTabPageNr As Integer = CInt(mod_Functions_StringRight(sTabName, 1))

        Dim bAddInterlock As Boolean = e.clsOptMyGenericEventArg.bBooleanArg
        Dim iIndexOfInterlockBitnumberWithinModule As Integer = e.clsOptMyGenericEventArg.iIntegerArg
        ' Each channel owns two consecutive bits from 36 upward: channel 1 gets 36 and 37, channel
        ' 2 gets 38 and 39. Example: channel 2, bit 2 gives 36 + 2 + 1 = 39.
        Dim iInterlockBitIndex As Integer = 36 + ((iTabPageNr - 1) * 2) + (iIndexOfInterlockBitnumberWithinModule - 1)

        ' Only channels 1 and 2 reach the interlock list; events for channels 3 and 4 are ignored
        ' here.
        If iTabPageNr = 1 Or iTabPageNr = 2 Then
            ' Make the Interlocklistcontrol1 the actual control which is addressed
            ' PROBLEM - InterlocklistControl.piInterlockBitIndex can point to multiple controls / each one is registered with 1 index !!!
            '===============================================================================
            InterlocklistControl.piInterlockBitIndex = iInterlockBitIndex


            ' Read from Interlocklist
            '===============================================================================
            ' ALLE More than one control will be updated - GIVE ItemNr = -1
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1) ' InterlocklistControl gets updated -> IS the PC data actual


            '===============================================================================
            InterlocklistControl.pbInterlockBitIsInUse = bAddInterlock

            'If "InterlockBitIsInUse" is true, the "InterlockType" gets set to digital measurement type!
            If bAddInterlock Then
                ' Type 4 is what an added interlock gets; removal resets the type to 0 and clears
                ' the capture, filter and conditional-enable flags so no stale settings remain.
                InterlocklistControl.piInterlockType = 4
            Else
                InterlocklistControl.piInterlockType = 0

                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If

            'Add or remove the Interlock to or from the Interlock List
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()

            '===============================================================================
            'Copy the new configuration to the interlocklist
            InterlocklistControl.CopyInterlockIntoInterlockList()

            'Call the Interlocklist procedures nessesary for display and refresh
            InterlocklistControl.DrawInterlockListNew()

            'refresh the associated user boxes
            InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(iInterlockBitIndex)

        End If

    End Sub


    ''' <summary>
    ''' Shows the control's ID and version comparison on the channel's connection label: the text
    ''' comes from sStringArg and the colour from iIntegerArg.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)

        Dim iTabPageNr As Integer = CInt(mod_Functions_StringRight(e.sTabName, 1))

        ' The tab is found by rebuilding the key "tabpg_SPIHubCH" plus the channel number, so it
        ' is assumed to match the name the control was given.
        Dim iTabPageIndexNr As Integer = CInt(tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iTabPageNr.ToString))

        ' setting Back Color and Text of the connection Label
        CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("lbl_ConnectionStatus_SPI_CH" & iTabPageNr.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg
        ' Result code 0 gives green and 1 gives yellow; 2 and any other value give coral, the same
        ' colour as the reset state in ChangeSPIUserControl.
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("lbl_ConnectionStatus_SPI_CH" & iTabPageNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("lbl_ConnectionStatus_SPI_CH" & iTabPageNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("lbl_ConnectionStatus_SPI_CH" & iTabPageNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        Else
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndexNr).Controls("lbl_ConnectionStatus_SPI_CH" & iTabPageNr.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

        End If

    End Sub



    ''' <summary>
    ''' Forwards a control's USB request with this form's USI and module position. Reads pass
    ''' through with empty data; writes to groups 86 and 97 are rebuilt from all four channels, so
    ''' one control cannot overwrite the other channels' share.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, e As uc_SPI_ModuleEventArgs)

        Dim sFSPGroupData As String = String.Empty

        ' Check which tabpage caused the event - get the tabpage number.
        Dim iTabPageNr As Integer = CInt(mod_Functions_StringRight(e.sTabName, 1))

        If e.clsUSICommunication.sRDWR = "WR" Then

            ' Sort results into 
            Select Case CLng(CStr(e.clsUSICommunication.sFSPNr.Substring(3, 3)))
                Case 86
                    sFSPGroupData = GenFSP086DataString()

                Case 97
                    ' The 16-character output string holds four 4-character segments with channel
                    ' 4 first, so the control's own data replaces only its channel's segment.
                    sFSPGroupData = GenFSP097DataString()
                    If e.clsUSICommunication.sOptFSPData <> String.Empty Then
                        Select Case iTabPageNr
                            Case 1
                                ' Channel 1 occupies the last segment, characters 12 to 15. This
                                ' assumes sOptFSPData is four characters long, like the "1111"
                                ' defaults.
                                sFSPGroupData = sFSPGroupData.Substring(0, 12) & e.clsUSICommunication.sOptFSPData

                            Case 2
                                ' Worked example for channel 2: characters 0 to 7 (channels 4 and
                                ' 3), then the new data, then characters 12 to 15 (channel 1).
                                sFSPGroupData = sFSPGroupData.Substring(0, 8) & e.clsUSICommunication.sOptFSPData & sFSPGroupData.Substring(12, 4)

                            Case 3
                                sFSPGroupData = sFSPGroupData.Substring(0, 4) & e.clsUSICommunication.sOptFSPData & sFSPGroupData.Substring(8, 8)

                            Case 4
                                sFSPGroupData = e.clsUSICommunication.sOptFSPData & sFSPGroupData.Substring(4, 12)

                        End Select
                    End If

                Case Else
                    ' Other groups are sent with exactly the data the control supplied.
                    sFSPGroupData = e.clsUSICommunication.sOptFSPData

            End Select

        Else

            ' do nothing

        End If

        ' For a read, sFSPGroupData is still empty, so the request is forwarded with no data.
        mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, sFSPGroupData)

    End Sub


    ''' <summary>
    ''' ORs together the configuration bits reported by each version 00 I/O control and each ADC
    ''' control on the four tabs, starting from 0, and converts the result with a length argument of
    ''' 4. Version 01 controls contribute nothing, and with no modules the value is 0.
    ''' </summary>
    Private Function GenFSP086DataString() As String

        Dim iFSP_086_Result As ULong

        For iTabPage As Integer = 1 To 4

            ' The tab pages must be keyed "tabpg_SPIHubCH1" to "tabpg_SPIHubCH4"; the same key
            ' scheme is used in GenFSP097DataString and evt_uc_SPI_TabPageModule_IDAndVersion.
            Dim iIndexOfCollection As Integer = CInt(tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iTabPage.ToString))

            For Each clsControl_Module_00_00 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfCollection).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf clsControl_Module_00_00 Is uc_SPI_IO_Extension_Module_00_00 Then
                    iFSP_086_Result = iFSP_086_Result Or CULng(clsControl_Module_00_00.flGenerateFSP086Content())
                End If
            Next

            For Each clsControl_Module_03_00 As uc_SPI_ADC_Module_03_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfCollection).Controls.OfType(Of uc_SPI_ADC_Module_03_00)()
                If TypeOf clsControl_Module_03_00 Is uc_SPI_ADC_Module_03_00 Then
                    iFSP_086_Result = iFSP_086_Result Or CULng(clsControl_Module_03_00.flGenerateFSP86Content())
                End If
            Next

        Next

        Return mod_Convert_LongToHexString(CLng(iFSP_086_Result), 4)

    End Function

    ''' <summary>
    ''' Builds the output string from four 4-character channel segments. A channel without a version
    ''' 00 I/O control keeps the default "1111"; version 01 and ADC controls leave their channel at
    ''' that default.
    ''' </summary>
    Private Function GenFSP097DataString() As String

        Dim sFSP_097_Result(3) As String

        For iIndex As Integer = 0 To 3
            sFSP_097_Result(iIndex) = "1111"
        Next

        For iTabPage As Integer = 1 To 4

            Dim iIndexOfCollection As Integer = CInt(tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iTabPage.ToString))

            For Each clsControl_Module_00_00 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfCollection).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf clsControl_Module_00_00 Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' If a tab held more than one version 00 control, the last one found would set
                    ' the channel's segment.
                    sFSP_097_Result(iTabPage - 1) = clsControl_Module_00_00.fsGenerateFSP097Content()
                End If
            Next

        Next

        ' Segments are joined from channel 4 down to channel 1, which is the layout
        ' evt_uc_SPI_xxx_WriteIntoUSBSendBuffer relies on when it replaces one channel's segment.
        Return sFSP_097_Result(3) & sFSP_097_Result(2) & sFSP_097_Result(1) & sFSP_097_Result(0)

    End Function

End Class
End Namespace
