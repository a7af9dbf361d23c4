Imports Power_Config_Advanced.mod_Variables
Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'kind of gamble/evil, declare any visual components here you access in an iterative statement
    'like the timerxxms_tick event
    'this way you know, that they're always there and you can skip unneccessary checks

    'holds the module number and the USI Adapter board number
    'if the module was plugged into the USI board

    ''' <summary>
    ''' Each tick polls only while the USB device is open, no flash programming is running and
    ''' parameters are not being written into the send buffer.
    ''' </summary>
    Private Sub Timerxxxms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer500ms.Tick

        ' 07.07.2005:
        ' im Abstand von loop msec die Module abfragen
        ' da das ganze wiederum Kriterien hat, prfen, wann was gemacht wird.

        ' 07.07.2005: erste Abfrage, ob das Fenster, das die Nachricht auslst, aktiv ist.
        ' wenn nicht, muss auch nichts gemacht werden.
        If GetActiveWindow = Me.Handle And Not bFormClickedForTheFirstTime Then
            ' Set before the write, so later ticks do not repeat it even while the write is still
            ' in progress.
            bFormClickedForTheFirstTime = True
            WriteFSP070_Configure_ICJX_Chip()
        End If

        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And _
            Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' 07.07.2005: if's eingebaut, sodass nahezu alles in einer struktur steht und
            ' die abfragen dementsprechend krzer werden.

            ' 20.03.2006: if... loop beinhaltet jetzt full speed
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' Throttle: the counter must reach the send buffer fill percentage before one poll
                ' runs. At 0% every tick polls; at 40% forty ticks are skipped between polls.
                iSkipTimerExecutionCounter = 0

                'in case the window is not hidden and the user did something
                ' 15.09.2008: using the module info structure
                'controls if currently a controller is active
                If Not Me.WindowState = FormWindowState.Minimized And GetActiveWindow = Me.Handle And _
                    CType(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And _
                    &H10000, Boolean) Then

                    'prfen ob ein Wert zum Senden in der Send Queue steht, 
                    'wenn NEIN --> querys eintragen, wenn JA --> continue

                    '09.02.2009
                    'check, welches form aktiv ist und nur die daten abfragen, die des forms daten sind!
                    Select Case Me.tabctl_ADIOMII.SelectedTab.Name
                        ' Tabs are matched by Name, so each tab page needs a distinct Name or the
                        ' first matching case wins.
                        Case Me.TabEnvironment_data.Name
                            'nur wenn live checkbox gewhlt ist come in here

                            ' 18.03.2009
                            ' wenn ich wfp002 oder wfp003 reset ,dann kann ich den LED bitstatus nicht abfragen;
                            'besser fr m2m :-(
                            If chk_EnvironmentLiveView.Checked Then

                                ' These reads are queued in this order on every poll while live
                                ' view is checked, so they stack up in the buffer as often as the
                                ' throttle allows.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_ADCFAVResult", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_AnalogInputValuesOverX4", "")
                            End If

                        ' Calibration queues no reads; its values are not polled.
                        Case Me.TabCalibrate.Name

                        Case Me.TabInterlock_Configuration.Name
                            ' Live view state comes from the interlock list control, not a
                            ' checkbox on this form.
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Generic_ADCs_ComparatorThresholds", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_GenericADC_Data", "")
                            End If

                        ' Interlock states are read here as well, alongside the controller values.
                        Case Me.TabController_Configuration.Name
                            If Me.chk_ControllerLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller1_Values", "")
                            End If

                        ' No reads are queued here; only the read button visibility follows the
                        ' project-wide flag.
                        Case Me.TabFunctiongenerator.Name
                            UserControl_intFunctionGenerator.pbtn_ReadFGConfig_Visible = ProjectWideVariables.bReadButtonVisible

                        ' Any other tab queues nothing.
                        Case Else

                    End Select

                End If

            Else
                ' Only counts while the link is free; blocked ticks leave the counter unchanged.
                iSkipTimerExecutionCounter += 1
            End If

        End If


    End Sub

End Class
End Namespace
