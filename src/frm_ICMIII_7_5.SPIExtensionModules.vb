' Builds and tears down the per-channel module user controls on the four SPI hub tab pages of this
' form, and keeps the form's SPI configuration commands in step with them. A change in a channel's
' module or version combo box runs ChangeSPIUserControl, which calls RemoveUserControlFromTabPage
' to drop a control that no longer matches, then creates the matching control, registers it in
' uc_SPI_IO_Hub_AdministrationListAboutConnectedModules and wires its events to the handlers
' below. GenFSP086DataString and GenFSP097DataString rebuild the FSP086 and FSP097 payloads from
' whatever controls sit on the tab pages at call time, so SetFSP086_097 runs after each add or
' remove. The shared flag bIgnoreComboBoxChanges stops programmatic combo box updates from
' re-entering the change handler.
Imports ACU_Controls
Imports ControlExtensions

Imports ControlExtensions.Controls
Imports ControlExtensions.Controls.DataControls
Imports ControlExtensions.Controls.ValueControls
Imports ControlExtensions.Collections

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each time another tab is selected, every control placed directly on the new tab page that
    ''' implements IMyTabPageWasSelected is told so; nested controls are not visited.
    ''' </summary>
    Private Sub tabctl_FunctionalityCollection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabctl_FunctionalityCollection.SelectedIndexChanged
        Dim Ctrl As Control

        For Each Ctrl In Me.tabctl_FunctionalityCollection.SelectedTab.Controls
            ' The interface list of the control's runtime type is checked, so a control is
            ' notified only when its own type implements IMyTabPageWasSelected.
            If Ctrl.GetType.GetInterfaces.Contains(GetType(IMyTabPageWasSelected)) Then

                CType(Ctrl, IMyTabPageWasSelected).MyTabPageWasSelected()

            End If
        Next

    End Sub

    ''' <summary>
    ''' Shared handler for all eight module and version combo boxes of channels 1 to 4. The channel
    ''' number is taken from the last character of the sender's name, so the combo box names must
    ''' keep ending in that digit. The module index selects the kind of control to build (0 none, 1
    ''' IO extension, 2 nothing built, 3 mains sync, 4 ADC), and for module 1 the version index
    ''' picks between the two IO extension variants.
    ''' </summary>
    Private Sub ChangeSPIUserControl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_SelectConnectedModule_SPI_CH2.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH3.SelectedIndexChanged, cbo_SelectConnectedModule_SPI_CH4.SelectedIndexChanged, _
                                                                                                         cbo_SelectConnectedModule_SPI_CH1.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH1.SelectedIndexChanged, _
                                                                                                         cbo_ModuleVersion_SPI_CH2.SelectedIndexChanged, cbo_ModuleVersion_SPI_CH3.SelectedIndexChanged, _
                                                                                                         cbo_ModuleVersion_SPI_CH4.SelectedIndexChanged
        Dim strTabPageName As String
        Dim iIndexOfTabPage As Integer

        Dim iSPI_CH As Integer
        Dim iModuleID As Integer
        Dim iModuleVersion As Integer
        Dim bOnlyModuleVersionChanged As Boolean
        '------------------------ EXIT EVENT ---------------------------
        If bIgnoreComboBoxChanges Then Exit Sub

        ' Example: a sender named cbo_ModuleVersion_SPI_CH3 yields the string "3", so iSPI_CH is 3
        ' and the sibling controls ending in CH3 are used below.
        iSPI_CH = Convert.ToInt32(mod_Functions_StringRight(CType(sender, ComboBox).Name, 1))
        ' The combo boxes have to sit directly on their tab page, because the page is found from
        ' the parent's name and the sibling controls are then looked up by key in that page's
        ' Controls.
        strTabPageName = CType(sender, ComboBox).Parent.Name
        iIndexOfTabPage = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey(strTabPageName)

        '-------------------------------------------------------
        iModuleID = CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPI_CH.ToString("0")), ComboBox).SelectedIndex
        iModuleVersion = CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_CH.ToString("0")), ComboBox).SelectedIndex
        bOnlyModuleVersionChanged = False

        ' Only the version combo box sets this flag. It stops Init_cbo_ModuleVersion_SPI_CHx from
        ' rebuilding the list the user has just picked from.
        If CType(sender, ComboBox).Name.Contains("cbo_ModuleVersion_SPI_CH") Then
            bOnlyModuleVersionChanged = True
        End If

        ' RemoveUserControlFromTabPage returns False when a control already on the page matches
        ' the selected module and version. In that case nothing is rebuilt and the status label is
        ' left as it is. Otherwise the label is reset to the "no connection status" text in coral
        ' until the new control reports back through evt_uc_SPI_TabPageModule_IDAndVersion.
        If RemoveUserControlFromTabPage(iIndexOfTabPage, iSPI_CH, iModuleID, iModuleVersion, bOnlyModuleVersionChanged) Then
            '-----------------------------------------------------------------------------------------------------------
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CH.ToString("0")), Label).Text = "No connection status readable - Please select and/or connect a module."
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CH.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        Else
            Exit Sub
        End If

        '-----------------------------------------------------------------------------------------------------------
        '------------------------------------------ GENERATION OF NEW USERCONTROL ----------------------------------
        Select Case iModuleID
            ' With no module selected, the removal pass is run once more and no new control is
            ' created.
            Case 0
                '-----------------------------------------------------------------------------------------------
                'Nothing else needs to be done 
                RemoveUserControlFromTabPage(iIndexOfTabPage, iSPI_CH, iModuleID, iModuleVersion, bOnlyModuleVersionChanged)
            Case 1
                '------------------------------------------ IO Extension -------------------------------------------------
                If Not bOnlyModuleVersionChanged Then Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CH, 2, bOnlyModuleVersionChanged)

                Select Case iModuleVersion
                    Case 0
                        ' The new control gets the module position from strctModulePosition and
                        ' the name of its tab page. That tab name is what the event handlers later
                        ' use to recover the channel number.
                        Dim uc_SPI_IO_Extension_Module_00_00_New As New uc_SPI_IO_Extension_Module_00_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)
                        '-------------------------------------------------------------------------------------------------------------
                        uc_SPI_IO_Extension_Module_00_00_New.Name = uc_SPI_IO_Extension_Module_00_00_New.Name.Replace("uc_", "UserControl_") & "_" & strTabPageName

                        ' The administration list is kept in step with the tab page:
                        ' RemoveUserControlFromTabPage removes and disposes the same instance from
                        ' both.
                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Extension_Module_00_00_New)

                        Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_IO_Extension_Module_00_00_New)

                        '****************************** ADDHANDLER uc_SPI_IO_Extension_Module_00_00 *********************************
                        AddHandler uc_SPI_IO_Extension_Module_00_00_New.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        ' Each AddHandler here has a matching RemoveHandler in
                        ' RemoveUserControlFromTabPage. Only this 00_00 variant is wired to the
                        ' interlock update event, and only its removal clears the interlocks.
                        AddHandler uc_SPI_IO_Extension_Module_00_00_New.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        AddHandler uc_SPI_IO_Extension_Module_00_00_New.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                        AddHandler uc_SPI_IO_Extension_Module_00_00_New.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                        ' The status read and the FSP086/FSP097 write run after the control is on
                        ' the page, because the data strings are built from the controls found on
                        ' the tab pages.
                        Call ReadFSP106_ExtSPI_Status()
                        Call SetFSP086_097()
                    Case 1
                        '-------------------------------------------------------------------------------------------------------------
                        Dim uc_SPI_IO_Extension_Module_00_01_New As New uc_SPI_IO_Extension_Module_00_01(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50, 3)

                        ' Any "uc_" in the control's name becomes "UserControl_", and the tab page
                        ' name is appended, so controls of the same type on different channels get
                        ' different names.
                        uc_SPI_IO_Extension_Module_00_01_New.Name = uc_SPI_IO_Extension_Module_00_01_New.Name.Replace("uc_", "UserControl_") & "_" & strTabPageName

                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_IO_Extension_Module_00_01_New)

                        Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_IO_Extension_Module_00_01_New)

                        '-----------------------------------------------------------------------------------------------
                        AddHandler uc_SPI_IO_Extension_Module_00_01_New.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        AddHandler uc_SPI_IO_Extension_Module_00_01_New.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        AddHandler uc_SPI_IO_Extension_Module_00_01_New.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                        Call ReadFSP106_ExtSPI_Status()
                        Call SetFSP086_097()
                End Select
            ' No control is built for this module, so the channel keeps the coral "no connection
            ' status" label set above.
            Case 2
                '------------------------------------------ OTP Sensor -------------------------------------------------
            Case 3
                '-----------------------------------------------------------------------------------------------
                Dim uc_SPI_MainsSync_Module_02_00_New As New uc_SPI_MainsSync_Module_02_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)

                uc_SPI_MainsSync_Module_02_00_New.Name = uc_SPI_MainsSync_Module_02_00_New.Name.Replace("uc_", "UserControl_") & "_" & strTabPageName

                uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_MainsSync_Module_02_00_New)

                Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_MainsSync_Module_02_00_New)

                '-----------------------------------------------------------------------------------------------
                AddHandler uc_SPI_MainsSync_Module_02_00_New.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                AddHandler uc_SPI_MainsSync_Module_02_00_New.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                Call ReadFSP106_ExtSPI_Status()
                Call SetFSP086_097()

                ' Only the mains sync and ADC modules also request the FSP101 water flow
                ' thresholds after being added.
                Call ReadModifyWriteFSP101_WaterFlow_Thresholds()

            Case 4
                '------------------------------------------ ADC Module -------------------------------------------------
                Dim uc_SPI_ADC_Module_03_00_New As New uc_SPI_ADC_Module_03_00(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, 10, 50)
                '-------------------------------------------------------------------------------------------------------------

                uc_SPI_ADC_Module_03_00_New.Name = uc_SPI_ADC_Module_03_00_New.Name.Replace("uc_", "UserControl_") & "_" & strTabPageName

                uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Add(uc_SPI_ADC_Module_03_00_New)

                Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Add(uc_SPI_ADC_Module_03_00_New)

                '-----------------------------------------------------------------------------------------------
                AddHandler uc_SPI_ADC_Module_03_00_New.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                AddHandler uc_SPI_ADC_Module_03_00_New.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion

                Call ReadFSP106_ExtSPI_Status()
                Call SetFSP086_097()

                Call ReadModifyWriteFSP101_WaterFlow_Thresholds()
        End Select

    End Sub

    ''' <summary>
    ''' Queues a read request for FSP101 at this form's module position. It is skipped while a file
    ''' is being loaded and when the form's name marks the module as not connected.
    ''' </summary>
    Private Sub ReadModifyWriteFSP101_WaterFlow_Thresholds()

        If Not (ProjectWideVariables.bCurrentlyLoadingFile) And Not Name.Contains("PCA defined module not connected!") Then mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", "")

    End Sub

    ''' <summary>
    ''' Walks the page's controls looking for a module control. If one no longer matches the
    ''' selected module ID and version, it unhooks, removes, disposes and unregisters it, then
    ''' rewrites FSP086/FSP097. Returns False only when a module control matching the selection is
    ''' found, which tells ChangeSPIUserControl there is nothing to rebuild; an empty page returns
    ''' True.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, ByVal iSPI_CHx As Integer, ByVal iModuleID As Integer, ByVal iModuleVersion As Integer, ByVal bOnlyModuleVersionChanged As Boolean) As Boolean
        RemoveUserControlFromTabPage = True

        ' The loop runs from the last index down, so removing control i does not shift the
        ' controls still to be visited. The loop also ends right after a removal, so at most one
        ' control is removed per call.
        For i = Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Count - 1 To 0 Step -1
            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_IO_Extension_Module_00_00 Then
                ' Example: with module 1 and version 0 selected, the 00_00 control is kept and the
                ' result is False; selecting version 1 or any other module makes this condition
                ' true and removes it.
                If iModuleID <> 1 Or iModuleVersion <> 0 Then
                    ' The version list shrinks to the single entry "00" and is disabled, unless
                    ' the change came from the version combo box itself.
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    '-------------------------------------------------------------------------------------------------------------
                    Dim uc_SPI_IO_Extension_Module_00_00_RemoveHandler As New uc_SPI_IO_Extension_Module_00_00

                    uc_SPI_IO_Extension_Module_00_00_RemoveHandler = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_IO_Extension_Module_00_00)

                    '****************************** REMOVEHANDLER uc_SPI_IO_Extension_Module_00_00 *******************************
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00_RemoveHandler.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00_RemoveHandler.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00_RemoveHandler.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click
                    RemoveHandler uc_SPI_IO_Extension_Module_00_00_RemoveHandler.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                    ' Interlock pins 1 and 2 of this channel are released by calling the interlock
                    ' handler with in-use False. Only channels 1 and 2 have interlock bits, so for
                    ' channels 3 and 4 the handler changes nothing.
                    For i1 = 1 To 2
                        Call evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Name, Nothing, New MyGenericEventArgs(False, i1, String.Empty, Nothing)))
                    Next
                    '-------------------------------------------------------------------------------------------------------------
                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    ' The control has to leave the administration list as well as the page before
                    ' it is disposed, so no disposed control stays referenced there.
                    Me.uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_IO_Extension_Module_00_00_RemoveHandler)
                    uc_SPI_IO_Extension_Module_00_00_RemoveHandler.Dispose()

                    ' FSP086/FSP097 are rewritten after the removal, so the removed module's bits
                    ' and output group drop out of the data strings.
                    Call SetFSP086_097()
                    ' Ends the scan after one removal and leaves the result True.
                    Exit For
                Else
                    ' A matching control is kept; the loop still goes on, so a mismatching control
                    ' further down the list can still be removed.
                    RemoveUserControlFromTabPage = False
                End If
            End If


            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_IO_Extension_Module_00_01 Then
                If iModuleID <> 1 Or iModuleVersion <> 1 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    '-------------------------------------------------------------------------------------------------------------
                    Dim uc_SPI_IO_Extension_Module_00_01_RemoveHandler As New uc_SPI_IO_Extension_Module_00_01

                    uc_SPI_IO_Extension_Module_00_01_RemoveHandler = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_IO_Extension_Module_00_01)

                    '****************************** REMOVEHANDLER uc_SPI_IO_Extension_Module_00_01 *******************************
                    RemoveHandler uc_SPI_IO_Extension_Module_00_01_RemoveHandler.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_IO_Extension_Module_00_01_RemoveHandler.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_IO_Extension_Module_00_01_RemoveHandler.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    Me.uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_IO_Extension_Module_00_01_RemoveHandler)
                    uc_SPI_IO_Extension_Module_00_01_RemoveHandler.Dispose()

                    Call SetFSP086_097()
                    Exit For
                Else
                    RemoveUserControlFromTabPage = False
                End If
            End If

            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_MainsSync_Module_02_00 Then
                If iModuleID <> 3 Or iModuleVersion <> 0 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    '-------------------------------------------------------------------------------------------------------------
                    Dim uc_SPI_MainsSync_Module_02_00_RemoveHandler As New uc_SPI_MainsSync_Module_02_00

                    uc_SPI_MainsSync_Module_02_00_RemoveHandler = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_MainsSync_Module_02_00)

                    RemoveHandler uc_SPI_MainsSync_Module_02_00_RemoveHandler.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_MainsSync_Module_02_00_RemoveHandler.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_MainsSync_Module_02_00_RemoveHandler.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    Me.uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_MainsSync_Module_02_00_RemoveHandler)
                    uc_SPI_MainsSync_Module_02_00_RemoveHandler.Dispose()

                    Call SetFSP086_097()
                    Exit For
                Else
                    RemoveUserControlFromTabPage = False
                End If
            End If

            If TypeOf Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i) Is uc_SPI_ADC_Module_03_00 Then
                If iModuleID <> 4 Or iModuleVersion <> 0 Then
                    Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                    '-------------------------------------------------------------------------------------------------------------
                    Dim uc_SPI_ADC_Module_03_00_RemoveHandler As New uc_SPI_ADC_Module_03_00

                    uc_SPI_ADC_Module_03_00_RemoveHandler = TryCast(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i), uc_SPI_ADC_Module_03_00)

                    RemoveHandler uc_SPI_ADC_Module_03_00_RemoveHandler.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                    RemoveHandler uc_SPI_ADC_Module_03_00_RemoveHandler.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                    RemoveHandler uc_SPI_ADC_Module_03_00_RemoveHandler.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                    Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.Remove(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls(i))
                    Me.uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(uc_SPI_ADC_Module_03_00_RemoveHandler)
                    uc_SPI_ADC_Module_03_00_RemoveHandler.Dispose()

                    Call SetFSP086_097()
                    Exit For
                Else
                    RemoveUserControlFromTabPage = False
                End If
            End If

        Next

    End Function

    ''' <summary>
    ''' Refills a channel's version combo box with iNbrOfVersions two-digit entries and selects the
    ''' first. Example: 2 gives "00" and "01" and leaves the box enabled; 1 gives only "00" and
    ''' disables it. Nothing happens when only the version changed, so the user's selection stays.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, ByVal iSPI_Chx As Integer, ByVal iNbrOfVersions As Integer, ByVal bOnlyModuleVersionChanged As Boolean)
        If Not bOnlyModuleVersionChanged Then
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Clear()

            For i = 0 To iNbrOfVersions - 1
                CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Add(i.ToString("00"))
            Next

            ' Setting SelectedIndex raises SelectedIndexChanged; the flag makes
            ' ChangeSPIUserControl return at once instead of rebuilding controls halfway through
            ' this update.
            bIgnoreComboBoxChanges = True
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
            bIgnoreComboBoxChanges = False

            ' A single version leaves nothing to choose, so the box is disabled.
            If iNbrOfVersions = 1 Then
                CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = True
            End If

            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        End If
    End Sub

    ''' <summary>
    ''' Queues write commands for FSP086 and FSP097 with payloads rebuilt from the current controls.
    ''' Unlike the reads, this also runs while a file is being loaded; it is skipped only when the
    ''' form's name marks the module as not connected.
    ''' </summary>
    Private Sub SetFSP086_097()
        If Not Name.Contains("PCA defined module not connected!") Then
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString)
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString)
        End If
    End Sub

    ''' <summary>
    ''' Queues a read of the FSP106 SPI extension status for this module, unless the form is marked
    ''' not connected or a file is being loaded.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        If Not Name.Contains("PCA defined module not connected!") Then
            If Not (ProjectWideVariables.bCurrentlyLoadingFile) Then mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")
        End If
    End Sub


    ''' <summary>
    ''' Sets or clears the interlock bit for one pin of channel 1 or 2 in the form's interlock list.
    ''' The channel comes from the last character of the tab name, and the pin number (1 or 2) from
    ''' the integer argument. The bit index is 36 + (channel − 1) × 2 + (pin − 1), so channel 1 uses
    ''' bits 36 and 37 and channel 2 uses bits 38 and 39; for example, channel 2, pin 2 gives 36 + 2
    ''' + 1 = 39.
    ''' </summary>
    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim sTabName As String
        Dim iSPI_CHx As Integer
        Dim bIsInUse As Boolean
        Dim iNbrOfInterlocksPerSPI_CHxPin As Integer
        Dim iInterlockBitNbr As Integer
        '---------------------------------------
        sTabName = e.sTabName
        iSPI_CHx = Convert.ToInt32(mod_Functions_StringRight(sTabName, 1))
        bIsInUse = e.clsOptMyGenericEventArg.bBooleanArg
        iNbrOfInterlocksPerSPI_CHxPin = e.clsOptMyGenericEventArg.iIntegerArg
        '------------------------------------------------------------------------------------------
        iInterlockBitNbr = 36 + (iSPI_CHx - 1) * 2 + (iNbrOfInterlocksPerSPI_CHxPin - 1)

        '------ Remove or add interlock from special function list if necessary -----------------
        If iSPI_CHx = 1 Or iSPI_CHx = 2 Then

            ' The interlock control works on one bit at a time: first choose the bit, then load
            ' its current data, change it, and write it back with CopyInterlockIntoInterlockList.
            With Me.InterlocklistControl
                .piInterlockBitIndex = iInterlockBitNbr
                ' The existing entry for the bit is loaded before any field is changed, so the
                ' fields not set below keep their stored values.
                .ReadInterlockDataFromInterlockList(-1)
                .pbInterlockBitIsInUse = bIsInUse
                If bIsInUse Then
                    .piInterlockType = ACU_Controls.clsInterlockControlAdvanced.enumInterlockType.SPIModuleInterlock
                Else
                    .piInterlockType = ACU_Controls.clsInterlockControlAdvanced.enumInterlockType.NoInterlock
                    ' A released bit also has its capture, filter and conditional-enable options
                    ' cleared, so no stale option stays on a bit that is no longer an interlock.
                    .pbCapturePendingInterlock = False
                    .pbCaptureMemorizedInterlock = False
                    .pbInterlockDigitalFilterIsEnabled = False
                    .pbInterlockConditionallyEnabled = False
                End If
                ' The special function lists are updated from the new in-use state before the
                ' entry is copied back and the list is redrawn.
                .AddOrRemoveFromSpecialFunctionLists()
                '----------------------------------------------------------------------------------------------------------------------
                .CopyInterlockIntoInterlockList()
                .DrawInterlockListNew()
                '----------------------------------------------------------------------------------------------------------------------
                .RefreshInterlockBitDataInAssociatedUserBoxes(iInterlockBitNbr)
            End With

        End If

    End Sub

    ''' <summary>
    ''' Shows a module control's ID and version comparison result on its channel's status label. The
    ''' label text comes from the string argument; the colour comes from the integer argument: 0
    ''' green, 1 yellow, 2 or any other value coral.
    ''' </summary>
    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim SPI_CHx As Integer
        Dim iIndexOfTabPage As Integer

        SPI_CHx = Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))
        ' The tab page is looked up by the fixed key tabpg_SPIHubCH plus the channel digit, so the
        ' tab pages must be named this way.
        iIndexOfTabPage = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & SPI_CHx.ToString)

        CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & SPI_CHx.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg
        If e.clsOptMyGenericEventArg.iIntegerArg = 0 Then
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & SPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 1 Then
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & SPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
        ElseIf e.clsOptMyGenericEventArg.iIntegerArg = 2 Then
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & SPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        Else
            CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & SPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        End If
    End Sub

    ''' <summary>
    ''' Forwards a module control's read or write request to the USB send buffer at this form's
    ''' module position. For writes, the payload is built here. A read leaves strSendString empty.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim strSendString As String = String.Empty
        Dim SPI_CHx As Integer
        SPI_CHx = Convert.ToInt32(mod_Functions_StringRight(e.sTabName, 1))

        With e.clsUSICommunication
            If .sRDWR = "WR" Then
                ' Characters 3 to 5 of the FSP name hold its number. For example,
                ' "FSP097_ExtSPI_IO_Outputs" gives "097", which is 97.
                Select Case Convert.ToInt64(.sFSPNr.Substring(3, 3))
                    Case 86
                        strSendString = GenFSP086DataString
                    Case 97
                        strSendString = GenFSP097DataString
                        If .sOptFSPData <> String.Empty Then
                            ' The FSP097 payload is four 4-character groups with channel 4 first:
                            ' characters 0–3 are channel 4, 4–7 channel 3, 8–11 channel 2 and
                            ' 12–15 channel 1. Only the sender's group is replaced, so the other
                            ' channels keep their current outputs. The string stays 16 characters
                            ' long only if sOptFSPData is 4 characters.
                            Select Case SPI_CHx
                                Case 1
                                    strSendString = strSendString.Substring(0, 12) & .sOptFSPData
                                Case 2
                                    ' For channel 2, characters 0–7 are kept, the new group
                                    ' follows, and characters 12–15 (channel 1) are appended.
                                    strSendString = strSendString.Substring(0, 8) & .sOptFSPData & strSendString.Substring(12, 4)
                                Case 3
                                    strSendString = strSendString.Substring(0, 4) & .sOptFSPData & strSendString.Substring(8, 8)
                                Case 4
                                    strSendString = .sOptFSPData & strSendString.Substring(4, 12)
                            End Select
                        End If
                    ' Any other FSP number is sent with the control's own data unchanged.
                    Case Else
                        strSendString = .sOptFSPData
                End Select
            End If
        End With

        Call mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, strSendString)
    End Sub

    ''' <summary>
    ''' ORs the FSP086 contributions of every IO extension 00_00 and ADC control on the four channel
    ''' tabs into one value. Other module types add nothing, and with no such controls the value is
    ''' 0. The result is turned into a hex string by mod_Convert_LongToHexString with 6 as its
    ''' second argument.
    ''' </summary>
    Private Function GenFSP086DataString() As String
        Dim iFSP086 As ULong
        Dim iIndexOfTabPage As Integer
        iFSP086 = 0

        ' All four tabs are read every time, so the result covers every channel and not just the
        ' one that changed.
        For i = 1 To 4
            iIndexOfTabPage = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)
            ' OfType already limits the loop to this control type.
            For Each _uc_SPI_IO_Extension_Module_00_00 As uc_SPI_IO_Extension_Module_00_00 In Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)
                If TypeOf _uc_SPI_IO_Extension_Module_00_00 Is uc_SPI_IO_Extension_Module_00_00 Then iFSP086 = iFSP086 Or _uc_SPI_IO_Extension_Module_00_00.flGenerateFSP086Content
            Next

            For Each _uc_SPI_ADC_Module_03_00 As uc_SPI_ADC_Module_03_00 In Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_ADC_Module_03_00)
                If TypeOf _uc_SPI_ADC_Module_03_00 Is uc_SPI_ADC_Module_03_00 Then iFSP086 = iFSP086 Or _uc_SPI_ADC_Module_03_00.flGenerateFSP86Content
            Next
        Next

        ' Bits set by more than one control simply merge, because each contribution is combined
        ' with Or.
        Return mod_Convert.mod_Convert_LongToHexString(iFSP086, 6)
    End Function

    ''' <summary>
    ''' Builds the 16-character FSP097 payload that the write handler splices per channel. A channel
    ''' without an IO extension 00_00 control keeps the default group "1111".
    ''' </summary>
    Private Function GenFSP097DataString() As String
        ' Index 0 holds channel 1 and index 3 holds channel 4.
        Dim strFSP097Data() As String = New String() {"1111", "1111", "1111", "1111"}
        Dim iIndexOfTabPage As Integer

        For i = 1 To 4
            iIndexOfTabPage = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)
            For Each uc_SPI_IO_Extension_Module_00_00 As uc_SPI_IO_Extension_Module_00_00 In Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)
                If TypeOf uc_SPI_IO_Extension_Module_00_00 Is uc_SPI_IO_Extension_Module_00_00 Then strFSP097Data(i - 1) = uc_SPI_IO_Extension_Module_00_00.fsGenerateFSP097Content
            Next
        Next
        ' The groups are joined in reverse, channel 4 first, which matches the substring positions
        ' used in evt_uc_SPI_xxx_WriteIntoUSBSendBuffer.
        Return strFSP097Data(3) & strFSP097Data(2) & strFSP097Data(1) & strFSP097Data(0)
    End Function



End Class
End Namespace
