' Drives part of the AIM module form: it keeps the form alive on user close, resets the live-view
' readouts, and handles the temperature-threshold, serial-number and interlock controls. Hardware
' traffic is queued through mod_Events_WriteIntoUSBSendBuffer as "RD" or "WR" requests, addressed
' by the USI and module numbers in strctModulePosition. The text-box handlers act only once
' bFormCompletelyLoaded is True, so filling the form at load time is not treated as user editing.
' InterlocklistControl is used as a staging area: its properties are set and then an entry is
' added, or an entry is read back and its properties are then copied out. InitInterlockListControl
' must therefore fill the list before InterlocklistUpdate reads entries back by bit index.
#Region "Imports"

Option Explicit On
Option Infer Off
Option Strict On
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Reflection
Imports System.Threading
Imports System.Security.Permissions
Imports NationalInstruments
Imports NationalInstruments.NI4882
Imports ACU_Controls
Imports ShowMessage

Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Errors
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Structures
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Enumerations
Imports Power_Config_Advanced.mod_Colours
Imports Power_Config_Advanced.mod_Tooltips
Imports Power_Config_Advanced.mod_XML
Imports Power_Config_Advanced.mod_ModuleInfo
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_HexBinDec
Imports Power_Config_Advanced.mod_Interlocks
Imports Power_Config_Advanced.mod_CheckSum
Imports Power_Config_Advanced.mod_ModuleConfiguration

#End Region


Namespace Power_Config_Advanced
Partial Friend Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration


#Region "Form Events"
    ''' <summary>
    ''' Hides the form instead of closing it when the user closes it, so other forms can keep
    ''' reading its fields. A real close happens only when
    ''' FriendGlobal_bReallyCloseTheFormDontMinimizeIt was set to True first.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only a user close is handled. Application exit, Task Manager and Windows shutdown fall
        ' through with no action, so the close goes ahead and RemoveHandlers is not called.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'In the taskbar, File -> "Exit" or with ALT+F4 was clicked.
            Case CloseReason.TaskManagerClosing
                'The Windows Task Manager is closing this application.
            Case CloseReason.UserClosing
                ' The flag is a one-shot request: whoever wants a real close sets it to True just
                ' before calling Close.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    ' The user is trying to close the form by using Alt-F4 or by using the Close(X) button.
                    ' Make the program minimize it instead of closing it so the other forms can always access its variables
                    e.Cancel = True
                    ' e.Cancel keeps the form and all its state alive; minimizing only takes it
                    ' out of view.
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Handlers are detached only on a real close, never on a minimize, so a hidden
                    ' form keeps reacting to events.
                    RemoveHandlers()
                End If
                ' Reset in both branches, so a second close without setting the flag again
                ' minimizes once more.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                'Windows is shutting down.
        End Select

    End Sub
#End Region


#Region "Read Only Setup Direct Access Environment Parameters [1-29]"

    'All the functions and subs necessary for reading the data for the configuration parameters of the Read Only Setup Direct Access Page

#Region "Read Back Component Group - Setup and Status Data"
    'All the functions and subs necessary for the read back of Setup and status data

