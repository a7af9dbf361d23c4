' Manages the module controls on the four SPI hub channel tab pages and turns their state into the
' FSP086 and FSP097 payloads sent to the device. Module controls raise events that pass through
' this code. Write requests are completed with freshly generated payloads and queued with the
' form's USI and module numbers. ID/version comparison results recolor a status label for each
' channel, and interlock changes update bits in the shared interlock list. When a channel's module
' changes, the old control is unhooked, removed and disposed, and the regenerated configuration is
' sent again.
Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "   Private Methods"
    ''' <summary>
    ''' Scans the page's controls from the end for a known module control whose ID/version differs
    ''' from the request: 00_00 is ID 1 version 0, 00_01 is ID 1 version 1, MainsSync 02_00 is ID 3
    ''' version 0 and ADC 03_00 is ID 4 version 0. The first differing control is removed and the
    ''' loop stops. The result is False if a control matching the request was met before that, and
    ''' True otherwise, including on an empty page. Example: the page holds ADC 03_00 and the
    ''' request is ID 4 version 0, so the result is False.
    ''' </summary>
    Private Function RemoveUserControlFromTabPage(ByVal iIndexOfTabPage As Integer, ByVal iSPI_CHx As Integer, ByVal iModuleID As Integer, ByVal iModuleVersion As Integer, ByVal bOnlyModuleVersionChanged As Boolean) As Boolean
        Dim bSameModuleMultipleTimesAddedIsNOTAllowed As Boolean = True

        With tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage)
            For k As Integer = (.Controls.Count - 1) To 0 Step -1
                If TypeOf (.Controls(k)) Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' Either the ID or the version differing counts as a different module.
                    ' Example: a request for ID 1 version 1 removes a 00_00 control.
                    If iModuleID <> 1 Or iModuleVersion <> 0 Then
                        ' Resets the channel's version combo to the single entry "00", unless only
                        ' the version changed.
                        Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                        Dim ucRemoveSPI_IO_Extension_Module As New uc_SPI_IO_Extension_Module_00_00
                        ucRemoveSPI_IO_Extension_Module = TryCast(.Controls(k), uc_SPI_IO_Extension_Module_00_00)

                        ' Detaches the form's handlers before removal, so the disposed control can
                        ' no longer call into the form.
                        RemoveHandler ucRemoveSPI_IO_Extension_Module.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        RemoveHandler ucRemoveSPI_IO_Extension_Module.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        RemoveHandler ucRemoveSPI_IO_Extension_Module.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                        RemoveHandler ucRemoveSPI_IO_Extension_Module.evt_uc_SPI_IO_Extension_UpdateInterlockSettings, AddressOf evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist

                        ' Only 00_00 modules clear both interlock systems (1 and 2) of this
                        ' channel. The tab page name is passed so the handler can take the channel
                        ' from its last character.
                        For m As Integer = 1 To 2
                            Call evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(Me, New uc_SPI_ModuleEventArgs(.Name, Nothing, New MyGenericEventArgs(False, m, String.Empty, Drawing.Color.Empty)))
                        Next

                        ' The control is dropped both from the page and from the hub's
                        ' administration list, which keeps the two in step.
                        .Controls.Remove(.Controls(k))
                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(ucRemoveSPI_IO_Extension_Module)

                        ucRemoveSPI_IO_Extension_Module.Dispose()

                        ' Sends the configuration again so the device sees the channel without the
                        ' removed module.
                        Call SetFSP086_097()

                        ' Leaving the loop here is required: the control at k is gone, so the type
                        ' checks below would read a shifted or out-of-range index.
                        Exit For
                    Else
                        ' The requested module is already present, so the flag reports it and
                        ' scanning continues.
                        bSameModuleMultipleTimesAddedIsNOTAllowed = False
                    End If
                End If


                ' Same removal steps for 00_01 modules, but without clearing interlocks or
                ' unhooking the interlock event.
                If TypeOf (.Controls(k)) Is uc_SPI_IO_Extension_Module_00_01 Then
                    If iModuleID <> 1 Or iModuleVersion <> 1 Then
                        Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                        Dim ucRemoveSPI_IO_Extension_Module As New uc_SPI_IO_Extension_Module_00_01
                        ucRemoveSPI_IO_Extension_Module = TryCast(.Controls(k), uc_SPI_IO_Extension_Module_00_01)

                        RemoveHandler ucRemoveSPI_IO_Extension_Module.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        RemoveHandler ucRemoveSPI_IO_Extension_Module.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        RemoveHandler ucRemoveSPI_IO_Extension_Module.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                        .Controls.Remove(.Controls(k))
                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(ucRemoveSPI_IO_Extension_Module)

                        ucRemoveSPI_IO_Extension_Module.Dispose()

                        Call SetFSP086_097()

                        Exit For
                    Else
                        bSameModuleMultipleTimesAddedIsNOTAllowed = False
                    End If
                End If


                ' MainsSync 02_00 follows the same removal pattern, matched against ID 3 version
                ' 0.
                If TypeOf (.Controls(k)) Is uc_SPI_MainsSync_Module_02_00 Then
                    If iModuleID <> 3 Or iModuleVersion <> 0 Then
                        Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                        Dim ucRemoveMainsSync_Module As New uc_SPI_MainsSync_Module_02_00
                        ucRemoveMainsSync_Module = TryCast(.Controls(k), uc_SPI_MainsSync_Module_02_00)

                        RemoveHandler ucRemoveMainsSync_Module.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        RemoveHandler ucRemoveMainsSync_Module.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        RemoveHandler ucRemoveMainsSync_Module.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                        .Controls.Remove(.Controls(k))
                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(ucRemoveMainsSync_Module)

                        ucRemoveMainsSync_Module.Dispose()

                        Call SetFSP086_097()

                        Exit For
                    Else
                        bSameModuleMultipleTimesAddedIsNOTAllowed = False
                    End If
                End If


                ' ADC 03_00 follows the same removal pattern, matched against ID 4 version 0.
                If TypeOf (.Controls(k)) Is uc_SPI_ADC_Module_03_00 Then
                    If iModuleID <> 4 Or iModuleVersion <> 0 Then
                        Call Init_cbo_ModuleVersion_SPI_CHx(iIndexOfTabPage, iSPI_CHx, 1, bOnlyModuleVersionChanged)

                        Dim ucRemoveADCSync_Module As New uc_SPI_ADC_Module_03_00
                        ucRemoveADCSync_Module = TryCast(.Controls(k), uc_SPI_ADC_Module_03_00)

                        RemoveHandler ucRemoveADCSync_Module.evt_uc_WritesIntoUSBSendBuffer, AddressOf evt_uc_SPI_xxx_WriteIntoUSBSendBuffer
                        RemoveHandler ucRemoveADCSync_Module.evt_uc_SendsResultOfModuleID_VersionComparison, AddressOf evt_uc_SPI_TabPageModule_IDAndVersion
                        RemoveHandler ucRemoveADCSync_Module.evt_uc_WriteWaterMeassurementSettings, AddressOf btn_WriteWaterflowConfigurationIntoModuleRAM_Click

                        .Controls.Remove(.Controls(k))
                        uc_SPI_IO_Hub_AdministrationListAboutConnectedModules.Remove(ucRemoveADCSync_Module)

                        ucRemoveADCSync_Module.Dispose()

                        Call SetFSP086_097()

                        Exit For
                    Else
                        bSameModuleMultipleTimesAddedIsNOTAllowed = False
                    End If
                End If
            Next
        End With

        Return bSameModuleMultipleTimesAddedIsNOTAllowed
    End Function

    ''' <summary>
    ''' Rebuilds the combo named "cbo_ModuleVersion_SPI_CH" plus the channel with two-digit version
    ''' entries. Example: 3 gives "00", "01", "02" and stays enabled; 1 gives only "00" and disables
    ''' it. Nothing happens when bOnlyModuleVersionChanged is True, so the user's pick survives.
    ''' </summary>
    Private Sub Init_cbo_ModuleVersion_SPI_CHx(ByVal iIndexOfTabPage As Integer, ByVal iSPI_Chx As Integer, ByVal iNbrOfVersions As Integer, ByVal bOnlyModuleVersionChanged As Boolean)
        If (bOnlyModuleVersionChanged = False) Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Clear()

            For k As Integer = 0 To (iNbrOfVersions - 1)
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Items.Add(k.ToString("00"))
            Next

            ' The flag is raised only around the programmatic selection, so code reading it can
            ' tell this change from a user choice.
            bIgnoreComboBoxChanges = True
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).SelectedIndex = 0
            bIgnoreComboBoxChanges = False

            If (iNbrOfVersions = 1) Then
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = False
            Else
                DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" & iSPI_Chx.ToString), ComboBox).Enabled = True
            End If

            ' Marks the combo as unchanged after the rebuild.
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("cbo_ModuleVersion_SPI_CH" + iSPI_Chx.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        End If
    End Sub

    ''' <summary>
    ''' Queues writes of both the SPI extension configuration and the extension outputs. Skipped
    ''' while the form name marks the module as not connected.
    ''' </summary>
    Private Sub SetFSP086_097()
        If Not (Me.Name.Contains("PCA defined module not connected!")) Then
            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
            Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())
        End If
    End Sub

    ''' <summary>
    ''' Queues a status read with an empty payload. It is also skipped while a file is being loaded.
    ''' </summary>
    Private Sub ReadFSP106_ExtSPI_Status()
        If Not (Me.Name.Contains("PCA defined module not connected!")) Then
            If Not (ProjectWideVariables.bCurrentlyLoadingFile) Then
                Call mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP106_ExtSPI_Status", "")
            End If
        End If
    End Sub

    Private Sub evt_uc_SPI_IO_Extension_AddOrRemoveInterlocksToOrFromInterlocklist(sender As Object, e As uc_SPI_ModuleEventArgs)
        '*************************************************************************************************************************************************************
        'Description: This routine reads the data from the control and adds or removes the Interlocks into or from the Interlocklist. This all is handled by InterlocklistControl
        '             
        'Parameters : Boolean Remove or add
        '             Interlock System No  range 1-2 translated into nRXS 1-2
        '             Reset type
        '             Terminal No
        '		
        'Returns    : nothing
        '*************************************************************************************************************************************************************
        Dim sTabName As String = e.sTabName
        ' The channel comes from the last character of the tab name, so names must end in the
        ' channel digit.
        Dim iSPI_CHx As Int32 = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(sTabName, 1))
        Dim bAddInterlock As Boolean = e.clsOptMyGenericEventArg.bBooleanArg
        Dim iInterlockSystemNr As Int32 = e.clsOptMyGenericEventArg.iIntegerArg  'spezieller Grund um 1 und 2 nicht zu kennen und nicht anzuzeigen. Für den User existiert NUR nr1 oder 2
        Dim iInterlockBitIndex As Int32

        ' Each channel owns two consecutive bits from 36 upward. Example: channel 2, system 2
        ' gives 36 + 2 + 1 = 39; channel 1, system 1 gives 36.
        iInterlockBitIndex = 36 + (iSPI_CHx - 1) * 2 + (iInterlockSystemNr - 1)

        ' Only channels 1 and 2 have interlock bits (36 to 39); other channels change nothing.
        If ((iSPI_CHx = 1) Or (iSPI_CHx = 2)) Then
            InterlocklistControl.piInterlockBitIndex = iInterlockBitIndex
            ' Loads the bit's current entry into the control's fields first, so fields not set
            ' below keep their values when copied back.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            InterlocklistControl.pbInterlockBitIsInUse = bAddInterlock

            ' Adding sets type 4. Removing resets the type to 0 and clears the capture, filter and
            ' conditional flags, so no stale settings remain on the freed bit.
            If (bAddInterlock = True) Then
                InterlocklistControl.piInterlockType = 4
            Else
                InterlocklistControl.piInterlockType = 0
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False

                InterlocklistControl.pbInterlockDigitalFilterIsEnabled = False
                InterlocklistControl.pbInterlockConditionallyEnabled = False
            End If

            ' Order matters: special lists are updated, the entry is written back, and then the
            ' list and the user boxes showing this bit are redrawn from it.
            InterlocklistControl.AddOrRemoveFromSpecialFunctionLists()
            InterlocklistControl.CopyInterlockIntoInterlockList()
            InterlocklistControl.DrawInterlockListNew()
            InterlocklistControl.RefreshInterlockBitDataInAssociatedUserBoxes(iInterlockBitIndex)
        End If
    End Sub

    Private Sub evt_uc_SPI_TabPageModule_IDAndVersion(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        '*************************************************************************************************************************************************************
        'Description:	Sets the SPI Tab Page label
        '
        'Parameters:	sTabName, bModuleIDMatch, bModuleVersionMatch
        '
        'Returns: 		nothing
        '*************************************************************************************************************************************************************
        Dim iSPI_CHx As Integer = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(e.sTabName, 1))
        ' The page key is built from the channel number. IndexOfKey gives -1 if no such page
        ' exists.
        Dim iIndexOfTabPage As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPI_CHx.ToString)

        DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" & iSPI_CHx.ToString("0")), Label).Text = e.clsOptMyGenericEventArg.sStringArg

        ' Result code 0 shows green and 1 shows yellow; 2 or any other value shows coral.
        If (e.clsOptMyGenericEventArg.iIntegerArg = 0) Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
        ElseIf (e.clsOptMyGenericEventArg.iIntegerArg = 1) Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow
        ElseIf (e.clsOptMyGenericEventArg.iIntegerArg = 2) Then
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        Else
            DirectCast(tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls("lbl_ConnectionStatus_SPI_CH" + iSPI_CHx.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
        End If
    End Sub

    ''' <summary>
    ''' Completes a module's send request and queues it with this form's USI and module numbers.
    ''' Read requests go out with an empty data string.
    ''' </summary>
    Private Sub evt_uc_SPI_xxx_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
        Dim sDataString As String = String.Empty
        Dim iSPI_CHx As Integer

        iSPI_CHx = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(e.sTabName, 1))

        If (e.clsUSICommunication.sRDWR = "WR") Then
            ' Characters 3 to 5 of the FSP name give its number. Example:
            ' "FSP097_ExtSPI_IO_Outputs" gives "097", which is 97.
            Select Case Convert.ToInt64(e.clsUSICommunication.sFSPNr.Substring(3, 3))
                ' FSP086 is always rebuilt from all channels; any data the module supplied is
                ' ignored.
                Case 86
                    sDataString = GenFSP086DataString()

                Case 97
                    sDataString = GenFSP097DataString()

                    ' The FSP097 string is 16 characters, four per channel, with channel 4 first.
                    ' The module's data replaces only its own slot: channel 1 is characters 12-15,
                    ' channel 2 is 8-11, channel 3 is 4-7 and channel 4 is 0-3. Other channel
                    ' numbers keep the regenerated string.
                    If (e.clsUSICommunication.sOptFSPData <> String.Empty) Then
                        Select Case iSPI_CHx
                            Case 1
                                sDataString = sDataString.Substring(0, 12) & e.clsUSICommunication.sOptFSPData
                            Case 2
                                sDataString = sDataString.Substring(0, 8) & e.clsUSICommunication.sOptFSPData & sDataString.Substring(12, 4)
                            Case 3
                                sDataString = sDataString.Substring(0, 4) & e.clsUSICommunication.sOptFSPData & sDataString.Substring(8, 8)
                            Case 4
                                sDataString = e.clsUSICommunication.sOptFSPData & sDataString.Substring(4, 12)
                        End Select
                    End If


                ' Any other FSP number is sent with the module's data unchanged.
                Case Else
                    sDataString = e.clsUSICommunication.sOptFSPData
            End Select
        End If

        Call mod_Events.mod_Events_WriteIntoUSBSendBuffer(e.clsUSICommunication.sRDWR, strctModulePosition.iUSINr, strctModulePosition.iModuleNr, e.clsUSICommunication.sFSPNr, sDataString)
    End Sub
#End Region

#Region "   Generate FSPxxx Data Strings"
    ''' <summary>
    ''' ORs the contributions of every 00_00 and ADC 03_00 control on the four channel pages; other
    ''' module types add nothing, and no modules gives 0. The sum goes through Convert.ToInt64,
    ''' which throws OverflowException above Int64.MaxValue, and is then formatted with a length
    ''' argument of 6.
    ''' </summary>
    Private Function GenFSP086DataString() As String
        Dim lngFSP086 As ULong = 0 'UInt64
        Dim iIndexOfTabPage As Integer

        For i As Integer = 1 To 4
            iIndexOfTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)

            For Each ucSPI_IO_Extension_Module_00_00 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If (TypeOf (ucSPI_IO_Extension_Module_00_00) Is uc_SPI_IO_Extension_Module_00_00) Then
                    lngFSP086 = lngFSP086 Or Convert.ToUInt64(ucSPI_IO_Extension_Module_00_00.flGenerateFSP086Content())
                End If
            Next

            For Each ucSPI_ADC_Module_03_00 As uc_SPI_ADC_Module_03_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_ADC_Module_03_00)()
                If (TypeOf (ucSPI_ADC_Module_03_00) Is uc_SPI_ADC_Module_03_00) Then
                    lngFSP086 = lngFSP086 Or Convert.ToUInt64(ucSPI_ADC_Module_03_00.flGenerateFSP86Content())
                End If
            Next
        Next

        GenFSP086DataString = mod_Convert.mod_Convert_LongToHexString(Convert.ToInt64(lngFSP086), 6)
    End Function

    Private Function GenFSP097DataString() As String
        ' Each channel slot defaults to "1111" when no 00_00 module sits on its page.
        Dim sFSP097(3) As String
        For i As Integer = 0 To 3
            sFSP097(i) = "1111"
        Next

        Dim iIndexOfTabPage As Integer

        For i As Integer = 1 To 4
            iIndexOfTabPage = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)
            ' A page holding a 00_00 module replaces its slot with that module's content; with
            ' several such modules, the last one wins.
            For Each ucSPI_IO_Extension_Module_01_00 As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages(iIndexOfTabPage).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If (TypeOf (ucSPI_IO_Extension_Module_01_00) Is uc_SPI_IO_Extension_Module_00_00) Then
                    sFSP097(i - 1) = ucSPI_IO_Extension_Module_01_00.fsGenerateFSP097Content()
                End If
            Next
        Next

        ' Slots are joined channel 4 first. Example: only channel 1 has a module, returning S,
        ' which gives "111111111111" followed by S. This is the layout the slot splicing in the
        ' send handler relies on.
        GenFSP097DataString = sFSP097(3) & sFSP097(2) & sFSP097(1) & sFSP097(0)
    End Function
#End Region

End Class
End Namespace
