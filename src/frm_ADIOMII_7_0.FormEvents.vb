Imports System.Reflection

Imports ZedGraph
Imports System.Math
Imports ACU_Controls
Imports NationalInstruments.NI4882
Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form

#Region "Form Specific Eventhandlers"

#Region "Form Events"

#Region "Form_Closing"

    ''' <summary>
    ''' Handles the closing event of the form that opens this form to hide or close for the user.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is intercepted. Application exit, Task Manager and Windows shutdown
        ' fall through with no action, so the form closes without RemoveHandlers being called.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'When calling Application.Exit() form the code which will close everything but related to the sub routine code.
            Case CloseReason.TaskManagerClosing
                'When closing the system through the task manager.
            Case CloseReason.UserClosing
                'WHEN THE USER TRIES TO TERMINATE THE SOFTWARE, HE CAN DO THIS ONLY IN ADVANCED MODE.
                'MINIMIZE THE BASIC MODE CONFIGURATION SOFTWARE OTHERWISE.
                If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' Cancelling keeps the form and its runtime handlers alive, so it can be
                    ' restored later with its state intact; only minimizing happens here.
                    e.Cancel = True 'NOT CANCEL THE CLOSING TASK BUT MINIMIZE THE WINDOW
                    ' Minimizing rather than hiding keeps the window reachable from the taskbar.
                    Me.WindowState = FormWindowState.Minimized 'MINIMIZE THE WINDOW
                Else
                    'REMOVE VALUE CHANGED HANDLERS, THAT ARE ADDDED DYNAMICALLY AT RUNTIME...
                    RemoveHandlers()
                End If
                'RESET THE VARIABLE TO FALSE AGAIN 
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
                'When the user clicks the X in the top right corner or use alt + F4 to close it.
            Case CloseReason.WindowsShutDown
                'When the entire system shuts down (its clever i tell you).
        End Select
    End Sub

#End Region

#End Region