#Region "Live View Checkbox"
    ''' <summary>
    ''' Checking only turns the box green. Unchecking puts every live readout (supplies,
    ''' temperatures, comparator values, serial numbers and status flags) back to the "- - -"
    ''' placeholder on a grey background, so stale values are not shown as current.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim ChkBox As CheckBox = CType(sender, CheckBox)

        ' ChkBox is taken from sender, so this works for any check box wired to this handler, not
        ' only the named one.
        If ChkBox.Checked Then

            ChkBox.BackColor = ProjectWideConstants.cColorLightGreen
            ChkBox.Text = "Live View Enabled"

        Else
            'The panels displaying the power module data should be painted in grey again
            'Also, labels in other parts of the module will become:


            ChkBox.BackColor = ProjectWideConstants.cColorLightCoral
            ChkBox.Text = "Live View Disabled"
            lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
            lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
            lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
            lbl_ModuleDigitalPowerPos5_0V.Text = "- - -"
            lbl_ModuleAnalogPowerPos12_0V.Text = "- - -"
            lbl_ModuleAnalogPowerNeg12_0V.Text = "- - -"
            lbl_ModuleAnalogPowerPos2_75V.Text = "- - -"
            lbl_ModuleDigitalPowerPos1_2V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleDigitalPowerPos2_5V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleDigitalPowerPos3_3V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleDigitalPowerPos5_0V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleAnalogPowerPos2_75V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleAnalogPowerPos12_0V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleAnalogPowerNeg12_0V.BackColor = ProjectWideConstants.cColorBackGray
            lbl_EnvironmentTemperature.Text = "- - -"
            lbl_FPGATemperature.Text = "- - -"
            lbl_AnalogRegulatorTemperature.Text = "- - -"
            lbl_EnvironmentTemperature.BackColor = ProjectWideConstants.cColorBackGray
            lbl_FPGATemperature.BackColor = ProjectWideConstants.cColorBackGray
            lbl_AnalogRegulatorTemperature.BackColor = ProjectWideConstants.cColorBackGray
            lbl_TemperaturesThresholdAnalogRegulatorActualValue.Text = "- - -"
            lbl_TemperaturesThresholdFPGAActualValue.Text = "- - -"
            lbl_TemperaturesThresholdEnvironmentActualValue.Text = "- - -"

            ' Bits 1-4 use positive and negative threshold labels. Names are built with the "00"
            ' format, so index 3 gives "lbl_ComparatorModulePosThresholdSetValue03". Each label
            ' must be a direct child of tab_EnvironmentData: the Controls string indexer only
            ' searches that level, and a missing name returns Nothing, so the property assignment
            ' then throws.
            For index As Integer = 1 To 4 'For comparator module bit 1-4 (CMD)
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_InterlockNameComp" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
            Next
            ' Bits 5-10 use ON and OFF threshold labels instead of positive and negative ones. The
            ' same lookup rule applies, for example "lbl_ComparatorONThresholdSetValue07".
            For index As Integer = 5 To 10 'For comparator module bit 5-6 and extension module bit 7-10 (CMD and EXT)
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_InterlockNameComp" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorONThresholdMeasured" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdSetValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorOFFThresholdMeasured" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorUnfilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).Text = "- - -"
                DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorFilteredInputValue" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray

                If index < 5 Then
                    DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).Text = "- - -"
                    DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN" & index.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackGray
                End If
            Next
            'Extension module part:
            DirectCast(Me.tab_EnvironmentData.Controls("lbl_ExtesionReadModuleSN"), Label).Text = "- - -"
            ' The extension and AIM serial-number labels have fixed names and are looked up the
            ' same way, so they too must sit directly on tab_EnvironmentData.
            DirectCast(Me.tab_EnvironmentData.Controls("lbl_ExtesionReadModuleSN"), Label).BackColor = ProjectWideConstants.cColorBackGray

            DirectCast(Me.tab_EnvironmentData.Controls("lbl_AIMReadModuleSN"), Label).Text = "- - -"
            DirectCast(Me.tab_EnvironmentData.Controls("lbl_AIMReadModuleSN"), Label).BackColor = ProjectWideConstants.cColorBackGray

            ' The four external temperature sensor readouts and the status flags below get the
            ' same placeholder and grey background as everything above.
            lbl_ADT7410_ExtTempSensor_A.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_B.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_C.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_D.Text = "- - -"
            lbl_ADT7410_ExtTempSensor_A.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ADT7410_ExtTempSensor_B.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ADT7410_ExtTempSensor_C.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ADT7410_ExtTempSensor_D.BackColor = ProjectWideConstants.cColorBackGray

            lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ControllerEnable.Text = "- - -"
            lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorBackGray
            lbl_USIInHighspeed.Text = "- - -"
            lbl_TripLine.BackColor = ProjectWideConstants.cColorBackGray
            lbl_TripLine.Text = "- - -"
            lbl_ModuleReady.BackColor = ProjectWideConstants.cColorBackGray
            lbl_ModuleReady.Text = "- - -"
            lbl_CheckSum.BackColor = ProjectWideConstants.cColorBackGray
            lbl_CheckSum.Text = "- - -"
        End If

    End Sub
#End Region

    'Live view timer
