Imports ACU_Controls
Imports ShowMessage.ShowMessage
Namespace Power_Config_Advanced
Partial Class uc_MFURemoteControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs on every tick of Timer1s. The keep-alive countdown at the top runs whatever the tab,
    ''' window or connection state. It sits outside the Try, so an exception raised there leaves
    ''' this handler without reaching the catch below. Everything after it runs only while this
    ''' control's tab is selected, its form is not minimized and is the active window, and bit 16 of
    ''' the module attributes is set.
    ''' </summary>
    Private Sub Timer1s_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1s.Tick
        '---------------------------------------------------------------------------------------
        'Auto send the NOP timer
        If iMFUCommandNOPTimer > 0 Then
            ' Counts down once per second until it reaches 0 and then stays there, so something
            ' else has to load it again for another keep-alive.
            iMFUCommandNOPTimer -= 1
            ' The command goes out when the count reaches 1, not 0, so a load of N sends it N-1
            ' ticks later. A load of 5 sends on the fourth tick, 2 sends on the very next tick,
            ' and 1 goes straight to 0 and never sends. Each load gives at most one send, because
            ' the following tick takes the count to 0.
            If iMFUCommandNOPTimer = 1 Then
                ' Writes the value 0 to FSP010_ModuleCommands on this control's own USI and
                ' module.
                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP010_ModuleCommands", mod_Convert_LongToHexString(0, 2)))
            End If
        End If
        '---------------------------------------------------------------------------------------
        Try
            ' Me.Parent must be a TabPage inside a TabControl, and ParentForm must not be Nothing;
            ' otherwise the casts or member access throw, and the catch below reports it every
            ' second. And is used, not AndAlso, so all four operands are evaluated on every tick,
            ' even when this tab is not selected, including the attribute array lookup. The test
            ' is iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch (65536). It is true for any value
            ' with that bit set, such as 65537 or 196608, but not for 131072. GetActiveWindow
            ' returns the active window of the calling thread, so polling stops as soon as another
            ' window becomes active, including a dialog of this program.
            If sParentName = DirectCast(DirectCast(Me.Parent, TabPage).Parent, TabControl).SelectedTab.Name And _
            ParentForm.WindowState <> FormWindowState.Minimized And _
            GetActiveWindow() = ParentForm.Handle And _
            CBool(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And bMIA_ConnectedAndDefinedModuleDoMatch) _
            Then
                'Is only executed, when Module is select
                'Is also executed while databases upload
                If ProjectWideVariables.bFT_DeviceOpen = False Or _
                ProjectWideVariables.bCurrentlyLoadingFile = True Or _
                (FriendGlobal_bMFUFlashProgrammingActive) Then
                    ' Blank state. This branch is entered on every tick while the device is
                    ' closed, a file is loading or flashing is active, so all these assignments
                    ' repeat each second. Nothing in this branch restores the colours or
                    ' re-enables controls. The three value fields go white, the status indicators
                    ' gray 224,224,224, and the command output light yellow.
                    lbl_Controller_1_SetValue.BackColor = Color.White
                    ' Actual value A gets the same white background as the set value above, so the
                    ' three value fields look alike while blank. Their text is replaced further
                    ' down, in a separate pass over exactly the same 37 labels as this colour
                    ' pass, in the same order.
                    lbl_ActValueA_FSP020.BackColor = Color.White
                    ' Actual value B closes the value group. The next group, the module status
                    ' display, uses gray instead of white, so when blank the value fields and the
                    ' indicators still differ at a glance.
                    lbl_ActValueB_FSP021.BackColor = Color.White
                    '------------------------------------------------------------------------------
                    lbl_RemoteControlDisplayPSUStatus.BackColor = Color.FromArgb(224, 224, 224)
                    ' Each status label gets its own Color.FromArgb(224, 224, 224) call and no
                    ' shared value holds the gray. A change to the blank gray therefore has to be
                    ' made on every one of these lines and on the tripline and controller lines
                    ' further down.
                    lbl_RemoteControlNoInterlocks.BackColor = Color.FromArgb(224, 224, 224)
                    ' The checksum indicator is reset like the others. Whatever colour it showed
                    ' before the link dropped, set somewhere other than this branch, is
                    ' overwritten here on each blank tick.
                    lbl_RemoteControlCheckSum.BackColor = Color.FromArgb(224, 224, 224)
                    ' This label and lbl_RemoteControl_ControllerEnable further down are two
                    ' separate controls. Both are grayed and both get the placeholder text, so
                    ' resetting one of them does not reset the other.
                    lbl_RemoteControlControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlModulesReady.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlParameters.BackColor = Color.FromArgb(224, 224, 224)
                    ' Errors and Warnings get the same gray as every other indicator. While blank,
                    ' the display does not distinguish a module that last reported errors or
                    ' warnings from one that did not.
                    lbl_RemoteControlErrors.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlWarnings.BackColor = Color.FromArgb(224, 224, 224)
                    ' Command output is the only status label given Color.LightYellow instead of
                    ' the gray, so it stays apart from the indicators even while blank. Its text
                    ' still becomes "- - -" in the text block below.
                    lbl_RemoteControlCommandOut.BackColor = Color.LightYellow
                    ' The remote or local status label ends the status group of ten labels. The
                    ' ten tripline labels come next.
                    lbl_RemoteControlRemoteLocalPSUStatus.BackColor = Color.FromArgb(224, 224, 224)
                    '------------------------------------------------------------------------------
                    lbl_RemoteControlUSITripline01.BackColor = Color.FromArgb(224, 224, 224)
                    ' Tripline labels 01 to 10 are listed one by one rather than in a loop. A new
                    ' tripline label needs its own line here and another in the text block below,
                    ' or it keeps the colour and text it last showed.
                    lbl_RemoteControlUSITripline02.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline03.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline04.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline05.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline06.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline07.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline08.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline09.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControlUSITripline10.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_Contr_1_I_PartDisable.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_Contr_1_P2_PartActive.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_Contr_1_V5_Active.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_Contr_1_PWM_Drive.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_SlopeLimiterEnable_C1.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
                    ' The controller 2 indicators mirror the five controller 1 labels in the same
                    ' order, which keeps this block easy to compare line by line with the matching
                    ' text block.
                    lbl_RemoteControl_Contr_2_I_PartDisable.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_Contr_2_P2_PartActive.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_Contr_2_V5_Active.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_Contr_2_PWM_Drive.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_SlopeLimiterEnable_C2.BackColor = Color.FromArgb(224, 224, 224)
                    ' The last three indicators, degaussing active, PWM drive mux out and V5
                    ' output active, carry no controller number. They are grayed like the rest.
                    lbl_RemoteControl_DegaussingActive.BackColor = Color.FromArgb(224, 224, 224)
                    lbl_RemoteControl_PWM_DriveMuxOut.BackColor = Color.FromArgb(224, 224, 224)
                    ' This is the last colour assignment. The text block that follows resets the
                    ' same 37 labels: three values, ten status labels and 24 tripline and
                    ' controller labels.
                    lbl_RemoteControl_V5_OutputActive.BackColor = Color.FromArgb(224, 224, 224)
                    '------------------------------------------------------------------------------
                    lbl_Controller_1_SetValue.Text = "- - -"
                    ' The placeholder "- - -" replaces whatever value was last shown, so a stale
                    ' reading cannot stay visible while the device is closed, a file is loading or
                    ' flashing is active.
                    lbl_ActValueA_FSP020.Text = "- - -"
                    lbl_ActValueB_FSP021.Text = "- - -"
                    '------------------------------------------------------------------------------
                    lbl_RemoteControlDisplayPSUStatus.Text = "- - -"
                    ' Status labels lose their text as well as their colour, so a status word left
                    ' over from the last live tick is not shown next to the blank gray background.
                    lbl_RemoteControlNoInterlocks.Text = "- - -"
                    lbl_RemoteControlCheckSum.Text = "- - -"
                    lbl_RemoteControlControllerEnable.Text = "- - -"
                    lbl_RemoteControlModulesReady.Text = "- - -"
                    lbl_RemoteControlParameters.Text = "- - -"
                    lbl_RemoteControlErrors.Text = "- - -"
                    lbl_RemoteControlWarnings.Text = "- - -"
                    ' Command output shows the same placeholder, even though its background is
                    ' light yellow rather than gray.
                    lbl_RemoteControlCommandOut.Text = "- - -"
                    lbl_RemoteControlRemoteLocalPSUStatus.Text = "- - -"
                    '------------------------------------------------------------------------------
                    lbl_RemoteControlUSITripline01.Text = "- - -"
                    ' Tripline texts 02 to 10 follow 01 in order. The set matches the ten tripline
                    ' labels grayed above.
                    lbl_RemoteControlUSITripline02.Text = "- - -"
                    lbl_RemoteControlUSITripline03.Text = "- - -"
                    lbl_RemoteControlUSITripline04.Text = "- - -"
                    lbl_RemoteControlUSITripline05.Text = "- - -"
                    lbl_RemoteControlUSITripline06.Text = "- - -"
                    lbl_RemoteControlUSITripline07.Text = "- - -"
                    lbl_RemoteControlUSITripline08.Text = "- - -"
                    lbl_RemoteControlUSITripline09.Text = "- - -"
                    lbl_RemoteControlUSITripline10.Text = "- - -"
                    ' The controller 1 texts are reset in the same order as their colours above.
                    lbl_RemoteControl_Contr_1_I_PartDisable.Text = "- - -"
                    lbl_RemoteControl_Contr_1_P2_PartActive.Text = "- - -"
                    lbl_RemoteControl_Contr_1_V5_Active.Text = "- - -"
                    lbl_RemoteControl_Contr_1_PWM_Drive.Text = "- - -"
                    lbl_RemoteControl_SlopeLimiterEnable_C1.Text = "- - -"
                    ' This controller enable label closes the first group here. A divider then
                    ' separates the controller 2 labels.
                    lbl_RemoteControl_ControllerEnable.Text = "- - -"
                    '------------------------------------------------------------------------------
                    lbl_RemoteControl_Contr_2_I_PartDisable.Text = "- - -"
                    ' Controller 2 placeholders for the same five labels as controller 1, in the
                    ' same order.
                    lbl_RemoteControl_Contr_2_P2_PartActive.Text = "- - -"
                    lbl_RemoteControl_Contr_2_V5_Active.Text = "- - -"
                    lbl_RemoteControl_Contr_2_PWM_Drive.Text = "- - -"
                    lbl_RemoteControl_SlopeLimiterEnable_C2.Text = "- - -"
                    lbl_RemoteControl_DegaussingActive.Text = "- - -"
                    lbl_RemoteControl_PWM_DriveMuxOut.Text = "- - -"
                    ' This is the last text reset. Right after it the interlock list is emptied,
                    ' so no interlock line from an earlier live tick stays visible in the blank
                    ' state.
                    lbl_RemoteControl_V5_OutputActive.Text = "- - -"
                    '------------------------------------------------------------------------------
                    lb_RemoteControl_InterlockList.Items.Clear()
                    '------------------------------------------------------------------------------
                    btn_RemoteControlPSU_ON.Enabled = False
                    ' Together with the ON button above, the PSU ON, OFF and RESET buttons stay
                    ' disabled in this state, so no PSU command can be started from here.
                    btn_RemoteControlPSU_OFF.Enabled = False
                    ' The Else branch below never sets Enabled on any of these buttons or text
                    ' boxes. Once this branch has disabled them, they are enabled again only by
                    ' code other than these statements, such as the method called in the Else
                    ' branch or another handler.
                    btn_RemoteControlPSU_RESET.Enabled = False
                    ' Setting Checked raises CheckedChanged only when the value actually changes,
                    ' so a handler runs on the first blank tick and not on the repeats.
                    chk_PSURemoteControlViaPCAAndUSB.Checked = False
                    ' Only Enabled changes on the set-value buttons and boxes. Text already typed
                    ' into the boxes is kept and is still there when they are enabled again.
                    btn_RemoteControlSetAndSendSetValueA.Enabled = False
                    ' Set-value slots A to D each pair a send button with a text box. All four
                    ' buttons and all four boxes are disabled here, so no set value can be typed
                    ' or sent from this control while the blank state lasts.
                    btn_RemoteControlSetAndSendSetValueB.Enabled = False
                    btn_RemoteControlSetAndSendSetValueC.Enabled = False
                    btn_RemoteControlSetAndSendSetValueD.Enabled = False
                    ' Text boxes A to D match buttons A to D by letter. Each box is disabled
                    ' together with its button on every blank tick.
                    tbo_RemoteControlSetValue_A.Enabled = False
                    tbo_RemoteControlSetValue_B.Enabled = False
                    tbo_RemoteControlSetValue_C.Enabled = False
                    tbo_RemoteControlSetValue_D.Enabled = False
                Else
                    ' Seven reads are raised every second while the module is selected and the
                    ' link is idle, always in this order. This control only raises them; the event
                    ' handler decides how they reach the module.
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP001_ModuleStatus", "")) 'Read status of PSU
                    ' Configuration is requested right after status and before the two actual
                    ' values. A consumer that handles requests in the order they are raised gets
                    ' them in this sequence.
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP013_PeripheralConfig", "")) 'Read PSU configuration
                    ' Actual values A and B are requested as two separate reads, one per name,
                    ' rather than as one combined read.
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP020_ActualValue_A", "")) 'Read actual value A
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP021_ActualValue_B", "")) 'Read actual value B
                    ' Tripline state is requested on every live tick. The ten tripline labels are
                    ' among the controls that the blank branch resets.
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP069_ExtTriplineTripped", "")) 'Read triplines
                    ' The controller status bits are requested here. The controller 1 and
                    ' controller 2 indicator labels are the ones the blank branch grays out.
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP121_Controller_Status_Bits", "")) 'Read controller status
                    ' The set value is the last of the seven requests. These seven are raised as
                    ' the evt_WriteIntoUSBSendBuffer event for this control's own USI and module.
                    ' The interlock reads further down go through
                    ' mod_Events_WriteIntoUSBSendBuffer instead, with the loop's USI and module
                    ' numbers.
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP071_Controller1_SetValue", "")) 'Read set Output value

                    ' Runs right after the seven requests are raised, within the same tick.
                    ChangeControlsVisibiliyAndText()
                    '------------------------------------------------------------------------------
                    '------------------------------------------------------------------------------
                    lb_RemoteControl_InterlockList.Items.Clear()
                    ' Scans every USI from 0 to 11 and every module from 0 to 8, 108 slots each
                    ' second, not only this control's own module, so interlocks from every open
                    ' module window appear here. The list is cleared just before and refilled from
                    ' scratch, so its selection and scroll position reset every second. A fault
                    ' part way through leaves only the entries added before it.
                    For iUSINr As Integer = 0 To 11
                        ' Modules 0 to 8 run inside USIs 0 to 11, so lines from the typed cases
                        ' are grouped by USI first, then by module, then by interlock index within
                        ' each form. For example, every USI 00 line comes before any USI 01 line.
                        For iModuleNr As Integer = 0 To 8
                            ' Only slots with an open window contribute; a closed module adds
                            ' nothing, not even a Failed line.
                            If mod_Functions_FormIsOpened(iUSINr, iModuleNr) Then
                                ' An open window whose module is not supported gets the single
                                ' Failed line from the Else branch instead of interlock entries.
                                If mod_Functions_CheckIfPCASupportsThisModule(iUSINr, iModuleNr) Then
                                    ' FormSelect returns the form for this slot as a plain Form,
                                    ' and GetType on it below decides which case applies. If it
                                    ' returned Nothing, that GetType would throw, and the catch
                                    ' below would end the scan for this tick.
                                    Dim frm_CurrentForm As Form = mod_Functions_FormSelect(iUSINr, iModuleNr)
                                    ' There are three holders, one per interlock control type.
                                    ' Each case assigns and uses only the holder that matches its
                                    ' form.
                                    Dim ilist_InterlocklistControl As InterlocklistControl
                                    Dim ilist_InterlocklistControlVII As InterlocklistControlVII
                                    Dim ilist_InterlocklistControlVII_7_1 As InterlocklistControlVII_7_1
                                    Dim type As Type = frm_CurrentForm.GetType
                                    ' Select Case compares Type objects for equality, so a case
                                    ' matches only the exact runtime class. A subclass of any of
                                    ' these forms falls through to Case Else and is listed only if
                                    ' it implements the interface.
                                    Select Case frm_CurrentForm.GetType
                                        ' Every case has the same shape: cast the form, queue an
                                        ' interlock read for that slot, then walk the interlock
                                        ' data the form already holds. The read is only queued, so
                                        ' the loop lists what the form holds at that moment. Each
                                        ' loop bound must stay within that form's
                                        ' FriendClass_strctInterlockData array; a larger bound
                                        ' throws, and the catch reports it every tick.
                                        Case GetType(frm_ACM_7_0)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_ACM_7_0).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_ACM_7_0)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' 16 entries, indices 0 to 15.
                                                For i As Integer = 0 To 15
                                                    ' The flags are negative, so an entry is listed when
                                                    ' it is pending (bInterlockNotPending False) or
                                                    ' memorized (bInterlockNotMemorized False). An entry
                                                    ' that is neither is skipped.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ' The bit index must be set before
                                                        ' ReadInterlockDataFromInterlockList, because
                                                        ' piInterlockType and psInterlockTFTDisplayedName,
                                                        ' read afterwards, belong to that index. This writes
                                                        ' into the other form's own control, which is left
                                                        ' at the last listed index after the loop.
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ' Called once per listed entry, so the work per tick
                                                        ' grows with the number of pending or memorized
                                                        ' interlocks.
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        ' Fields are joined with no separator and rely on
                                                        ' fixed widths: Interlock 3 digits, USI 2, Module 2,
                                                        ' Type 3, Pending 1, Memorized 1, then the name. The
                                                        ' Pending and Memorized digits print the negative
                                                        ' flags as stored: CInt(True) is -1, and Math.Abs
                                                        ' turns it into 1. For example, bit 7 on USI 2,
                                                        ' module 5, type 12, memorized but not pending,
                                                        ' gives
                                                        ' "Interlock007USI02Module05Type012Pending1Memorized0Name"
                                                        ' followed by the name. A type above 999 or a
                                                        ' negative one widens its field and shifts
                                                        ' everything after it.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With

                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_ADC_24Bits_Class1_7_0)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_ADC_24Bits_Class1_7_0).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_ADC_24Bits_Class1_7_0)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' Only 5 entries, indices 0 to 4, for this form.
                                                For i As Integer = 0 To 4
                                                    ' This is the same pending-or-memorized test as in
                                                    ' the first case. With indices 0 to 4, an ADC window
                                                    ' adds at most five lines, Interlock000 to
                                                    ' Interlock004.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ' The ADC form's own InterlocklistControl receives
                                                        ' the index. As in every other case, after the loop
                                                        ' it keeps the last listed index.
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ' -1 is passed here as in every case that uses the
                                                        ' InterlocklistControlVII or
                                                        ' InterlocklistControlVII_7_1 type. How the value is
                                                        ' used is decided inside that control.
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        ' Example for an ADC window on USI 0, module 3, with
                                                        ' entry 4 both pending and memorized. Both negative
                                                        ' flags are False and CInt gives 0, so the line
                                                        ' reads "Interlock004USI00Module03Type", then the
                                                        ' three-digit type, then "Pending0Memorized0Name"
                                                        ' and the name.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_PSMIIPortA_7_0)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_PSMIIPortA_7_0).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_PSMIIPortA_7_0)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' 32 entries, indices 0 to 31.
                                                For i As Integer = 0 To 31
                                                    ' PSMII 7_0 checks all 32 entries on every live
                                                    ' tick, even when none is active. A window with no
                                                    ' interlocks still costs 32 flag tests but adds no
                                                    ' line.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ' The index is set before the read for the same
                                                        ' reason as in the first case. Without it, the line
                                                        ' would print the type and name for whatever index
                                                        ' the control held before.
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ' The entry flags are read straight from the form's
                                                        ' FriendClass_strctInterlockData. Type and name come
                                                        ' from the control after this call.
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        ' A pending-only entry: bInterlockNotPending False
                                                        ' gives 0 and bInterlockNotMemorized True gives 1,
                                                        ' so the flags print as "Pending0Memorized1".
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_PSMIIPortA_7_1)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_PSMIIPortA_7_1).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_PSMIIPortA_7_1)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' The same 32 entries as the 7_0 form.
                                                For i As Integer = 0 To 31
                                                    ' PSMII 7_1 uses the InterlocklistControlVII type
                                                    ' like 7_0, so its loop body is the same. Only the
                                                    ' cast target differs.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ' The holder is assigned again on every matching
                                                        ' slot. When several PSMII 7_1 windows are open,
                                                        ' each slot writes to the control taken from its own
                                                        ' form.
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ' This is called only for listed entries. Indices
                                                        ' that are neither pending nor memorized never reach
                                                        ' the control.
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        ' For index 31 on USI 11, module 8, the prefix is
                                                        ' "Interlock031USI11Module08". These are the largest
                                                        ' values this case produces, and they still fit the
                                                        ' D3 and D2 widths exactly.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_PSMIIPortA_7_2)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII_7_1 = DirectCast(frm_CurrentForm, frm_PSMIIPortA_7_2).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_PSMIIPortA_7_2)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' Version 7_2 reads through the
                                                ' InterlocklistControlVII_7_1 control type, still
                                                ' with 32 entries.
                                                For i As Integer = 0 To 31
                                                    ' PSMII 7_2 is the first PSMII version read through
                                                    ' InterlocklistControlVII_7_1. Its flag test is
                                                    ' unchanged.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ' The index goes to the InterlocklistControlVII_7_1
                                                        ' holder, which was assigned from this form's
                                                        ' control just above the loop.
                                                        ilist_InterlocklistControlVII_7_1.piInterlockBitIndex = i
                                                        ' The same -1 argument as in the
                                                        ' InterlocklistControlVII cases.
                                                        ilist_InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)
                                                        ' Type and name in this line are read from the same
                                                        ' 7_1 holder that was filled for this slot, so they
                                                        ' match index i.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII_7_1.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_SCMIIIPortA_7_0)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_0).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_0)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' 32 entries for 7_0; versions 7_1 to 7_3 below use
                                                ' 40.
                                                For i As Integer = 0 To 31
                                                    ' SCMIII 7_0 stops at index 31. Entries 32 to 39,
                                                    ' which the later SCMIII versions walk, are never
                                                    ' looked at for this version.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        ' For index 9 on USI 1, module 0, the prefix is
                                                        ' "Interlock009USI01Module00". D3 and D2 pad it with
                                                        ' leading zeros.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_SCMIIIPortA_7_1)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_1).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_1)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' 40 entries, indices 0 to 39.
                                                For i As Integer = 0 To 39
                                                    ' SCMIII 7_1 extends the walk to 40 entries, so its
                                                    ' lines can run up to Interlock039.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        ' Index 39 still fits the three-digit Interlock
                                                        ' field. So does 63, the widest index of any case in
                                                        ' this handler.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_SCMIIIPortA_7_2)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_2).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_2)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' 40 entries, the same as 7_1.
                                                For i As Integer = 0 To 39
                                                    ' SCMIII 7_2 keeps the 7_1 bound of 39 and the
                                                    ' InterlocklistControlVII type.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_SCMIIIPortA_7_3)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII_7_1 = DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_3).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_SCMIIIPortA_7_3)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' 40 entries, read through the
                                                ' InterlocklistControlVII_7_1 control type.
                                                For i As Integer = 0 To 39
                                                    ' SCMIII 7_3 keeps 40 entries but reads through the
                                                    ' 7_1 control type, like PSMII 7_2.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII_7_1.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)
                                                        ' The line is built from the 7_1 holder in the same
                                                        ' format as every typed case. From the list alone, a
                                                        ' reader cannot tell which control type produced a
                                                        ' line.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII_7_1.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_SCMIIPortA)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControl = DirectCast(frm_CurrentForm, frm_SCMIIPortA).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_SCMIIPortA)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' This form uses the InterlocklistControl type,
                                                ' whose ReadInterlockDataFromInterlockList takes no
                                                ' argument; 32 entries.
                                                For i As Integer = 0 To 31
                                                    ' SCMII uses the plain InterlocklistControl type.
                                                    ' Its flag test matches the other cases.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ' The plain control also has piInterlockBitIndex,
                                                        ' which is set before its read as in the other
                                                        ' cases.
                                                        ilist_InterlocklistControl.piInterlockBitIndex = i
                                                        ilist_InterlocklistControl.ReadInterlockDataFromInterlockList()
                                                        ' Apart from the holder, this line is the same as in
                                                        ' the other cases, so SCMII entries share the
                                                        ' fixed-width format.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControl.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControl.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_SR_InjSeptaPortA_7_0)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII_7_1 = DirectCast(frm_CurrentForm, frm_SR_InjSeptaPortA_7_0).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_SR_InjSeptaPortA_7_0)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                                ' This form's interlocks are requested with
                                                ' FSP004_ModuleInterlocks_USI_Slave_1 instead of
                                                ' FSP004_ModuleInterlocks; 32 entries.
                                                For i As Integer = 0 To 31
                                                    ' SR injection septa 7_0 walks 32 entries with the
                                                    ' 7_1 control type, and its interlocks were
                                                    ' requested under the USI_Slave_1 name just above.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII_7_1.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII_7_1.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_SR_InjSeptaPortA_7_1)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII_7_1 = DirectCast(frm_CurrentForm, frm_SR_InjSeptaPortA_7_1).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_SR_InjSeptaPortA_7_1)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                                ' 40 entries for 7_1, also requested through the
                                                ' USI_Slave_1 name.
                                                For i As Integer = 0 To 39
                                                    ' Version 7_1 of this form walks 40 entries, indices
                                                    ' 0 to 39, with the same control type as 7_0.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII_7_1.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII_7_1.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_TS1MU1PortA_7_0)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_TS1MU1PortA_7_0).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_TS1MU1PortA_7_0)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                                ' All TS1MU1 forms request through
                                                ' FSP004_ModuleInterlocks_USI_Slave_1 and walk 32
                                                ' entries.
                                                For i As Integer = 0 To 31
                                                    ' TS1MU1 7_0 pairs the InterlocklistControlVII type
                                                    ' with the USI_Slave_1 request.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_TS1MU1PortA_7_1)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII = DirectCast(frm_CurrentForm, frm_TS1MU1PortA_7_1).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_TS1MU1PortA_7_1)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                                ' TS1MU1 7_1 keeps 32 entries and the
                                                ' InterlocklistControlVII type. 7_2 below moves to
                                                ' the 7_1 control type.
                                                For i As Integer = 0 To 31
                                                    ' This is the pending-or-memorized test used
                                                    ' elsewhere. With Or, both flags are read even when
                                                    ' the first already decides the result. That only
                                                    ' costs an extra field read.
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ' The index comes first and the read second, the
                                                        ' same order as in every case.
                                                        ilist_InterlocklistControlVII.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII.ReadInterlockDataFromInterlockList(-1)
                                                        ' An entry that is both pending and memorized prints
                                                        ' "Pending0Memorized0", because both negative flags
                                                        ' are False and CInt(False) is 0.
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------
                                        Case GetType(frm_TS1MU1PortA_7_2)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControlVII_7_1 = DirectCast(frm_CurrentForm, frm_TS1MU1PortA_7_2).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_TS1MU1PortA_7_2)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks_USI_Slave_1", "")
                                                ' TS1MU1 7_2 stays at 32 entries but reads through
                                                ' InterlocklistControlVII_7_1.
                                                For i As Integer = 0 To 31
                                                    If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                            Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                        ilist_InterlocklistControlVII_7_1.piInterlockBitIndex = i
                                                        ilist_InterlocklistControlVII_7_1.ReadInterlockDataFromInterlockList(-1)
                                                        ' This is the same fixed-width line. For index 20 on
                                                        ' USI 3, module 7, it starts
                                                        ' "Interlock020USI03Module07".
                                                        lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                     "USI" & iUSINr.ToString("D2") & _
                                                                                     "Module" & iModuleNr.ToString("D2") & _
                                                                                     "Type" & ilist_InterlocklistControlVII_7_1.piInterlockType.ToString("D3") & _
                                                                                     "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                     "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                     "Name" & ilist_InterlocklistControlVII_7_1.psInterlockTFTDisplayedName)
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------     
                                        Case GetType(frm_WMEPSU)
                                            '----------------------------------------------------------------------------------------------
                                            ilist_InterlocklistControl = DirectCast(frm_CurrentForm, frm_WMEPSU).InterlocklistControl
                                            '----------------------------------------------------------------------------------------------
                                            With DirectCast(frm_CurrentForm, frm_WMEPSU)
                                                '--------------------------------------------------------------------------------------------------
                                                'Read interlocks from module
                                                mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP004_ModuleInterlocks", "")
                                                ' 64 entries, the widest range here. An index whose
                                                ' iInterlockType is 0 or negative is skipped before
                                                ' the flags are checked, so unused slots never
                                                ' appear even if their flags read as pending or
                                                ' memorized.
                                                For i As Integer = 0 To 63
                                                    ' The filter uses iInterlockType from the form's own
                                                    ' data. The Type printed below is piInterlockType
                                                    ' from the control after its read, so the two come
                                                    ' from different places. An entry with
                                                    ' iInterlockType 0 and both flags False is still
                                                    ' skipped.
                                                    If .FriendClass_strctInterlockData(i).iInterlockType > 0 Then
                                                        ' The flag test runs only for entries with a
                                                        ' positive type. Both tests must pass before a line
                                                        ' is added.
                                                        If Not .FriendClass_strctInterlockData(i).bInterlockNotPending Or _
                                                Not .FriendClass_strctInterlockData(i).bInterlockNotMemorized Then
                                                            ' InterlocklistControl type again, so the read takes
                                                            ' no argument.
                                                            ilist_InterlocklistControl.piInterlockBitIndex = i
                                                            ilist_InterlocklistControl.ReadInterlockDataFromInterlockList()
                                                            ' With 64 slots, the Interlock field reaches
                                                            ' Interlock063, which is still three digits.
                                                            lb_RemoteControl_InterlockList.Items.Add("Interlock" & i.ToString("D3") & _
                                                                                         "USI" & iUSINr.ToString("D2") & _
                                                                                         "Module" & iModuleNr.ToString("D2") & _
                                                                                         "Type" & ilist_InterlocklistControl.piInterlockType.ToString("D3") & _
                                                                                         "Pending" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotPending)).ToString("0") & _
                                                                                         "Memorized" & Math.Abs(CInt(.FriendClass_strctInterlockData(i).bInterlockNotMemorized)).ToString("0") & _
                                                                                         "Name" & ilist_InterlocklistControl.psInterlockTFTDisplayedName)
                                                        End If
                                                    End If
                                                Next
                                                '--------------------------------------------------------------------------------------------------
                                            End With
                                            '----------------------------------------------------------------------------------------------       
                                        Case Else
                                            ' A form not matched above contributes only if it
                                            ' implements
                                            ' Iplst_AllCurrentlyPendingOrMemorizedInterlocks. Any
                                            ' other form type adds nothing, not even a Failed
                                            ' line.
                                            If frm_CurrentForm.GetType.GetInterfaces.Contains(GetType(Iplst_AllCurrentlyPendingOrMemorizedInterlocks)) Then
                                                ' The list created here is replaced on the next line
                                                ' by the one the form returns. The lines added below
                                                ' come from the form's list.
                                                Dim plst_InterlocksFromAllModules As New List(Of String)
                                                ' TryCast cannot give Nothing here, because the
                                                ' interface check has passed. If the property itself
                                                ' returns Nothing, Count below throws and the catch
                                                ' handles it.
                                                plst_InterlocksFromAllModules = TryCast(frm_CurrentForm, Iplst_AllCurrentlyPendingOrMemorizedInterlocks).plst_AllCurrentlyPendingOrMemorizedInterlocks
                                                ' For an empty list, Count - 1 is -1, so the loop
                                                ' body does not run. A list of three strings adds
                                                ' three lines, in the list's own order, after the
                                                ' lines from earlier slots.
                                                For lstidx As Integer = 0 To plst_InterlocksFromAllModules.Count - 1
                                                    ' These strings are added exactly as supplied, so
                                                    ' their format is whatever that form builds, not the
                                                    ' fixed-width layout above. An empty list adds
                                                    ' nothing.
                                                    lb_RemoteControl_InterlockList.Items.Add(plst_InterlocksFromAllModules(lstidx))
                                                Next
                                            End If
                                    End Select
                                Else
                                    ' For USI 2, module 5, the line reads
                                    ' "FailedUSI02Module05NameModule missmatch on USI 02 Module
                                    ' 05".
                                    lb_RemoteControl_InterlockList.Items.Add("Failed" & "USI" & iUSINr.ToString("D2") & "Module" & iModuleNr.ToString("D2") & _
                                                                             "NameModule missmatch on USI " & iUSINr.ToString("D2") & " Module " & iModuleNr.ToString("D2"))
                                End If
                            End If
                        Next

                    Next
                End If
            End If
        Catch ex As Exception
            ' A Windows Forms timer ticks on the UI thread, so a message box that pumps messages
            ' would let further ticks enter this handler and stack up more messages. Stopping the
            ' timer first prevents that. It is switched back on unconditionally, so a persistent
            ' fault is reported again one second after each dismissal. If ShowMsg itself throws,
            ' the timer stays off.
            Timer1s.Enabled = False
            ' Reports the exception with this control and its timer event named as the source,
            ' using the Critical image. While the dialog is shown the timer is off, so the
            ' keep-alive countdown at the top of this handler also pauses.
            ShowMsg(ex, "uc_MFURemoteControl - Timer.Tick", ShowMessage.ShowMsgImage.Critical)
            ' Turning the timer on again starts a fresh interval, so the next tick comes one full
            ' interval after the dialog closes.
            Timer1s.Enabled = True
        End Try
    End Sub

End Class
End Namespace