#Region "LiveView CheckBoxes CheckedChanged Event"


    ''' <summary>
    ''' One handler serves both live view checkboxes. Both get the colour and text change, but only
    ''' the environment checkbox clears the readings when it is switched off.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ControllerLiveView.CheckedChanged, chk_EnvironmentLiveView.CheckedChanged
        Dim currentchkBox As CheckBox

        ' DirectCast throws InvalidCastException if sender is not a CheckBox, so only CheckBox
        ' events may be wired to this handler.
        currentchkBox = DirectCast(sender, CheckBox)

        If currentchkBox.Checked = True Then
            'THE LIVEVIEW HAS BEEN ENABLED.
            'CHANGE THE BACKCOLOR TO LIGHTGREEN AND CHANGE THE TEXT.
            currentchkBox.BackColor = ProjectWideConstants.cColorLightGreen
            ' This text and the light green colour are what tell the user that readings are live,
            ' since the value labels themselves give no sign of it.
            currentchkBox.Text = "Live View Enabled"
        Else
            'THE LIVEVIEW HAS BEEN DISABLED.
            'CHANGE THE BACKCOLOR TO LIGHTCORAL FOR ERROR INDICATION AND CHANGE THE TEXT.
            currentchkBox.BackColor = ProjectWideConstants.cColorLightCoral
            ' Light coral marks the disabled state, and the text is changed to match before the
            ' labels are cleared below.
            currentchkBox.Text = "Live View Disabled"
        End If


        'RESET LABELS TO CORRECT DEFAULT BACKGROUND COLORS, WHEN THE MONITORING IS DISABLED.

        If currentchkBox.Name = "chk_EnvironmentLiveView" And currentchkBox.Checked = False Then
            ' The checkbox is matched by its Name string, so renaming the control in the designer
            ' silently stops this reset from running. Nothing is reset when live view is switched
            ' on; the readings stay as placeholders until new values are written.
            lbl_ModuleSerialNumber.Text = "- - -"
            'VOLTAGE VALUES
            'Physical V.
            lbl_ModuleDigitalPowerPos1_2V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos2_5V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos3_3V_Value.Text = "- - -"
            lbl_ModuleDigitalPowerPos5_0V_Value.Text = "- - -"
            'RESET BACKCOLORS OF V_VALUE CELLS TO STANDARD VALUE (WHITE).
            lbl_ModuleDigitalPowerPos1_2V_Value.BackColor = Color.White
            ' The digital and analog supply voltage cells default to white, unlike the temperature
            ' and status cells, which default to gray.
            lbl_ModuleDigitalPowerPos2_5V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos3_3V_Value.BackColor = Color.White
            lbl_ModuleDigitalPowerPos5_0V_Value.BackColor = Color.White

            'Analog V.
            lbl_ModuleAnalogPowerPos5_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos12_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerNeg12_0V_Value.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V_Value.Text = "- - -"
            'RESET BACKCOLORS OF V_VALUE CELLS TO STANDARD VALUE (WHITE).
            lbl_ModuleAnalogPowerPos2_75V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos5_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerPos12_0V_Value.BackColor = Color.White
            lbl_ModuleAnalogPowerNeg12_0V_Value.BackColor = Color.White

            'COMPARATOR OVERTEMPERATURE VALUES
            lbl_ComparatorInputPositive.Text = "- - -"
            lbl_ComparatorInputNegative.Text = "- - -"
            lbl_ComparatorThresholdPositive.Text = "- - -"
            lbl_ComparatorThresholdNegative.Text = "- - -"

            'TEMPERATURE VALUES 
            lbl_EnvironmentTemperatureValue.Text = "- - -"
            lbl_DigitalRegulatorTemperatureValue.Text = "- - -"
            lbl_AnalogRegulatorTemperatureValue.Text = "- - -"

            'RESET BACKCOLORS OF VALUE CELLS TO ACUCOLORGRAYBACK
            lbl_EnvironmentTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            ' FromArgb(224, 224, 224) is the default gray for these cells. The CType to Byte and
            ' back to Integer leaves 224 unchanged, since it lies within the byte range 0 to 255.
            lbl_DigitalRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_AnalogRegulatorTemperatureValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

            ' Only the text of the ADC and analog input labels is reset here; their backcolours
            ' are left as they are.
            lbl_ActualValueADC.Text = "- - -"
            lbl_AnalogInputValueA.Text = "- - -"
            lbl_AnalogInputValueB.Text = "- - -"
            lbl_AnalogInputValueC.Text = "- - -"
            lbl_AnalogInputValueD.Text = "- - -"

            lbl_MuxedADCValueChannel1.Text = "- - -"
            lbl_MuxedADCValueChannel2.Text = "- - -"
            lbl_MuxedADCValueChannel3.Text = "- - -"
            lbl_MuxedADCValueChannel4.Text = "- - -"


            'Reset Label colors that are standard colored, when the LiveView is turned OFF
            '(as they are standard valued the StateUpdateEventHandler does not handle a change
            'of color this is so to avoid that they are always queried and send)
            'THIS MEANS ALL LABELS TAHT HAVE DEFINED BACKCOLORS OTHER THAN LIGHTCORALLIGHTGREENLIGHTYELLOW
            'HAVE TO BE RE-SET HERE!!!!

            ' ‘STATUS VALUES
            ' 00 = OK / 
            ' 01 = ERROR ENABLED / 
            ' 10 = STATE PENDING / 
            ' 11 = STATE PENDING AND ERROR ENABLED

            'PHYSICAL STATI
            lbl_MainContactorClosed.Text = "- - -"
            ' These labels show the two bit status codes listed above, so only a placeholder, not
            ' a code, is valid while live view is off.
            lbl_ExtControllerLock.Text = "- - -"
            lbl_PSSActive.Text = "- - -"
            lbl_ControllerEnable.Text = "- - -"
            lbl_USIInHighspeed.Text = "- - -"

            'Module Internals

            lbl_Interlocks.Text = "- - -"
            lbl_ModuleReady.Text = "- - -"
            lbl_CheckSum.Text = "- - -"
            lbl_PSUStatus.Text = "- - -"

            ' The status labels are set back to the same gray as the temperature cells. Per the
            ' note above, an update that leaves a value at its standard state does not repaint it,
            ' so a leftover colour would persist after live view is switched off.
            lbl_MainContactorClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_ExtControllerLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_PSSActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_ControllerEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_USIInHighspeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

            'Module Internals
            lbl_Interlocks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_ModuleReady.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_CheckSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            lbl_PSUStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))


        End If

    End Sub


#End Region


#Region "Form Internal Methods"


#End Region

#End Region

End Class
End Namespace