#Region "Timer"
    ''' <summary>
    ''' Queues one batch of read requests for this module; the section heading places it under the
    ''' live-view timer. It only fills the send buffer: it neither waits for replies nor reads them,
    ''' so the labels change only when responses are handled.
    ''' </summary>
    Private Sub ReadBackModuleConfiguration(ByVal sender As Object, ByVal e As EventArgs)

        ' Each call takes the command, the USI number, the module number, the parameter name and
        ' an empty data field, which a read needs.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "") 'Current ADC Measurement

        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_ADCCalibrationGAIN", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_ADCCalibrationOFFSET", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_AverageDetermination", "")

        ' Controller 1 limits and PI settings are requested together with the ADC calibration and
        ' averaging values, so each tick refreshes all of them.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", "")

        ' Comparator control and hysteresis values are part of the same batch and are read again
        ' on every call.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP095_ComparatorControl", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_Comparator_HystersisValue", "")


    End Sub
#End Region
#End Region

#End Region

#Region "Read Write Setup Direct Access EnvironmentControl [30-70]"
#Region "Module Name has changed textbox"
Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
    ' The prefix is the module name, a space, then the USI and module numbers in hex with no
    ' padding ("X0"). For example, name "AIM", USI 3 and module 10 give "AIM 3A".
    InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
End Sub
#End Region
#Region "Read Back Component Group - Setup and Status Data"
    'All the functions and subs necessary for the read back of Setup and status data

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged

        ' Paint in light gray if the ModuleQuickAccess is not going to be added to the parameters table, otherwise paint in green again.
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add AIM configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add AIM configuration to parameters"
        End If

        ' Tells the main form which module's menu item to recolour, and whether its configuration
        ' is included, so the main window matches this check box.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub


    ''' <summary>
    ''' Copies each serial number read from the hardware into the matching "expected" text box:
    ''' comparator modules 1-4, then the extension and AIM modules. It copies whatever the labels
    ''' show, so with live view disabled it copies the "- - -" placeholder.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click

        'Migrate Current Module Serial Number into Expected Module Serial Number
        For index As Integer = 1 To 4 'For comparator module bit 1-4 (CMD)
            ' The name is built as "0" plus index formatted with "0", giving
            ' "tbo_ComparatorExpectedModuleSN01" to "...04". Both the text box and the label must
            ' be direct children of tab_EnvironmentData for the lookup to work.
            DirectCast(Me.tab_EnvironmentData.Controls("tbo_ComparatorExpectedModuleSN0" & index.ToString("0")), TextBox).Text = DirectCast(Me.tab_EnvironmentData.Controls("lbl_ComparatorReadModuleSN0" & index.ToString("0")), Label).Text
        Next
        ' The extension and AIM fields are single controls referenced by name, so no lookup is
        ' needed.
        tbo_ExtesionExpectedModuleSN.Text = lbl_ExtesionReadModuleSN.Text
        tbo_AIMExpectedModuleSN.Text = lbl_AIMReadModuleSN.Text

    End Sub
#End Region

#Region "Comparator ON and OFF Threshold Values BIT5 to BIT10"

#Region "Leave Textbox [Temperatures Threshold Set Value (AIM parameters 52-54)]"
    ''' <summary>
    ''' One handler serves the environment, FPGA and analog regulator threshold boxes. On leaving a
    ''' box, it checks and reformats the entry once the form has finished loading.
    ''' </summary>
    Private Sub tbo_TemperaturesThresholdSetValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_TemperaturesThresholdEnvironmentSetValue.Leave, tbo_TemperaturesThresholdFPGASetValue.Leave, tbo_TemperaturesThresholdAnalogRegulatorSetValue.Leave

        Dim tbo As TextBox = CType(sender, TextBox)
        If bFormCompletelyLoaded = True Then
            ' Drops the first four characters of the control name, which is the "tbo_" prefix. For
            ' example, "tbo_TemperaturesThresholdFPGASetValue" becomes
            ' "TemperaturesThresholdFPGASetValue" for use in the messages.
            Dim tboName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            ' Passes the bounds 130 and -65 with unit "°C" and format "00". Whatever string the
            ' helper returns replaces the text, so a rejected or corrected value is written back
            ' into the box.
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 130, -65, _
                                                       "The " & tboName & " value must not", "°C", "00", _
                                                       "Temperature threshold - " & tboName, False)
        End If
    End Sub
#End Region

#Region "TextChanged Textbox [Temperatures Threshold Set Value (AIM parameters 52-54)]"
    ''' <summary>
    ''' Colours an edited threshold box light salmon to show it differs from what was last written.
    ''' The load check stops the initial fill from marking the boxes.
    ''' </summary>
    Private Sub tbo_TemperaturesThresholdSetValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_TemperaturesThresholdEnvironmentSetValue.TextChanged, tbo_TemperaturesThresholdFPGASetValue.TextChanged, tbo_TemperaturesThresholdAnalogRegulatorSetValue.TextChanged
        Dim tbo As TextBox = CType(sender, TextBox)

        If bFormCompletelyLoaded = True Then
            ' Nothing in this part sets the colour back, so the salmon marking stays after a
            ' write.
            tbo.BackColor = Color.LightSalmon
        End If
    End Sub
#End Region

#Region "Write button [Temperatures Threshold Set Value (AIM parameters 52-54)]"
    ''' <summary>
    ''' The handler takes no parameters, which Visual Basic allows for event handlers, and it
    ''' discards the Boolean result.
    ''' </summary>
    Private Sub btn_WriteTemperaturesThresholdSetValue_Click() Handles btn_WriteTemperaturesThresholdSetValue.Click
        WriteTemperaturesThresholdSetValue()
    End Sub


    ''' <summary>
    ''' Returns False only when the user cancels a prompt for an empty box, and then sends nothing.
    ''' Otherwise it queues one write of all three thresholds and returns True. True means the
    ''' request was queued, not that the module accepted it.
    ''' </summary>
    Private Function WriteTemperaturesThresholdSetValue() As Boolean


        ' Empty boxes are checked in the order analog regulator, FPGA, environment, which is not
        ' the order of the data sent.
        If tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text = "" Then
            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("The analog regulator temperature threshold set value of the AIM is empty.", "Should it set to 70°C default value? Otherwise the value will be set to 0°C.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNoCancel, ShowMessage.ShowMsgDefaultButton.Button1, "AIM - Analog regulator temperature threshold set value is empty", "Microsoft Sans Serif", 8)
            ' Yes puts "70" in the box. No leaves it empty and goes on, so the empty text is
            ' passed to the converter.
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text = "70"
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                ' A Cancel here keeps any "70" already placed in an earlier box by a Yes, even
                ' though nothing is sent.
                Return False
            End If
        End If
        If tbo_TemperaturesThresholdFPGASetValue.Text = "" Then
            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("The FPGA temperature threshold set value of the AIM is empty.", "Should it set to 70°C default value? Otherwise the value will be set to 0°C.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNoCancel, ShowMessage.ShowMsgDefaultButton.Button1, "AIM - FPGA temperature threshold set value is empty", "Microsoft Sans Serif", 8)
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                tbo_TemperaturesThresholdFPGASetValue.Text = "70"
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        End If
        If tbo_TemperaturesThresholdEnvironmentSetValue.Text = "" Then
            Dim dlgResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("The environment temperature threshold set value of the AIM is empty.", "Should it set to 70°C default value? Otherwise the value will be set to 0°C.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNoCancel, ShowMessage.ShowMsgDefaultButton.Button1, "AIM - Environment temperature threshold set value is empty", "Microsoft Sans Serif", 8)
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                tbo_TemperaturesThresholdEnvironmentSetValue.Text = "70"
            ElseIf dlgResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        End If


        ' The data field joins environment, FPGA and analog regulator, in that order, each
        ' converted to a two-character hex string. For example, if the converter pads to two hex
        ' digits, 70, 70 and 70 give "464646".
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_ModuleTemperaturesComparationThresholds", _
                                        mod_Convert_LongToHexString(mod_Convert_StringToLong(tbo_TemperaturesThresholdEnvironmentSetValue.Text), 2) & _
                                        mod_Convert_LongToHexString(mod_Convert_StringToLong(tbo_TemperaturesThresholdFPGASetValue.Text), 2) & _
                                        mod_Convert_LongToHexString(mod_Convert_StringToLong(tbo_TemperaturesThresholdAnalogRegulatorSetValue.Text), 2))

        ' Reached only when no prompt was cancelled.
        Return True
    End Function
#End Region


#End Region

#Region "Write Button"
#End Region

#Region "Write Bits into Module RAM Set Value"
    'Interlock List Control part:
    'Core part in the mod_Module code. Not here
#Region "Code for Interlock List Control initialization"

    ''' <summary>
    ''' Builds the interlock list for this module: 24 entries for bits 0-23. Because the control
    ''' keeps its property values between AddNewInterlockToInterlockList calls, every property an
    ''' entry relies on is assigned again before each add. Any property left unassigned keeps
    ''' whatever value it held before.
    ''' </summary>
    Private Sub InitInterlockListControl()

        'This code can be put in the form load event and does not need to be edited by the user.

        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False


        InterlocklistControl.piMaxNumberOfTripLines = 1

        ' The new interlock model is forced on and its check box hidden, so the user cannot switch
        ' models.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        ' Bits 0-13 are the used interlocks: 0-7 are type 1 in positive and negative pairs, and
        ' 8-13 are type 7 with a single threshold each.
        For index As Integer = 0 To 13
            If index < 8 Then
                InterlocklistControl.piInterlockType = 1
            Else
                InterlocklistControl.piInterlockType = 7
            End If

            ' Even bits below 8 are the positive threshold of a pair (+10) and odd bits the
            ' negative one (-10).
            If index < 8 Then
                If index Mod 2 = 0 Then
                    InterlocklistControl.pbInterlockComparatorValuePositive = True
                    ' index / 2 is floating-point division and "00" formats it, so bits 0, 2, 4
                    ' and 6 are named "Comparator00" to "Comparator03 positive threshold".
                    InterlocklistControl.psInterlockName = "Comparator" & (index / 2).ToString("00") & " positive threshold"
                    InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
                Else
                    InterlocklistControl.pbInterlockComparatorValuePositive = False
                    ' For odd bits, index / 2 - 1 gives values such as 3 → 0.5 and 5 → 1.5. The
                    ' "00" format rounds half away from zero, so these become "01" and "02",
                    ' matching their positive partners. Bit 1 would give -0.5, so it is handled
                    ' separately with index - 1 to get "00".
                    If index = 1 Then
                        InterlocklistControl.psInterlockName = "Comparator" & (index - 1).ToString("00") & " negative threshold"
                        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                    Else
                        InterlocklistControl.psInterlockName = "Comparator" & (index / 2 - 1).ToString("00") & " negative threshold"
                        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                    End If
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = -10
                End If
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                ' Bits 8-13 are named "Comparator04" to "Comparator09", continuing the numbering
                ' after the four pairs.
                InterlocklistControl.psInterlockName = "Comparator" & (index - 4).ToString("00")
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
                InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
            End If

            InterlocklistControl.pbInterlockBitIsInUse = True

            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False

            ' Used bits start as possibly pending or memorized and have both pending and memorized
            ' capture switched on.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            ' Entries are added in loop order. InterlocklistUpdate depends on this order when it
            ' reads bits 0, 2, 4 and 6 and bits 8 to 13.
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next

        'Add unused interlocks for the remaining bits
        For index As Integer = 14 To 23
            ' Bits 14-23 fill the rest of the 24-bit range as type 0 placeholders named "Unused
            ' Bit 14" to "Unused Bit 23", with zero filter and threshold values.
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit " & index.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName

            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False

            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            ' The trip-line connection is made non-editable and all connections are cleared, so
            ' unused bits cannot feed a trip line.
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False

            ' Unused bits are flagged as never pending or memorized, and capture is off, so they
            ' do not show up as active interlocks.
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            ' Each add appends one more entry using the property values set in this pass.
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next

    End Sub

#End Region


#Region "WriteInterlockMasks"
    'Interlock list for Interlock name display updates:
    'Appropriate for each set of modules modified into V7.0 version
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        'Comparator module:

        'First in list: Comparator01
        InterlocklistControl.piInterlockBitIndex = 0
        ' Sets the bit index, then reads that entry into the control's properties, which
        ' overwrites whatever was staged there before. The list must already have been filled by
        ' InitInterlockListControl. Only the positive entries (bits 0, 2, 4 and 6) feed labels
        ' Comp01 to Comp04, so with the default names Comp01 shows "Comparator00 positive
        ' threshold".
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp01.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator02
        InterlocklistControl.piInterlockBitIndex = 2
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp02.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator03
        InterlocklistControl.piInterlockBitIndex = 4
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp03.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator04
        InterlocklistControl.piInterlockBitIndex = 6
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp04.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator05
        InterlocklistControl.piInterlockBitIndex = 8
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp05.Text = InterlocklistControl.psInterlockTFTDisplayedName
        ' From bit 8 onward each entry's name goes to two labels: the interlock name label and the
        ' matching comparator label X1 to X6.
        lbl_ComparatorNameX1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator06
        InterlocklistControl.piInterlockBitIndex = 9
        ' Bits 8-13 map one to one onto Comp05 to Comp10 and X1 to X6. For example, bit 9 feeds
        ' Comp06 and X2.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp06.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator07
        InterlocklistControl.piInterlockBitIndex = 10
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp07.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator08
        InterlocklistControl.piInterlockBitIndex = 11
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp08.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX4.Text = InterlocklistControl.psInterlockTFTDisplayedName
        'Next in list: Comparator09
        InterlocklistControl.piInterlockBitIndex = 12
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp09.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX5.Text = InterlocklistControl.psInterlockTFTDisplayedName

        'Next in list: Comparator10
        InterlocklistControl.piInterlockBitIndex = 13
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_InterlockNameComp10.Text = InterlocklistControl.psInterlockTFTDisplayedName
        lbl_ComparatorNameX6.Text = InterlocklistControl.psInterlockTFTDisplayedName


    End Sub


    ''' <summary>
    ''' Sends the interlock mask configuration by calling WriteFSP011_InterlockMasksConfiguration;
    ''' this handler adds no checks of its own.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
    End Sub

#End Region
#End Region
#End Region

End Class
End Namespace
