' Turns clicks in the static remote-control panel into write requests for a power supply module,
' and keeps the set-value inputs and the interlock list readable. Every device write is a "WR"
' USICommunication raised through evt_WriteIntoUSBSendBuffer and addressed with iParentUSINr and
' iParentModuleNr, so whoever handles that event decides when and how it goes out. Before set
' values A to D are converted and queued, they pass through the shared Leave handler, which checks
' their range and formats them. Their unit letters come from the boxes that the set-value region
' edits. Current limits and default units are read from the "TabPSUData" tab of the parent form,
' and the interlock list is owner-drawn from tagged strings into fixed pixel columns.
Option Explicit On
Option Infer Off
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports ACU_Controls.GlobaleElemente
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class uc_MFURemoteControl
    Inherits UserControl

#Region "Static remote control - button actions"

    ''' <summary>
    ''' Queues three writes to FSP010_ModuleCommands: 0, then command value 2, then 0 again, so the
    ''' sequence begins and ends with 0. Nothing is sent unless the parent form has finished loading
    ''' and the USB device is open; otherwise the click is ignored. After the writes are raised,
    ''' iMFUCommandNOPTimer is reloaded with ciMFUCommandNOPTimerMax.
    ''' </summary>
    Private Sub btn_RemoteControlPSU_OFF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_RemoteControlPSU_OFF.Click
        If (bParentFormCompletelyLoaded = True) And (ProjectWideVariables.bFT_DeviceOpen = True) Then
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP010_ModuleCommands", _
                                                        mod_Convert_LongToHexString(0, 2)))
            ' RaiseEvent calls its handlers synchronously in code order, so they receive the
            ' values 0, 2, 0 in exactly this order.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP010_ModuleCommands", _
                                                        mod_Convert_LongToHexString(2, 2)))
            ' The closing 0 brings the command register back to the value the sequence started
            ' with.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP010_ModuleCommands", _
                                                        mod_Convert_LongToHexString(0, 2)))
            ' This is set only after all three writes are raised, and this file never reads the
            ' field.
            iMFUCommandNOPTimer = ciMFUCommandNOPTimerMax
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 0, command, 0 framing as the OFF button, with command value 3. The guard and
    ''' the timer reload are identical, so any change to the framing has to be made in both
    ''' handlers.
    ''' </summary>
    Private Sub btn_RemoteControlPSU_RESET_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_RemoteControlPSU_RESET.Click
        If (bParentFormCompletelyLoaded = True) And (ProjectWideVariables.bFT_DeviceOpen = True) Then
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP010_ModuleCommands", _
                                                        mod_Convert_LongToHexString(0, 2)))
            ' Command value 3 sits between the two zero writes.
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP010_ModuleCommands", _
                                                        mod_Convert_LongToHexString(3, 2)))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP010_ModuleCommands", _
                                                        mod_Convert_LongToHexString(0, 2)))
            iMFUCommandNOPTimer = ciMFUCommandNOPTimerMax
        End If
    End Sub

    ''' <summary>
    ''' A right-click toggles the button between LightYellow and the normal system colour. The
    ''' colour itself is the flag, and a message appears only when switching to yellow. Any other
    ''' mouse button validates the text box and then queues set value A to FSP030_SetValue_A. With
    ''' unit "V" the typed number is sent as it is; with any other unit it is first divided by a
    ''' tenth of the Imax value from the PSU data tab. Example: with Imax 100 and 25 typed, 25 / 10
    ''' = 2.5, the same figure a 2.5 V entry would send.
    ''' </summary>
    Private Sub btn_RemoteControlSetAndSendSetValueA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_RemoteControlSetAndSendSetValueA.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If btn_RemoteControlSetAndSendSetValueA.BackColor = Color.LightYellow Then
                btn_RemoteControlSetAndSendSetValueA.BackColor = System.Drawing.SystemColors.Control
                ' Setting UseVisualStyleBackColor back to True lets the themed look replace the
                ' plain Control colour, so the unmarked button looks as it did before it was
                ' marked.
                btn_RemoteControlSetAndSendSetValueA.UseVisualStyleBackColor = True
            Else
                ShowMsg("Set value A will also be saved in flash memory.")
                btn_RemoteControlSetAndSendSetValueA.BackColor = System.Drawing.Color.LightYellow
            End If
        Else
            ' Passing Nothing as e does no harm because the Leave handler never reads e. That
            ' handler rewrites the text through the range check before it is parsed here, so the
            ' number sent matches what the box shows.
            tbo_RemoteControlSetValue_X_Leave(tbo_RemoteControlSetValue_A, Nothing)
            ' The comparison is exact and case-sensitive, so only "V" takes the unscaled path.
            If tbo_SetValue_PhysicalQuantity_A.Text = "V" Then
                ' The five trailing conversion arguments are the same in every set-value write in
                ' this file, so voltages and scaled currents are encoded the same way.
                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP030_SetValue_A", _
                                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_RemoteControlSetValue_A.Text), _
                                                                                      6, _
                                                                                      11, _
                                                                                      -11, _
                                                                                      32, _
                                                                                      5.122274161577754E-09)))
            Else
                ' The Try covers the parent-form lookup and the parsing of Imax. Any exception
                ' raised while the arguments are built is shown in a message, and then no write is
                ' queued.
                Try
                    ' ParentForm is Nothing while the control is not placed on a form.
                    Dim frmParent As Form = Me.ParentForm
                    ' A zero Imax does not throw in this division, because Double division yields
                    ' an infinite or NaN quotient, and that quotient is what gets handed to the
                    ' conversion.
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                                iParentUSINr, _
                                                                iParentModuleNr, _
                                                                "FSP030_SetValue_A", _
                                                                mod_Convert_DoubleToHexString((mod_Convert_StringToDouble(tbo_RemoteControlSetValue_A.Text) / _
                                                                                              (mod_Convert_StringToDouble(mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_ImaxPositive")) / 10)), _
                                                                                              6, _
                                                                                              11, _
                                                                                              -11, _
                                                                                              32, _
                                                                                              5.122274161577754E-09)))
                Catch ex As Exception
                    ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFURemoteControl - btn_RemoteControlSetAndSendValueA.MouseDown")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the A handler, for set value B and register FSP031_SetValue_B. The four
    ''' set-value handlers differ only in the letter, the register name, and the loaded-and-open
    ''' guard that C and D add.
    ''' </summary>
    Private Sub btn_RemoteControlSetAndSendSetValueB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_RemoteControlSetAndSendSetValueB.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If btn_RemoteControlSetAndSendSetValueB.BackColor = Color.LightYellow Then
                btn_RemoteControlSetAndSendSetValueB.BackColor = System.Drawing.SystemColors.Control
                btn_RemoteControlSetAndSendSetValueB.UseVisualStyleBackColor = True
            Else
                ShowMsg("Set value B will also be saved in flash memory.")
                btn_RemoteControlSetAndSendSetValueB.BackColor = System.Drawing.Color.LightYellow
            End If
        Else
            ' Validates box B before it is parsed, as in the A handler.
            tbo_RemoteControlSetValue_X_Leave(tbo_RemoteControlSetValue_B, Nothing)
            If tbo_SetValue_PhysicalQuantity_B.Text = "V" Then
                RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                        iParentUSINr, _
                                                        iParentModuleNr, _
                                                        "FSP031_SetValue_B", _
                                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_RemoteControlSetValue_B.Text), _
                                                                                      6, _
                                                                                      11, _
                                                                                      -11, _
                                                                                      32, _
                                                                                      5.122274161577754E-09)))
            Else
                Try
                    Dim frmParent As Form = Me.ParentForm
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                                iParentUSINr, _
                                                                iParentModuleNr, _
                                                                "FSP031_SetValue_B", _
                                                                mod_Convert_DoubleToHexString((mod_Convert_StringToDouble(tbo_RemoteControlSetValue_B.Text) / _
                                                                                              (mod_Convert_StringToDouble(mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_ImaxPositive")) / 10)), _
                                                                                              6, _
                                                                                              11, _
                                                                                              -11, _
                                                                                              32, _
                                                                                              5.122274161577754E-09)))
                Catch ex As Exception
                    ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFURemoteControl - btn_RemoteControlSetAndSendValueB.MouseDown")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the A and B handlers, this one first requires a loaded parent form and an open
    ''' device. Until then both the right-click toggle and the send are ignored.
    ''' </summary>
    Private Sub btn_RemoteControlSetAndSendSetValueC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_RemoteControlSetAndSendSetValueC.MouseDown
        If (bParentFormCompletelyLoaded = True) And (ProjectWideVariables.bFT_DeviceOpen = True) Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If btn_RemoteControlSetAndSendSetValueC.BackColor = Color.LightYellow Then
                    btn_RemoteControlSetAndSendSetValueC.BackColor = System.Drawing.SystemColors.Control
                    btn_RemoteControlSetAndSendSetValueC.UseVisualStyleBackColor = True
                Else
                    ShowMsg("Set value C will also be saved in flash memory.")
                    btn_RemoteControlSetAndSendSetValueC.BackColor = System.Drawing.Color.LightYellow
                End If
            Else
                ' Box C is rewritten through the range check before it is read.
                tbo_RemoteControlSetValue_X_Leave(tbo_RemoteControlSetValue_C, Nothing)
                If tbo_SetValue_PhysicalQuantity_C.Text = "V" Then
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                            iParentUSINr, _
                                                            iParentModuleNr, _
                                                            "FSP032_SetValue_C", _
                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_RemoteControlSetValue_C.Text), _
                                                                                          6, _
                                                                                          11, _
                                                                                          -11, _
                                                                                          32, _
                                                                                          5.122274161577754E-09)))
                Else
                    Try
                        Dim frmParent As Form = Me.ParentForm
                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                                    iParentUSINr, _
                                                                    iParentModuleNr, _
                                                                    "FSP032_SetValue_C", _
                                                                    mod_Convert_DoubleToHexString((mod_Convert_StringToDouble(tbo_RemoteControlSetValue_C.Text) / _
                                                                                                  (mod_Convert_StringToDouble(mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_ImaxPositive")) / 10)), _
                                                                                                  6, _
                                                                                                  11, _
                                                                                                  -11, _
                                                                                                  32, _
                                                                                                  5.122274161577754E-09)))
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFURemoteControl - btn_RemoteControlSetAndSendValueC.MouseDown")
                    End Try

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the C handler for set value D and register FSP033_SetValue_D, including the
    ''' loaded-and-open guard around both mouse branches.
    ''' </summary>
    Private Sub btn_RemoteControlSetAndSendSetValueD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_RemoteControlSetAndSendSetValueD.MouseDown
        If (bParentFormCompletelyLoaded = True) And (ProjectWideVariables.bFT_DeviceOpen = True) Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If btn_RemoteControlSetAndSendSetValueD.BackColor = Color.LightYellow Then
                    btn_RemoteControlSetAndSendSetValueD.BackColor = System.Drawing.SystemColors.Control
                    btn_RemoteControlSetAndSendSetValueD.UseVisualStyleBackColor = True
                Else
                    ShowMsg("Set value D will also be saved in flash memory.")
                    btn_RemoteControlSetAndSendSetValueD.BackColor = System.Drawing.Color.LightYellow
                End If
            Else
                tbo_RemoteControlSetValue_X_Leave(tbo_RemoteControlSetValue_D, Nothing)
                If tbo_SetValue_PhysicalQuantity_D.Text = "V" Then
                    RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                            iParentUSINr, _
                                                            iParentModuleNr, _
                                                            "FSP033_SetValue_D", _
                                                            mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_RemoteControlSetValue_D.Text), _
                                                                                          6, _
                                                                                          11, _
                                                                                          -11, _
                                                                                          32, _
                                                                                          5.122274161577754E-09)))
                Else
                    Try
                        Dim frmParent As Form = Me.ParentForm
                        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", _
                                                                    iParentUSINr, _
                                                                    iParentModuleNr, _
                                                                    "FSP033_SetValue_D", _
                                                                    mod_Convert_DoubleToHexString((mod_Convert_StringToDouble(tbo_RemoteControlSetValue_D.Text) / _
                                                                                                  (mod_Convert_StringToDouble(mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_ImaxPositive")) / 10)), _
                                                                                                  6, _
                                                                                                  11, _
                                                                                                  -11, _
                                                                                                  32, _
                                                                                                  5.122274161577754E-09)))
                    Catch ex As Exception
                        ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFURemoteControl - btn_RemoteControlSetAndSendValueD.MouseDown")
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the four set-value boxes and also called directly by the send buttons. It finds
    ''' the unit box with the same final letter, then rewrites the text through
    ''' mod_Strings_CheckAndFormatValue. The limits are ±11 for "V" and ±dMax_A for any other unit,
    ''' with format "0.00" and sValueName as the field name. It does nothing until the parent form
    ''' has finished loading. Any exception, such as a missing PSU data text box or unit box, is
    ''' shown in a message.
    ''' </summary>
    Private Sub tbo_RemoteControlSetValue_X_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_RemoteControlSetValue_A.Leave, _
                                                                                                               tbo_RemoteControlSetValue_B.Leave, _
                                                                                                               tbo_RemoteControlSetValue_C.Leave, _
                                                                                                               tbo_RemoteControlSetValue_D.Leave
        Try
            If bParentFormCompletelyLoaded Then
                Dim textboxSender As TextBox = DirectCast(sender, TextBox)
                ' sValueName is derived from the box name and passed on as the field name shown in
                ' range messages.
                Dim sValueName As String = mod_Functions_StringRight(textboxSender.Name, textboxSender.Name.Length - 4)

                Dim dMax_A As Double
                Dim frmParent As Form = Me.ParentForm
                ' dMax_A is computed even when the unit is "V", so a missing or unparsable Imax
                ' field makes voltage entries fail here too. Example: Imax 100 gives 100 / 10 * 11
                ' = 110, limiting currents to -110 through 110.
                dMax_A = (mod_Convert_StringToDouble(mod_Functions_FindTextBoxAndReturnItsValue(frmParent, "TabPSUData", "tbo_ImaxPositive")) / 10) * 11      'The maximum output current of the PSU equals 11 Volts (I_Max/10)
                ' Looking up Me.Controls by name searches only the direct children of this
                ' control, so the unit boxes must sit directly on it. If none matches, the indexer
                ' returns Nothing, reading Text throws, and the Catch reports it.
                If DirectCast(Me.Controls(("tbo_SetValue_PhysicalQuantity_" + mod_Functions_StringRight(textboxSender.Name, 1))), TextBox).Text = "V" Then
                    textboxSender.Text = mod_Strings_CheckAndFormatValue(textboxSender.Text, _
                                                 11, _
                                                 -11, _
                                                 "The set value must not", _
                                                 "V", _
                                                 "0.00", _
                                                 sValueName, _
                                                 False)
                Else
                    ' Current limits scale with Imax by the same factor as the 11 V limit. After
                    ' the division by Imax/10 in the send buttons, a current at its limit
                    ' therefore maps to 11 as well; for example, 110 A / 10 = 11.
                    textboxSender.Text = mod_Strings_CheckAndFormatValue(textboxSender.Text, _
                                                 dMax_A, _
                                                 dMax_A * -1, _
                                                 "The set value must not", _
                                                 "A", _
                                                 "0.00", _
                                                 sValueName, _
                                                 False)
                End If

            End If
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFURemoteControl - tbo_RemoteControlSetValue_X.Leave")
        End Try
    End Sub

    ''' <summary>
    ''' Row colours of the interlock list, one per interlock type it draws.
    ''' </summary>
    Private Shared ReadOnly BackColorAnalogInterlock As System.Drawing.Color = System.Drawing.Color.LightSkyBlue
    Private Shared ReadOnly BackColorAnalogSoftwareInterlock As System.Drawing.Color = System.Drawing.Color.LightCyan
    Private Shared ReadOnly BackColorDigitalInterlock As System.Drawing.Color = System.Drawing.Color.Khaki
    Private Shared ReadOnly BackColorDigitalSoftwareInterlock As System.Drawing.Color = System.Drawing.Color.LemonChiffon
    Private Shared ReadOnly BackColorDigitalOpticalInterlock As System.Drawing.Color = System.Drawing.Color.Plum
    Private Shared ReadOnly BackColorPulsedWaterInterlock As System.Drawing.Color = System.Drawing.Color.Aquamarine
    ''' <summary>
    ''' Any type code not listed in the draw handler's Select Case is drawn in LightGray.
    ''' </summary>
    Private Shared ReadOnly BackColorUndefinedInterlock As System.Drawing.Color = System.Drawing.Color.LightGray

    ''' <summary>
    ''' Owner-draws each interlock row from a string carrying the tags USI, Module, Interlock, Type,
    ''' Name, Pending and Memorized. Values are read at fixed widths after each tag: two characters
    ''' after USI and Module, three after Interlock and Type, one after Pending and Memorized.
    ''' Columns start at x 1, 95, 385, 475 and 530, with a border at 600. The header uses the same
    ''' positions, so widening a column means changing both sets of numbers. Strings containing
    ''' "Failed" get a coral full-width row, and any other string draws only grid lines.
    ''' </summary>
    Private Sub lb_RemoteControl_InterlockList_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lb_RemoteControl_InterlockList.DrawItem
        Dim sInterlockType As String
        Dim sTemp As String = vbNullString
        Dim colorColorForegroundText As Drawing.Color

        Dim color_InterlockType_AnalogInterlock As System.Drawing.Color = BackColorAnalogInterlock
        Dim color_InterlockType_AnalogSoftwareInterlock As System.Drawing.Color = BackColorAnalogSoftwareInterlock
        Dim color_InterlockType_DigitalInterlock As System.Drawing.Color = BackColorDigitalInterlock
        Dim color_InterlockType_DigitalSoftwareInterlock As System.Drawing.Color = BackColorDigitalSoftwareInterlock
        Dim color_InterlockType_DigitalOpticalInterlock As Drawing.Color = BackColorDigitalOpticalInterlock
        Dim color_InterlockType_PulsedWaterInterlock As Drawing.Color = BackColorPulsedWaterInterlock
        Dim color_InterlockType_UndefinedInterlock As System.Drawing.Color = BackColorUndefinedInterlock
        Dim colorBackColor As Drawing.Color

        Dim iDot As Integer
        Dim iHeightDiv2 As Integer
        Dim iHeightTimes2 As Integer

        Dim brushForegroundText As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(colorColorForegroundText)

        'Overlay colors and colors, used in the list of interlocks

        Dim solidBrushBlack As System.Drawing.SolidBrush = _
            New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' The fill brush is reused by changing its Color before each fill, so only three brushes
        ' are created per call.
        Dim solidBrushFill As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' The Finally disposes all three brushes on every exit. That includes the early Return for
        ' a negative index and any parse exception, which is not caught here and leaves the
        ' handler.
        Try

        Dim listBoxSender As ListBox = DirectCast(sender, ListBox)

        ' The index is -1 when there is no item to draw, so nothing is parsed in that case.
        If (e.Index < 0) Then
            Return
        End If

        With e.Graphics


            ' Item 0 also paints the column header into its own bounds, starting at y 0 and
            ' spanning the whole list width. Its data, like every item's, is drawn one row lower.
            If (e.Index = 0) Then
                ' Draw the background of the item

                .FillRectangle(System.Drawing.Brushes.AntiqueWhite, _
                               0, _
                               0, _
                               listBoxSender.Width, _
                               e.Bounds.Height)

                ' Print text
                .DrawString("USI/Mod./Bit", _
                            e.Font, _
                            solidBrushBlack, _
                            1, _
                            3)
                .DrawString("Interlock name", _
                            e.Font, _
                            solidBrushBlack, _
                            95, _
                            3)
                .DrawString("Interlock type", _
                            e.Font, _
                            solidBrushBlack, _
                            385, _
                            3)
                .DrawString("pending", _
                            e.Font, _
                            solidBrushBlack, _
                            475, _
                            3)
                .DrawString("memorized", _
                            e.Font, _
                            solidBrushBlack, _
                            530, _
                            3)

                .DrawLine(System.Drawing.Pens.Gray, _
                          95, _
                          e.Bounds.Top, _
                          95, _
                          e.Bounds.Bottom)
                .DrawLine(System.Drawing.Pens.Gray, _
                          385, _
                          e.Bounds.Top, _
                          385, _
                          e.Bounds.Bottom)
                .DrawLine(System.Drawing.Pens.Gray, _
                          475, _
                          e.Bounds.Top, _
                          475, _
                          e.Bounds.Bottom)
                .DrawLine(System.Drawing.Pens.Gray, _
                          530, _
                          e.Bounds.Top, _
                          530, _
                          e.Bounds.Bottom)
                .DrawLine(System.Drawing.Pens.Gray, _
                          600, _
                          e.Bounds.Top, _
                          600, _
                          e.Bounds.Bottom)
                .DrawLine(System.Drawing.Pens.LightGray, _
                          0, _
                          e.Bounds.Top, _
                          e.Bounds.Width, _
                          e.Bounds.Top)

            End If

            ' Each row's content is drawn in the band below its own bounds. Fills start at Top +
            ' Height, text starts 3 pixels lower, and grid lines run from Top to Bottom + Height.
            ' Example: Top 20 and Height 15 put the fill at y 35, the text at y 38, and the lines
            ' from 20 to 50. This offset leaves the first band free for the header.
            iDot = e.Bounds.Top + e.Bounds.Height + 3
            iHeightTimes2 = e.Bounds.Bottom + e.Bounds.Height
            iHeightDiv2 = e.Bounds.Top + e.Bounds.Height

            ' The tag search below works on this string form of the item.
            sTemp = (CType(Me.lb_RemoteControl_InterlockList.Items(e.Index), String))

            ' "Interlock" is tested before "Failed", so a string containing both is drawn as an
            ' interlock row.
            If sTemp.Contains("Interlock") Then
                ' The type code is the three characters after the first "Type". For example,
                ' "Type006" reads "006", converts to 6, and selects the analog-software colour.
                ' Non-numeric characters make Convert.ToInt32 throw.
                Dim iIndex As Integer = (sTemp.IndexOf("Type") + 4)

                Select Case Convert.ToInt32(sTemp.Substring(iIndex, 3))
                    Case 1
                        colorBackColor = color_InterlockType_AnalogInterlock
                        sInterlockType = "analog"
                    Case 6
                        colorBackColor = color_InterlockType_AnalogSoftwareInterlock
                        sInterlockType = "analog software"
                    Case 2
                        colorBackColor = color_InterlockType_DigitalInterlock
                        sInterlockType = "digital electrical"
                    Case 7
                        colorBackColor = color_InterlockType_DigitalSoftwareInterlock
                        sInterlockType = "digital software"
                    Case 3
                        colorBackColor = color_InterlockType_DigitalOpticalInterlock
                        sInterlockType = "digital optical"
                    Case 4
                        colorBackColor = color_InterlockType_PulsedWaterInterlock
                        sInterlockType = "pulsed water"
                    Case Else
                        colorBackColor = color_InterlockType_UndefinedInterlock
                        sInterlockType = "undefined"
                End Select

                solidBrushFill.Color = colorBackColor
                ' The type colour fills x 0 to 475 only; the pending and memorized cells get their
                ' own fills.
                .FillRectangle(solidBrushFill, _
                               0, _
                               iHeightDiv2, _
                               475, _
                               e.Bounds.Height)

                Dim indexOfUSI As Integer = sTemp.IndexOf("USI") + 3
                Dim indexOfModule As Integer = sTemp.IndexOf("Module") + 6
                Dim indexOfInterlock As Integer = sTemp.IndexOf("Interlock") + 9
                ' The interlock number is shown twice: as its three raw characters and, in braces,
                ' as three hex digits. For example, "042" becomes 42 and is shown as "{02A}".
                Dim Interlock_Nr As Integer = Convert.ToInt32(sTemp.Substring(indexOfInterlock, 3))

                .DrawString(sTemp.Substring(indexOfUSI, 2) + " / " + sTemp.Substring(indexOfModule, 2) + " / " + sTemp.Substring(indexOfInterlock, 3) _
                                + " {" + Interlock_Nr.ToString("X3") + "}", _
                            e.Font, _
                            solidBrushBlack, _
                            1, _
                            iDot)

                iIndex = Convert.ToInt32(sTemp.IndexOf("Name")) + 4
                ' Everything from after "Name" to the end of the string is drawn as the name, so
                ' any tag placed after Name would also appear in the name column.
                .DrawString(sTemp.Substring(iIndex, sTemp.Length - iIndex), _
                            e.Font, _
                            solidBrushBlack, _
                            95, _
                            iDot)

                .DrawString(sInterlockType, _
                            e.Font, _
                            solidBrushBlack, _
                            385, _
                            iDot)

                ' Only the single character after "Pending" is checked. A "1" gives a light-green
                ' 55-pixel cell reading "no"; any other character gives a light-coral cell reading
                ' "yes".
                iIndex = sTemp.IndexOf("Pending") + 7

                If sTemp.Substring(iIndex, 1) = "1" Then
                    solidBrushFill.Color = ProjectWideConstants.cColorLightGreen
                    .FillRectangle(solidBrushFill, _
                                   475, _
                                   iHeightDiv2, _
                                   55, _
                                   e.Bounds.Height)

                    .DrawString("no", _
                                e.Font, _
                                solidBrushBlack, _
                                475, _
                                iDot)

                Else
                    solidBrushFill.Color = ProjectWideConstants.cColorLightCoral
                    .FillRectangle(solidBrushFill, _
                                   475, _
                                   iHeightDiv2, _
                                   55, _
                                   e.Bounds.Height)

                    .DrawString("yes", _
                                e.Font, _
                                solidBrushBlack, _
                                475, _
                                iDot)

                End If

                ' Memorized follows the same "1" rule, in a 70-pixel cell spanning 530 to 600 that
                ' meets the border line at 600.
                iIndex = sTemp.IndexOf("Memorized") + 9

                If sTemp.Substring(iIndex, 1) = "1" Then
                    solidBrushFill.Color = ProjectWideConstants.cColorLightGreen
                    .FillRectangle(solidBrushFill, _
                                   530, _
                                   iHeightDiv2, _
                                   70, _
                                   e.Bounds.Height)

                    .DrawString("no", _
                                e.Font, _
                                solidBrushBlack, _
                                530, _
                                iDot)
                Else
                    solidBrushFill.Color = ProjectWideConstants.cColorLightCoral
                    .FillRectangle(solidBrushFill, _
                                   530, _
                                   iHeightDiv2, _
                                   70, _
                                   e.Bounds.Height)

                    .DrawString("yes", _
                                e.Font, _
                                solidBrushBlack, _
                                530, _
                                iDot)

                End If

            ElseIf sTemp.Contains("Failed") Then
                ' Failed rows are filled in coral from x 1 across the full width, covering every
                ' column. The bit column shows "---" because no interlock number is read.
                solidBrushFill.Color = ProjectWideConstants.cColorLightCoral
                .FillRectangle(solidBrushFill, _
                               1, _
                               iHeightDiv2, _
                               e.Bounds.Width - 1, _
                               e.Bounds.Height)


                Dim indexOfUSI As Integer = sTemp.IndexOf("USI") + 3
                Dim indexOfModule As Integer = sTemp.IndexOf("Module") + 6
                Dim indexOfDevice As Integer = sTemp.IndexOf("Name") + 4

                .DrawString(sTemp.Substring(indexOfUSI, 2) + " / " + sTemp.Substring(indexOfModule, 2) + " / ---", _
                            e.Font, _
                            solidBrushBlack, _
                            1, _
                            iDot)

                ' The device text runs from after "Name" to the end of the string, as for
                ' interlock rows.
                .DrawString(sTemp.Substring(indexOfDevice, sTemp.Length - indexOfDevice), _
                            e.Font, _
                            solidBrushBlack, _
                            95, _
                            iDot)


            End If

            ' Grid lines are drawn for every non-negative index, including strings that matched
            ' neither tag, so the column layout stays continuous down the list.
            .DrawLine(System.Drawing.Pens.Gray, _
                95, _
                e.Bounds.Top, _
                95, _
                iHeightTimes2)
            .DrawLine(System.Drawing.Pens.Gray, _
                385, _
                e.Bounds.Top, _
                385, _
                iHeightTimes2)
            .DrawLine(System.Drawing.Pens.Gray, _
                475, _
                e.Bounds.Top, _
                475, _
                iHeightTimes2)
            .DrawLine(System.Drawing.Pens.Gray, _
                530, _
                e.Bounds.Top, _
                530, _
                iHeightTimes2)
            .DrawLine(System.Drawing.Pens.Gray, _
                600, _
                e.Bounds.Top, _
                600, _
                iHeightTimes2)
            ' The light-gray separator lies at Top + Height, which is the top of the band this
            ' row's content was drawn into.
            .DrawLine(System.Drawing.Pens.LightGray, _
                      0, _
                      e.Bounds.Top + e.Bounds.Height, _
                      e.Bounds.Width, _
                       e.Bounds.Top + e.Bounds.Height)

        End With

        Finally
            brushForegroundText.Dispose()
            solidBrushBlack.Dispose()
            solidBrushFill.Dispose()
        End Try
    End Sub

#End Region

#Region "Static remote control - set values"

    ''' <summary>
    ''' A double-click flips the unit box: "V" switches to this letter's default unit from the PSU
    ''' data tab, and anything else switches to "V". The next send reads the new unit, which decides
    ''' whether the value is scaled by Imax and which limits the Leave check applies.
    ''' </summary>
    Private Sub tbo_SetValue_PhysicalQuantity_X_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValue_PhysicalQuantity_A.DoubleClick, tbo_SetValue_PhysicalQuantity_B.DoubleClick, tbo_SetValue_PhysicalQuantity_C.DoubleClick, tbo_SetValue_PhysicalQuantity_D.DoubleClick
        Dim senderTextBox As TextBox = DirectCast(sender, TextBox)

        If senderTextBox.Text = "V" Then
            ' If the PSU data default for this letter is itself "V", the box stays "V".
            senderTextBox.Text = GetPhysicalQuantitiesFromParentForm(senderTextBox.Name)
        Else
            senderTextBox.Text = "V"
        End If

    End Sub

    ''' <summary>
    ''' Accepts only a single character among A, V, T, C and G, compared case-sensitively. Anything
    ''' else, including an empty box or a lower-case "a", shows a message and restores the default
    ''' unit from the PSU data tab. Example: "AV" fails on length, and "X" fails the character test.
    ''' </summary>
    Private Sub tbo_SetValue_PhysicalQuantity_X_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValue_PhysicalQuantity_A.Leave, tbo_SetValue_PhysicalQuantity_B.Leave, tbo_SetValue_PhysicalQuantity_C.Leave, tbo_SetValue_PhysicalQuantity_D.Leave
        Dim senderTextBox As TextBox = DirectCast(sender, TextBox)
        Dim sValueName As String = mod_Functions_StringRight(senderTextBox.Name, senderTextBox.Name.Length - 4)

        If (senderTextBox.Text.Length > 1) _
           Or ((senderTextBox.Text <> "A") _
           And (senderTextBox.Text <> "V") _
           And (senderTextBox.Text <> "T") _
           And (senderTextBox.Text <> "C") _
           And (senderTextBox.Text <> "G")) Then

            ShowMsg("It is not allowed to write more than one character in this field. " + _
                    "In addition, this character must be A, V, C, T, or G. The content of the field is set to the associated standard physical unit of the ""PSU data"" tab.", _
                    ShowMessage.ShowMsgImage.None, _
                    sValueName)
            ' Restoring from the PSU data tab keeps the box consistent with the unit that tab
            ' defines for the same letter.
            senderTextBox.Text = GetPhysicalQuantitiesFromParentForm(senderTextBox.Name)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the combo box for the set-value letter inside UserControl_MFUPSUData on the
    ''' "TabPSUData" tab of the parent form and returns the last character of its item text. Names
    ''' from both text-box families end in A to D, so either can be passed. A name ending in another
    ''' letter leaves the result at vbNullString, and exceptions are shown in a message and still
    ''' fall through to the return.
    ''' </summary>
    Friend Function GetPhysicalQuantitiesFromParentForm(ByVal sValueName As String) As String
        Dim sCurrentPhysicalQuantity As String = vbNullString

        Try
            Dim frmParent As Form = Me.ParentForm

            ' The last character of the name chooses the combo box; for example,
            ' "tbo_SetValue_PhysicalQuantity_C" selects cbo_SetValue_PhysicalQuantity_C.
            Select Case mod_Functions_StringRight(sValueName, 1)
                Case "A"
                    sCurrentPhysicalQuantity = mod_Functions_FindUserControlComboBoxAndReturnItsItem(frmParent, _
                                                                    "TabPSUData", _
                                                                    "UserControl_MFUPSUData", _
                                                                    "cbo_SetValue_PhysicalQuantity_A")
                Case "B"
                    sCurrentPhysicalQuantity = mod_Functions_FindUserControlComboBoxAndReturnItsItem(frmParent, _
                                                                    "TabPSUData", _
                                                                    "UserControl_MFUPSUData", _
                                                                    "cbo_SetValue_PhysicalQuantity_B")
                Case "C"
                    sCurrentPhysicalQuantity = mod_Functions_FindUserControlComboBoxAndReturnItsItem(frmParent, _
                                                                    "TabPSUData", _
                                                                    "UserControl_MFUPSUData", _
                                                                    "cbo_SetValue_PhysicalQuantity_C")
                Case "D"
                    sCurrentPhysicalQuantity = mod_Functions_FindUserControlComboBoxAndReturnItsItem(frmParent, _
                                                                    "TabPSUData", _
                                                                    "UserControl_MFUPSUData", _
                                                                    "cbo_SetValue_PhysicalQuantity_D")
            End Select
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFURemoteControl - GetPhysicalQuantitiesFromParentFrom")
        End Try

        ' Only the final character is returned, which is the single-letter form the unit boxes and
        ' the "V" comparisons expect.
        Return mod_Functions_StringRight(sCurrentPhysicalQuantity, 1)

    End Function

#End Region

End Class
End Namespace
