#Region " File Information "
' ReSharper disable CommentTypo
' ReSharper disable StringLiteralTypo
'
' Language / IDE   : Microsoft Visual Basic 2010 Professional (9.0.30729.1 SP1) Windows Forms Application
' Source File Name : uc_SPI_ADC_Module_03_00.vb
' Date of Creation : 21.01.2014
'
' Description      : This UserControl monitors and controls the CPLD Software version 03.00.
'
#End Region


Imports System.ComponentModel
Imports System.Diagnostics.CodeAnalysis
Imports Microsoft.VisualBasic.CompilerServices
Imports ACU_Controls
Imports ShowMessage


Namespace Power_Config_Advanced
Partial Public Class uc_SPI_ADC_Module_03_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

    ''' <summary>
    ''' Handler shape for the version-comparison event: sender plus a uc_SPI_ModuleEventArgs. The
    ''' tick handler below raises an event of this shape to pass a warning to its subscriber when no
    ''' device connection is open.
    ''' </summary>
    Friend Delegate Sub evt_uc_SendsResultOfModuleID_VersionComparisonEventHandler(sender As Object, e As uc_SPI_ModuleEventArgs)
    ''' <summary>
    ''' Handler shape for the write-water-measurement-settings notification; it carries plain
    ''' EventArgs, so no data travels with it.
    ''' </summary>
    Friend Delegate Sub evt_uc_WriteWaterMeassurementSettingsEventHandler(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Handler shape for evt_uc_WritesIntoUSBSendBuffer. Every RD or WR request that this control
    ''' makes goes out through that event as a USICommunication inside a uc_SPI_ModuleEventArgs. The
    ''' control never talks to the device itself.
    ''' </summary>
    Friend Delegate Sub evt_uc_WritesIntoUSBSendBufferEventHandler(sender As Object, e As uc_SPI_ModuleEventArgs)



    ''' <summary>
    ''' Drives two jobs on one timer: periodic live-view reads, and a tick-by-tick state machine
    ''' that programs user offset and gain into the module EEPROM. Each tick queues at most one
    ''' state's requests and then returns. Responses come back only through the sFSP..._Data fields,
    ''' so a state that waits for data clears its field first and re-checks it on later ticks.
    ''' Everything after the visibility update runs only while the control's tab is visible and
    ''' active, so switching tabs or minimizing pauses both live view and an EEPROM programming run
    ''' in progress.
    ''' </summary>
    Private Sub Timer750ms_Tick(sender As Object, e As EventArgs) Handles Timer750ms.Tick

        ' Updated before the parent checks, so the read button follows the project-wide flag even
        ' while this tab is hidden or the form is inactive.
        btn_ReadUserOffsetUserGainFromModuleEEPROM.Visible = ProjectWideVariables.bReadButtonVisible

        ' The casts below assume the control sits directly on a TabPage whose parent is a
        ' TabControl; any other parent makes CType throw.
        If (Me.Parent IsNot Nothing) And (Me.ParentForm IsNot Nothing) Then
            Dim backgroundTabPage As TabPage = CType(Me.Parent, TabPage)
            Dim backgroundTabControl As TabControl = CType(backgroundTabPage.Parent, TabControl)

            ' All four conditions must hold: the form is not minimized, it is the active Win32
            ' window, this control's tab is the selected tab, and bit &H10000 of the module's
            ' attribute word is set. If any one fails, the tick does nothing further, and
            ' iProgramEEPROMState keeps its value until a later qualifying tick.
            If (Me.ParentForm.WindowState <> FormWindowState.Minimized) And _
               (GetActiveWindow() = Me.ParentForm.Handle) And _
               (sParentName = backgroundTabControl.SelectedTab.Name) And _
               Convert.ToBoolean(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And &H10000) = True Then

                ' The warning is raised again on every qualifying tick while no device is open.
                ' Execution does not stop here, so the live-view reads and state machine below
                ' still queue requests.
                If Not ProjectWideVariables.bFT_DeviceOpen Then
                    ' The warning travels with a USICommunication built from empty strings and -1
                    ' numbers, so it names no command or module.
                    RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                             New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), _
                                                                                                             New MyGenericEventArgs(False, _
                                                                                                                                    1, _
                                                                                                                                    "WARNING: There is no connection to an MFU.", _
                                                                                                                                    Nothing)))
                End If


                ' With live view on, each tick queues four common reads (FSP086, FSP096, FSP098,
                ' FSP106) and then four port-specific ADC reads. At the normal 750 ms interval
                ' that is eight requests per tick for ports 3 and 4.
                If chk_LiveView.Checked Then
                    '----------------------------------------------------------------------------------------------
                    'Read current values (004D)
                    '----------------------------------------------------------------------------------------------
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                             New USICommunication("RD", _
                                                                                                                  iParentUSINr, _
                                                                                                                  iParentModuleNr, _
                                                                                                                  "FSP086_SPI_Ext_Cfg", _
                                                                                                                  String.Empty), _
                                                                                             Nothing))
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                             New USICommunication("RD", _
                                                                                                                  iParentUSINr, _
                                                                                                                  iParentModuleNr, _
                                                                                                                  "FSP096_ExtSPI_ID", _
                                                                                                                  String.Empty), _
                                                                                             Nothing))
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                             New USICommunication("RD", _
                                                                                                                  iParentUSINr, _
                                                                                                                  iParentModuleNr, _
                                                                                                                  "FSP098_ExtSPI_IO_Inputs", _
                                                                                                                  String.Empty), _
                                                                                             Nothing))
                    RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                             New USICommunication("RD", _
                                                                                                                  iParentUSINr, _
                                                                                                                  iParentModuleNr, _
                                                                                                                  "FSP106_ExtSPI_Status", _
                                                                                                                  String.Empty), _
                                                                                             Nothing))
                    ' Only hub ports 3 and 4 have ADC register sets here: port 3 uses FSP115 to
                    ' FSP118 and port 4 uses FSP119 to FSP122. Any other port number gets only the
                    ' four common reads.
                    Select Case iMySPIHubPortNumber
                        Case 3
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP115_ExtSPI_3_ADC_OffsetGain", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP116_ExtSPI_3_ADC_Thrs", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP117_ExtSPI_3_ADC_Sig", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP118_ExtSPI_3_ADC_SigScaledAndAveraged", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                        Case 4
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP119_ExtSPI_4_ADC_OffsetGain", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP120_ExtSPI_4_ADC_Thrs", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP121_ExtSPI_4_ADC_Sig", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("RD", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP122_ExtSPI_4_ADC_SigScaledAndAveraged", _
                                                                                                                          String.Empty), _
                                                                                                     Nothing))
                    End Select

                Else
                    ' Called on every qualifying tick while live view is unchecked, so the labels
                    ' are reset repeatedly, not just once when the box is cleared.
                    InitLabels()
                End If           'If chk_LiveView.Checked Then

                ' The progress bar mirrors the state machine. Outside Idle, its scale is the
                ' number of enum names and its position is the numeric state.
                If iProgramEEPROMState <> 0 Then
                    ' The enum has 19 names, so the maximum is 19 and every state value from 1 to
                    ' 18 fits. For example, state 13 shows position 13 with the text
                    ' "ClrWriteCmd".
                    MyOwnProgressBar.Maximum = [Enum].GetNames(GetType(enum_ProgEEPROMState)).Length
                    MyOwnProgressBar.Value = iProgramEEPROMState
                    MyOwnProgressBar.Text = [Enum].GetName(GetType(enum_ProgEEPROMState), iProgramEEPROMState)
                Else
                    ' Idle uses a neutral 0-of-100 display instead of the enum scale.
                    MyOwnProgressBar.Maximum = 100
                    MyOwnProgressBar.Value = 0
                    MyOwnProgressBar.Text = "Idle"
                End If  'If iProgramEEPROMState <> 0 Then

                ' One state step per tick. A state that has no Case here, such as ReadFSP096,
                ' leaves iProgramEEPROMState unchanged, so the machine stays in it on every tick.
                Select Case iProgramEEPROMState

                    ' Idle resets the abort flag, the error counter and both state variables on
                    ' every tick, so a new run always begins from clean values.
                    Case enum_ProgEEPROMState.Idle
                        bEEPROMProgrammingAbborted = False
                        iErr = 0
                        iProgramEEPROMState = enum_ProgEEPROMState.Idle
                        iProgramEEPROMNextState = enum_ProgEEPROMState.Idle

                    ' Starting a run speeds the timer to 100 ms for the whole programming
                    ' sequence; Done restores 750 ms. iListIndex is reset so the write loop starts
                    ' at the first address.
                    Case enum_ProgEEPROMState.StartProcess
                        Timer750ms.Interval = 100
                        bEEPROMProgrammingAbborted = False
                        iListIndex = 0
                        iProgramEEPROMState = enum_ProgEEPROMState.ReadFSPxxx_ExtSPI_x_ADC_OffsetGain

                    ' Reads the module's factory offset/gain register for this port. The user
                    ' values are applied on top of it in the next state.
                    Case enum_ProgEEPROMState.ReadFSPxxx_ExtSPI_x_ADC_OffsetGain
                        Dim sCommandName As String = String.Empty
                        ' For a port other than 3 or 4, sCommandName stays empty and the RD
                        ' request carries an empty command name.
                        Select Case iMySPIHubPortNumber
                            Case 3
                                sCommandName = "FSP115_ExtSPI_3_ADC_OffsetGain"
                            Case 4
                                sCommandName = "FSP119_ExtSPI_4_ADC_OffsetGain"
                        End Select

                        ' Cleared before the read is queued, so the next state can tell that a
                        ' fresh response has arrived: the field becomes non-empty.
                        sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data = String.Empty
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("RD", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      sCommandName, _
                                                                                                                      String.Empty), _
                                                                                                 Nothing))
                        ' The next state waits on the response. It re-checks on each 100 ms tick
                        ' until the data field is filled.
                        iProgramEEPROMState = enum_ProgEEPROMState.ProcessResultFSPxxx_ExtSPI_x_ADC_OffsetGain

                    Case enum_ProgEEPROMState.ProcessResultFSPxxx_ExtSPI_x_ADC_OffsetGain
                        ' With no response yet, nothing changes and this state runs again on the
                        ' next tick.
                        If sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data <> String.Empty Then
                            ' The first four hex characters form a signed 16-bit offset and the
                            ' next four an unsigned gain in units of 1/16384. For example,
                            ' "FFF64000" gives offset -10 and gain 16384/16384 = 1.0. The data
                            ' must hold at least eight characters.
                            Dim lValue_Offset As Long = Convert.ToInt16(sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data.Substring(0, 4), 16)
                            Dim dValue_Gain As Double = Convert.ToInt64(sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data.Substring(4, 4), 16) / 16384
                            ' EEPROM word addresses start at 6 and step by 2, gain first and then
                            ' offset for each channel. CH1 is 06/08, CH2 0A/0C, CH3 0E/10 and CH4
                            ' 12/14, which gives eight entries, each formatted as two hex digits.
                            Dim iAddress As Integer = &H6
                            ' Both lists are rebuilt from scratch for each run, and the write loop
                            ' indexes them in step. Address i always pairs with data i.
                            lst_sEEPROMWriteAddress.Clear()
                            lst_sEEPROMWriteData.Clear()

                            ' programm custom offset/gain for 4 channels (20V range)
                            Try
                            ' Channel i reads text boxes tbo_UserGainCHi and tbo_UserOffsetCHi,
                            ' found by name in this control's Controls collection.
                            For i As Integer = 1 To 4
                                'gain
                                lst_sEEPROMWriteAddress.Add(iAddress.ToString("X2"))
                                iAddress += 2
                                ' Gain word = factory gain / 11 * 10 * user gain * 16384, rounded
                                ' by Convert.ToUInt16. For example, factory gain 1.0 and user gain
                                ' 1.1 give 1/11*10*1.1*16384 = 16384, written as "4000". A result
                                ' below 0 or above 65535 throws OverflowException, and text that
                                ' does not parse throws FormatException; both are caught below.
                                lst_sEEPROMWriteData.Add(Convert.ToUInt16(dValue_Gain / 11 * 10 * (Convert.ToDouble(CType(Controls("tbo_UserGainCH" & i.ToString("0")), TextBox).Text) * Convert.ToDouble(16384))).ToString("X4"))
                                'offset
                                lst_sEEPROMWriteAddress.Add(iAddress.ToString("X2"))
                                iAddress += 2
                                ' Offset word = factory offset + user offset /
                                ' cdADS8584SLSB_16Bits20V. The quotient is rounded by
                                ' Convert.ToInt64 before the sum. The sum must fit a signed 16-bit
                                ' value, or OverflowException aborts the run. It is written as
                                ' four hex digits in two's complement.
                                lst_sEEPROMWriteData.Add(Convert.ToInt16(lValue_Offset + Convert.ToInt64(Convert.ToDouble(CType(Controls("tbo_UserOffsetCH" & i.ToString("0")), TextBox).Text) / cdADS8584SLSB_16Bits20V)).ToString("X4"))
                            Next i
                            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                                ' Ticks are stopped for the duration of the ShowMsg call, so the
                                ' state machine cannot advance while the message is shown. They
                                ' are re-enabled afterwards.
                                Timer750ms.Enabled = False
                                ShowMsg("The user offset or gain values are not valid, the programming process is aborted.", _
                                        ShowMsgImage.Exclamation, _
                                        "Programming process is aborted", _
                                        "Microsoft Sans Serif", _
                                        8)
                                Timer750ms.Enabled = True
                                ' The run goes straight to Done because no FSP095 bit has been
                                ' changed yet. Done restores the 750 ms interval and returns to
                                ' Idle without undoing any write.
                                iProgramEEPROMState = enum_ProgEEPROMState.Done
                                Exit Select
                            End Try
                            ' ReadFSP095 is a shared read step. It uses iProgramEEPROMNextState to
                            ' decide where to go, and here that is ClrReadCmd.
                            iProgramEEPROMState = enum_ProgEEPROMState.ReadFSP095
                            iProgramEEPROMNextState = enum_ProgEEPROMState.ClrReadCmd
                        End If

                    ' Clears the FSP095 data field, queues its read, and jumps to the state stored
                    ' in iProgramEEPROMNextState. The following state must then wait for the
                    ' response itself.
                    Case enum_ProgEEPROMState.ReadFSP095
                        sFSP095_ExtSPIEEPROMCfg_Data = String.Empty
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("RD", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      "FSP095_ExtSPI_EEPROM_Cfg", _
                                                                                                                      String.Empty), _
                                                                                                 Nothing))
                        iProgramEEPROMState = iProgramEEPROMNextState

                    ' This is the first change to FSP095. It clears the port's bit 2^(16 + port -
                    ' 1) in the value just read and writes the result back. It waits without
                    ' change until the FSP095 response arrives.
                    Case enum_ProgEEPROMState.ClrReadCmd
                        If (sFSP095_ExtSPIEEPROMCfg_Data <> String.Empty) Then
                            ' FSP095 is handled as a 64-bit number. Each per-port flag is a base
                            ' bit shifted left by port - 1, so the same code serves ports 3 and 4.
                            Dim lValue_FSP095 As UInt64 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)
                            Dim lBitMask As UInt64 = Convert.ToUInt64("0000010000", 16)
                            ' For port 3 the mask becomes &H10000 << 2 = &H40000 (bit 18); for
                            ' port 4 it becomes &H80000 (bit 19).
                            lBitMask <<= (iMySPIHubPortNumber - 1)
                            lValue_FSP095 = lValue_FSP095 And (Not (lBitMask))
                            ' The updated number is converted back to a hex string with width
                            ' argument 10 and stored. The following states then build on this last
                            ' written value and do not read the register again.
                            sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lValue_FSP095), 10)
                            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                     New USICommunication("WR", _
                                                                                                                          iParentUSINr, _
                                                                                                                          iParentModuleNr, _
                                                                                                                          "FSP095_ExtSPI_EEPROM_Cfg", _
                                                                                                                          sFSP095_ExtSPIEEPROMCfg_Data), _
                                                                                                     Nothing))
                            iProgramEEPROMState = enum_ProgEEPROMState.SetConfigEn
                        End If

                    ' Sets bit 2^(32 + port - 1): &H400000000 for port 3, &H800000000 for port 4.
                    ' It starts from the string written in the previous state, so the cleared bit
                    ' stays cleared.
                    Case enum_ProgEEPROMState.SetConfigEn
                        'STEP1: Write FSP095: SPIEEPROMCfgEn and ReadCmd!
                        Dim lValue_FSP095 As UInt64 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)
                        Dim lBitMask As UInt64 = Convert.ToUInt64("0100000000", 16)
                        lBitMask <<= (iMySPIHubPortNumber - 1)
                        lValue_FSP095 = lValue_FSP095 Or lBitMask
                        sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lValue_FSP095), 10)
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("WR", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      "FSP095_ExtSPI_EEPROM_Cfg", _
                                                                                                                      sFSP095_ExtSPIEEPROMCfg_Data), _
                                                                                                 Nothing))
                        ' Before the first data write, the sequence checks the port's busy bit in
                        ' FSP106. The result state sends it on to SetWriteCmd or to Aborted.
                        iProgramEEPROMState = enum_ProgEEPROMState.ReadFSP106

                    ' Splices one EEPROM entry into the FSP095 string. Characters 0–1 are kept,
                    ' the 2-digit address replaces characters 2–3, characters 4–5 are kept, and
                    ' the 4-digit data replaces characters 6–9. For example, "0001000000" with
                    ' address "06" and data "4000" becomes "0006004000". The stored string must
                    ' therefore have at least six characters.
                    Case enum_ProgEEPROMState.SetWriteCmd
                        sFSP095_ExtSPIEEPROMCfg_Data = sFSP095_ExtSPIEEPROMCfg_Data.Substring(0, 2) & lst_sEEPROMWriteAddress(iListIndex) & sFSP095_ExtSPIEEPROMCfg_Data.Substring(4, 2) & lst_sEEPROMWriteData(iListIndex)
                        Dim lValue_FSP095 As UInt64 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)
                        ' Sets bit 2^(20 + port - 1), &H400000 for port 3, in the same write that
                        ' carries the address and data.
                        Dim lBitMask As UInt64 = Convert.ToUInt64("0000100000", 16)
                        lBitMask <<= (iMySPIHubPortNumber - 1)
                        lValue_FSP095 = lValue_FSP095 Or lBitMask
                        sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lValue_FSP095), 10)
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("WR", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      "FSP095_ExtSPI_EEPROM_Cfg", _
                                                                                                                      sFSP095_ExtSPIEEPROMCfg_Data), _
                                                                                                 Nothing))
                        ' Each entry takes two writes, one setting this bit and one clearing it.
                        ' At 100 ms per tick, that is about 200 ms per entry and eight entries per
                        ' run.
                        iProgramEEPROMState = enum_ProgEEPROMState.ClrWriteCmd

                    ' Clears the bit set by SetWriteCmd. The same state is the exit path after an
                    ' abort, so the bit is always dropped before the config bits are restored.
                    Case enum_ProgEEPROMState.ClrWriteCmd
                        Dim lValue_FSP095 As UInt64 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)
                        Dim lBitMask As UInt64 = Convert.ToUInt64("0000100000", 16)
                        lBitMask <<= (iMySPIHubPortNumber - 1)
                        lValue_FSP095 = lValue_FSP095 And (Not (lBitMask))
                        sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lValue_FSP095), 10)
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("WR", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      "FSP095_ExtSPI_EEPROM_Cfg", _
                                                                                                                      sFSP095_ExtSPIEEPROMCfg_Data), _
                                                                                                 Nothing))
                        ' After an abort, the remaining entries are skipped, but the cleanup
                        ' states still run.
                        If bEEPROMProgrammingAbborted Then
                            iProgramEEPROMState = enum_ProgEEPROMState.ClrConfigEn
                        Else
                            ' iListIndex counts the entries already written. With eight entries it
                            ' runs from 0 to 7, and reaching 8 ends the loop.
                            iListIndex += 1
                            ' No FSP106 re-check happens between entries; only the first write is
                            ' preceded by the busy check.
                            If iListIndex < lst_sEEPROMWriteAddress.Count Then
                                iProgramEEPROMState = enum_ProgEEPROMState.SetWriteCmd
                            Else
                                iProgramEEPROMState = enum_ProgEEPROMState.ClrConfigEn
                            End If
                        End If

                    ' Undoes SetConfigEn by clearing bit 2^(32 + port - 1).
                    Case enum_ProgEEPROMState.ClrConfigEn
                        Dim lValue_FSP095 As UInt64 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)
                        Dim lBitMask As UInt64 = Convert.ToUInt64("0100000000", 16)
                        lBitMask <<= (iMySPIHubPortNumber - 1)
                        lValue_FSP095 = lValue_FSP095 And (Not (lBitMask))
                        sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lValue_FSP095), 10)
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("WR", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      "FSP095_ExtSPI_EEPROM_Cfg", _
                                                                                                                      sFSP095_ExtSPIEEPROMCfg_Data), _
                                                                                                 Nothing))
                        ' The last cleanup step restores the bit that ClrReadCmd cleared at the
                        ' start. It then finishes, so FSP095 returns to its flags from before the
                        ' run.
                        iProgramEEPROMState = enum_ProgEEPROMState.SetReadCmd

                    ' Sets bit 2^(16 + port - 1) again, &H40000 for port 3, using the last value
                    ' written.
                    Case enum_ProgEEPROMState.SetReadCmd
                        Dim lValue_FSP095 As UInt64 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)
                        Dim lBitMask As UInt64 = Convert.ToUInt64("0000010000", 16)
                        lBitMask <<= (iMySPIHubPortNumber - 1)
                        lValue_FSP095 = lValue_FSP095 Or lBitMask
                        sFSP095_ExtSPIEEPROMCfg_Data = mod_Convert_LongToHexString(Convert.ToInt64(lValue_FSP095), 10)
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("WR", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      "FSP095_ExtSPI_EEPROM_Cfg", _
                                                                                                                      sFSP095_ExtSPIEEPROMCfg_Data), _
                                                                                                 Nothing))
                        iProgramEEPROMState = enum_ProgEEPROMState.Done
                        iProgramEEPROMNextState = enum_ProgEEPROMState.Done

                    ' Checks that the port's config-enable bit 2^(32 + port - 1) is set in a
                    ' freshly read FSP095. It waits on later ticks while the data field is empty.
                    Case enum_ProgEEPROMState.ProcessResultFSP095
                        If (sFSP095_ExtSPIEEPROMCfg_Data <> String.Empty) Then
                            Dim lValue_FSP095 As UInt64 = Convert.ToUInt64(sFSP095_ExtSPIEEPROMCfg_Data, 16)
                            Dim lBitMask As UInt64 = Convert.ToUInt64("0100000000", 16)
                            lBitMask <<= (iMySPIHubPortNumber - 1)

                            If Convert.ToBoolean(lValue_FSP095 And lBitMask) = True Then
                                iProgramEEPROMState = enum_ProgEEPROMState.ReadFSP106
                            Else

                                Timer750ms.Enabled = False
                                ShowMsg("Unexpectedly, the CfgEEPROM bit (FSP095) is not set, the programming process is aborted.", _
                                        ShowMsgImage.Exclamation, _
                                        "Programming process is aborted", _
                                        "Microsoft Sans Serif", _
                                        8)
                                Timer750ms.Enabled = True
                                ' Routed through Aborted so the cleanup sequence (ClrWriteCmd,
                                ' ClrConfigEn, SetReadCmd) still runs.
                                iProgramEEPROMState = enum_ProgEEPROMState.Aborted

                            End If  'If Convert.ToBoolean(lValue_FSP095 And lBitMask) = True Then
                        End If  'If (sFSP095_ExtSPIEEPROMCfg_Data <> String.Empty) Then

                    ' Clears the status field first so the result state can detect the new
                    ' response.
                    Case enum_ProgEEPROMState.ReadFSP106
                        'Wait until conversion is completed
                        sFSP106_ExtSPIStatus_Data = String.Empty
                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, _
                                                                                                 New USICommunication("RD", _
                                                                                                                      iParentUSINr, _
                                                                                                                      iParentModuleNr, _
                                                                                                                      "FSP106_ExtSPI_Status", _
                                                                                                                      String.Empty), _
                                                                                                 Nothing))
                        iProgramEEPROMState = enum_ProgEEPROMState.ProcessResultFSP106

                    ' Waits on later ticks until the FSP106 response is present.
                    Case enum_ProgEEPROMState.ProcessResultFSP106
                        If (sFSP106_ExtSPIStatus_Data <> String.Empty) Then
                            Dim lValue_FSP106 As UInt64 = Convert.ToUInt64(sFSP106_ExtSPIStatus_Data, 16)

                            ' The busy flag checked here is the port number plus 3: bit 6 for port
                            ' 3 and bit 7 for port 4, as passed to
                            ' mod_Functions_CheckIfSpecificBitIsSet.
                            If mod_Functions_CheckIfSpecificBitIsSet(lValue_FSP106, iMySPIHubPortNumber + 3) Then

                                Timer750ms.Enabled = False
                                ShowMsg("Unexpectedly, the SPIBusy bit (FSP106) is still set, the programming process is aborted.", _
                                        ShowMsgImage.Exclamation, _
                                        "Programming process is aborted", _
                                        "Microsoft Sans Serif", _
                                        8)
                                ' If the busy bit is set, the run aborts before any data word has
                                ' been written. Cleanup still clears the write and config bits and
                                ' restores the read bit.
                                Timer750ms.Enabled = True
                                iProgramEEPROMState = enum_ProgEEPROMState.Aborted

                            Else
                                iProgramEEPROMState = enum_ProgEEPROMState.SetWriteCmd
                            End If
                        End If  'If (sFSP106_ExtSPIStatus_Data <> String.Empty) Then

                    ' Sets the abort flag so that ClrWriteCmd skips the remaining entries and goes
                    ' to cleanup. The flag stays set until Idle or StartProcess clears it.
                    Case enum_ProgEEPROMState.Aborted
                        bEEPROMProgrammingAbborted = True
                        iProgramEEPROMState = enum_ProgEEPROMState.ClrWriteCmd

                    ' Restores the normal live-view interval. Idle follows on the next tick and
                    ' resets the flags and error counter.
                    Case enum_ProgEEPROMState.Done
                        Timer750ms.Interval = 750
                        iProgramEEPROMState = enum_ProgEEPROMState.Idle

                End Select      'Select Case iProgramEEPROMState

            End If
        End If      'If (Me.Parent IsNot Nothing) And (Me.ParentForm IsNot Nothing) Then

    End Sub    'Private Sub Timer750ms_Tick(sender As Object, e As EventArgs) Handles Timer750ms.Tick


    ''' <summary>
    ''' The numeric values double as progress-bar positions, and the number of names (19) sets the
    ''' progress maximum. Renumbering or adding members therefore changes the progress display.
    ''' </summary>
    Public Enum enum_ProgEEPROMState
        Idle = 0
        StartProcess = 1
        ReadFSPxxx_ExtSPI_x_ADC_OffsetGain = 2
        ProcessResultFSPxxx_ExtSPI_x_ADC_OffsetGain = 3
        ReadFSP095 = 4
        ''' <summary>
        ''' No Case in the tick handler's state Select handles this value.
        ''' </summary>
        ReadFSP096 = 5
        ProcessResultFSP095 = 6
        ''' <summary>
        ''' No Case in the tick handler's state Select handles this value.
        ''' </summary>
        ForceUserToInterruptHDMIConnection = 7
        ReadFSP106 = 8
        ProcessResultFSP106 = 9
        ClrReadCmd = 10
        SetConfigEn = 11
        SetWriteCmd = 12
        ClrWriteCmd = 13
        ClrConfigEn = 14
        SetReadCmd = 15
        ''' <summary>
        ''' This member has the same name as the ShowMsg routine called in the tick handler. No Case
        ''' in the tick handler's state Select handles it.
        ''' </summary>
        ShowMsg = 16
        Aborted = 17
        Done = 18
    End Enum

End Class
End Namespace
