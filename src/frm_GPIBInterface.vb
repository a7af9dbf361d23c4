' Hosts a form that polls up to eight GPIB instruments through the NI-488.2 .NET library, shows
' each reading on a settings tab, hands the readings to a data logger, and stores the tab's
' settings in XML files. Load fills in defaults and probes for the driver. Shown starts a
' background thread that cycles over the GPIB_Device array, reads one channel per pass and posts
' the formatted value to a label through Me.Invoke. The combo box, address box and enable check
' box handlers create, configure and release the Device objects that the thread reads, and
' bDeviceReadable is the shared gate between those handlers and the thread. An asterisk in the
' form title marks unsaved changes and triggers the save prompts before New, Load and closing.
Imports System.Globalization
Imports System.Text
Imports System.Threading
Imports System.Xml

Imports NationalInstruments.NI4882

Imports ShowMessage

Namespace Power_Config_Advanced
''' <summary>
''' UI channel n (controls ending in _n, n = 1 to 8) maps to GPIB_Device(n - 1). The handlers
''' recover n from the last character of the control name.
''' </summary>
Friend Class frm_GPIBInterface
    ''' <summary>
    ''' Win32 call used to hide the text caret in the read-only unit boxes.
    ''' </summary>
    Public Declare Auto Function HideCaret Lib "user32" (ByVal hWnd As IntPtr) As Boolean

    ''' <summary>
    ''' Kept in a field so that the same delegate instance given to mod_Functions_AddCommonHandlers
    ''' can later be passed to mod_Functions_RemoveCommonHandlers. A fresh lambda would be a
    ''' different instance and would not detach. It forwards each change event together with this
    ''' form.
    ''' </summary>
    Private ControlContentOrIndexChangedHandler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    Private WithEvents frm_ProgressBar_evts As frm_ProgressBar
    ''' <summary>
    ''' Read as a stop condition by both XML passes in LoadXGPBFile_Function, which resets it to
    ''' False before loading.
    ''' </summary>
    Private bProgressBarClosedManually As Boolean = False
    ''' <summary>
    ''' Set at the end of Shown. The address and decimal-position Leave handlers validate only after
    ''' this, so focus changes during start-up don't trigger validation.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' Supported instrument types. After ComboBoxes_Init adds the names in list order, a position
    ''' in this list equals the item index in each cbo_DeviceTypeSelection_n box. Entry 0 is the
    ''' placeholder that SetupDevices rejects. Besides its display name, each entry carries an
    ''' end-of-string character, a terminate-on-EOS flag, and the init, ID and read commands that
    ''' SetupDevices and GPIB_ReadData send.
    ''' </summary>
    Private lstSupportedGPIBDevices = New List(Of cls_DeviceList) From {
        New cls_DeviceList("Disabled", 0, False, String.Empty, String.Empty, String.Empty),
        New cls_DeviceList("Keithley Multimeter 2001", 0, False, "INIT:CONT OFF", "*IDN?", ":READ?"),
        New cls_DeviceList("Keithley Multimeter 2002", 0, False, "INIT:CONT OFF", "*IDN?", ":READ?"),
        New cls_DeviceList("Agilent Multimeter 3440A", 10, False, String.Empty, "*IDN?", ":READ?"),
        New cls_DeviceList("Agilent Multimeter 3458A", 10, True, String.Empty, "ID?", "TARM SGL"),
        New cls_DeviceList("Keysight Multimeter 34470A", 0, False, "INIT", "*IDN?", "READ?")}
    ''' <summary>
    ''' Eight slots, index 0 to 7, one per UI channel. The type combo box creates Device,
    ''' SetupDevices configures it, and the poll thread reads it only while bDeviceReadable is True.
    ''' </summary>
    Private GPIB_Device(7) As strct_GPIB_Device
    Private iTimerCounter As Integer
    Private iTimerCounterMax As Integer
    ''' <summary>
    ''' Set by NI4882Driver_Init when a probe Device could be created. SetupDevices refuses to
    ''' configure anything while it is False.
    ''' </summary>
    Private bNI4882DriverAvailable As Boolean = False
    ''' <summary>
    ''' Stop flag for ThreadProc's loop. Once closing has begun, it also stops the loop from posting
    ''' label updates or error messages.
    ''' </summary>
    Private bFormClosingInProgress As Boolean = False
    ''' <summary>
    ''' While True, SetRemoveAsteriskInFormTitel leaves the title untouched.
    ''' </summary>
    Private bCurrentlyLoadingFile As Boolean = False
    ''' <summary>
    ''' Path of the file bound to this form. When empty, Save falls through to SaveAs.
    ''' </summary>
    Private sXGPBFile_PathAndName As String = String.Empty
    ''' <summary>
    ''' Poll thread, started in Shown and aborted in FormClosing.
    ''' </summary>
    Private thr As Thread = Nothing
    ''' <summary>
    ''' What the poll thread hands to Me.Invoke: a control value to read on the UI thread, or a
    ''' control update.
    ''' </summary>
    Private Delegate Function SetControlValueCallFunction(Of T)() As T
    Private Delegate Sub SetControlValueCallSub()

    ''' <summary>
    ''' One channel's connection: the library Device (Nothing while the channel has no type
    ''' selected) and the flag the poll thread checks before talking to it.
    ''' </summary>
    Public Structure strct_GPIB_Device
        Public Device As NationalInstruments.NI4882.Device
        Public bDeviceReadable As Boolean
    End Structure

#Region "Form events like show and close and so on"

    ''' <summary>
    ''' Order matters here. Controls start disabled, and NI4882Driver_Init re-enables them only when
    ''' the driver probe succeeds. DataLogger_Init runs before TextBoxes_Init, so it publishes the
    ''' channel names the text boxes hold at that moment. Handlers are attached last, so the initial
    ''' filling of the boxes does not go through the common change handler.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.InitBindability()
        UserControl_DataLogger.uc_DataLogger_Shown()
        DataLogger_Init()
        Call EnableDisableAllControls(False)
        Call TextBoxes_Init()
        Call ComboBoxes_Init()
        Call GPIB_Device_Init()
        Call NI4882Driver_Init()
        tssl.Text = "Opened file (XGPB): None"
        Call AddHandlers()
    End Sub


    ''' <summary>
    ''' Moves each control of each tab page onto the form and straight back onto its page, so every
    ''' control ends where it started. Layout is suspended so each move does not trigger a relayout.
    ''' </summary>
    Private Sub InitBindability()
        Dim ParentTabControl As TabControl = tc_TabControl
        Dim ParentForm As Form = tc_TabControl.FindForm()

        ParentForm.SuspendLayout()

        For Each ChildTabPage As TabPage In ParentTabControl.TabPages
            ChildTabPage.SuspendLayout()
            ' ToArray takes a snapshot first. Adding a control to another parent removes it from
            ' ChildTabPage.Controls, which would break an enumeration over the live collection.
            For Each ChildControl As Control In ChildTabPage.Controls.Cast(Of Control).ToArray
                ParentForm.Controls.Add(ChildControl)
                ChildTabPage.Controls.Add(ChildControl)
            Next
            ChildTabPage.ResumeLayout()

        Next ChildTabPage

        ParentForm.ResumeLayout()

    End Sub


    ''' <summary>
    ''' Starts the poll thread only once the form is shown, because ThreadProc calls Me.Invoke,
    ''' which needs the window handle. IsBackground lets the process exit without waiting for the
    ''' thread, and the apartment state has to be set before Start.
    ''' </summary>
    Private Sub FormShownForTheFirstTime_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        thr = New Thread(AddressOf ThreadProc)
        thr.IsBackground = True
        thr.SetApartmentState(ApartmentState.STA)
        thr.Start()
        Cursor.Current = Cursors.Default
        bFormCompletelyLoaded = True

    End Sub


    ''' <summary>
    ''' Only UserClosing runs any logic; the other listed reasons fall through with no action.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                'If user wants to close form
                If Text.IndexOf("*") >= 0 Then
                    ' An asterisk anywhere in the title means unsaved changes. Cancel keeps the
                    ' form open. Yes saves, and keeps the form open if the save fails, including a
                    ' cancelled Save As dialog. No closes without saving.
                    Dim iResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("Save changes in .xgpb file before closing?", "", ShowMsgImage.image_question, ShowMsgButtons.button_yes_no_cancel, ShowMsgDefaultButton.second, "Exit without saving", "Microsoft Sans Serif", 8)
                    If iResult = DialogResult.Cancel Then
                        e.Cancel = True
                    ElseIf iResult = DialogResult.Yes Then
                        If Not Save() Then
                            e.Cancel = True
                        End If
                    End If
                End If
                'If form is allowed to be closed
                If e.Cancel = False Then
                    ' Raising the stop flag first lets ThreadProc leave its loop and suppresses
                    ' its error messages while the form tears down.
                    bFormClosingInProgress = True
                    UserControl_DataLogger.IfParentFormIsClosedRemoveItFromDataLoggerChannelSelectors()
                    If thr IsNot Nothing Then
                        Call mod_Functions_DelayInMilliSeconds(0)
                        ' Abort raises ThreadAbortException inside ThreadProc. Its catch block
                        ' sees bFormClosingInProgress already True and shows no message.
                        thr.Abort()
                    End If
                    ' Detaches the data logger event and the common change handler, so the closed
                    ' form no longer receives them.
                    Call RemoveHandlers()
                End If

            Case CloseReason.WindowsShutDown

        End Select


    End Sub


    ''' <summary>
    ''' Sets Enabled on the form's direct children only; controls nested inside them follow their
    ''' container's state.
    ''' </summary>
    Private Sub EnableDisableAllControls(ByVal _b As Boolean)
        For Each ctl As Control In Controls
            ctl.Enabled = _b
        Next ctl
    End Sub


    ''' <summary>
    ''' Subscribes DataLogger_RecordData to the module-wide fetch event and attaches the shared
    ''' change handler. RemoveHandlers must pass the same delegates.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        mod_Functions_AddCommonHandlers(Me, ControlContentOrIndexChangedHandler)

    End Sub


    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        mod_Functions_RemoveCommonHandlers(Me, ControlContentOrIndexChangedHandler)

    End Sub


    ''' <summary>
    ''' When bShowIt is True, adds a leading asterisk once. When False, removes it only if it is the
    ''' first character, so 'GPIB' becomes '*GPIB' and back. Nothing changes while
    ''' bCurrentlyLoadingFile is True.
    ''' </summary>
    Private Sub SetRemoveAsteriskInFormTitel(ByVal bShowIt As Boolean)
        If bCurrentlyLoadingFile = False Then
            If bShowIt = True Then
                If Text.IndexOf("*") < 0 Then
                    Text = "*" + Text
                Else
                End If
            Else
                If Text.IndexOf("*") = 0 Then
                    Text = Text.Remove(0, 1)
                End If
            End If
        End If

    End Sub


#End Region

#Region "Form init events"

    ''' <summary>
    ''' Probes for the driver by creating and disposing a Device on board 0, primary address 0. Any
    ''' exception means the library cannot be used: a warning is shown and the controls stay
    ''' disabled from Load.
    ''' </summary>
    Private Sub NI4882Driver_Init()
        Try
            Dim Instr As Device = New Device(0, 0)
            Instr.Dispose()
            bNI4882DriverAvailable = True
            Call EnableDisableAllControls(True)
        Catch ex As Exception
            Call ShowMessage.ShowMessage.ShowMsg("The NI-488.2 driver is not installed." + vbNewLine +
                "PowerConfigAdvanced uses libraries of NI-488.2 driver version 19.0." + vbNewLine +
                "Please download and install (excatly) this driver from NI website.", ShowMsgImage.image_warning)
        End Try


#Region "Notes on NI-488.2 driver versions"
        ' It is known now, that the NISpecialVersions.dll will not work with NI4882.dll.
        ' There is "only" one problem: the GPIB-USB interface is not supported from the NI-4882.dll when the serial number is higher than 500K. See:
        ' http://digital.ni.com/public.nsf/allkb/1CE97B5E92646192862577BE006824BB
        ' Cause
        '   The Simple NI-4882.NET .NET Wrapper Class used by the IVI.NET Wrapper Class to wrap the functionality of the NI-488.2 Driver does not 
        '   provide support for the GPIB-USB-HS Device. 
        'Source
        '   .NET Framework, Measurement Studio for VS .NET 2003, Measurement Studio for VS 2005, Measurement Studio for 2008
        'Keywords 
        '       GPIB-USB-HS Measurement Studio Five Nine GPIB serial number
        ' In addition, maybe it has to be considered that the NI-845x library works only with NI-488.2 v19.0. See
        ' http://digital.ni.com/public.nsf/allkb/DAA6E6B735FC5E73862576800073BE65
        ' Serial Number of GPIB-USB-C is Too High
        ' Summary
        '   Upon connecting to a GPIB-USB-C, NI-488.2 will fail to get correct serial number information. This GPIB-USB-C can be used for all GPIB 
        '   communication with NI-488.2 as long as explicit board and primary GPIB address values are specified. National Instruments recommends that 
        '   customers upgrade to NI-488.2 19.1 to fix this issue. 
        'Keywords 
        '   NI-488.2,NI-488.2 19.0,Serial Number,Supported Hardware,Known Issues,New Feature
        '* This issue is fixed in NI-488.2 19.1 and higher.
#End Region
    End Sub


    ''' <summary>
    ''' Fills each of the eight type boxes with the names from lstSupportedGPIBDevices in list
    ''' order, then selects entry 0. Setting SelectedIndex raises SelectedIndexChanged when the
    ''' index actually changes. That handler releases the channel's Device and disables its enable
    ''' box, which is how New also resets the hardware side.
    ''' </summary>
    Private Sub ComboBoxes_Init()
        Dim iGPIBDeviceCount As Integer
        For iGPIBDeviceCount = 1 To 8
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("cbo_DeviceTypeSelection_" + iGPIBDeviceCount.ToString("0")), ComboBox).Items.Clear()
            For Each cDeviceList As cls_DeviceList In lstSupportedGPIBDevices
                DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("cbo_DeviceTypeSelection_" + iGPIBDeviceCount.ToString("0")), ComboBox).Items.Add(cDeviceList.sType)
            Next cDeviceList
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("cbo_DeviceTypeSelection_" + iGPIBDeviceCount.ToString("0")), ComboBox).SelectedIndex = 0
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("cbo_DeviceTypeSelection_" + iGPIBDeviceCount.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        Next iGPIBDeviceCount

    End Sub


    ''' <summary>
    ''' Resets every channel's text fields, each with the unchanged background colour: name 'GPIB CH
    ''' n', GPIB primary address n, read-only unit 'V', and 8 decimal positions.
    ''' </summary>
    Private Sub TextBoxes_Init()
        Dim iTextBoxCount As Integer
        For iTextBoxCount = 1 To 8
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_ChannelName_" + iTextBoxCount.ToString("0")), TextBox).Text = "GPIB CH " + iTextBoxCount.ToString("0")
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_ChannelName_" + iTextBoxCount.ToString("0")), TextBox).BackColor = ProjectWideConstants.cColorBackUnchanged

            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_DeviceAddress_" + iTextBoxCount.ToString("0")), TextBox).Text = iTextBoxCount.ToString("0")
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_DeviceAddress_" + iTextBoxCount.ToString("0")), TextBox).BackColor = ProjectWideConstants.cColorBackUnchanged

            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_Unit_" + iTextBoxCount.ToString("0")), TextBox).ReadOnly = True
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_Unit_" + iTextBoxCount.ToString("0")), TextBox).Text = "V"
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_Unit_" + iTextBoxCount.ToString("0")), TextBox).BackColor = ProjectWideConstants.cColorBackUnchanged

            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_NumberOfDecimalPositions_" + iTextBoxCount.ToString("0")), TextBox).Text = "8"
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_NumberOfDecimalPositions_" + iTextBoxCount.ToString("0")), TextBox).BackColor = ProjectWideConstants.cColorBackUnchanged
        Next iTextBoxCount

    End Sub


    ''' <summary>
    ''' Empties all eight slots without disposing anything; it runs during Load, before any Device
    ''' exists.
    ''' </summary>
    Private Sub GPIB_Device_Init()
        Dim iTextBoxCount As Integer
        For iTextBoxCount = 0 To GPIB_Device.Count - 1
            GPIB_Device(iTextBoxCount).Device = Nothing
            GPIB_Device(iTextBoxCount).bDeviceReadable = False
        Next iTextBoxCount

    End Sub


#End Region

#Region "Events triggered by user inputs"

    ''' <summary>
    ''' Copies the edited channel name into item n of each of the 20 multiplexer controls on the
    ''' data logger tab. Item 0 there is 'Disable' (see DataLogger_Init), so item n is channel n.
    ''' </summary>
    Private Sub tbo_ChannelName_x_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ChannelName_8.Leave, tbo_ChannelName_7.Leave, tbo_ChannelName_6.Leave, tbo_ChannelName_5.Leave, tbo_ChannelName_4.Leave, tbo_ChannelName_3.Leave, tbo_ChannelName_2.Leave, tbo_ChannelName_1.Leave
        Dim tbo As TextBox = CType(sender, TextBox)
        ' The channel number is the last character of the control name, a single digit from 1 to 8
        ' here.
        Dim iActualTextBoxNr As Integer = Convert.ToInt32(mod_Functions_StringRight(tbo.Name, 1))
        'Change entry in Datalogger
        Dim ucDataLogger As uc_DataLogger = CType(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_DataLogger)).Controls("UserControl_DataLogger"), uc_DataLogger)
        For iCnt2 As Integer = 1 To 20
            DirectCast(ucDataLogger.Controls("mxctrl_DataLogger" + iCnt2.ToString("00")), ACU_Controls.MuxControl).pcboMuxItems(iActualTextBoxNr) = tbo.Text
        Next iCnt2
    End Sub


    ''' <summary>
    ''' Any type change first disposes the channel's current Device and marks it unreadable, so the
    ''' slot is empty before a new Device is made.
    ''' </summary>
    Private Sub cbo_GPIBDeviceTypeSelection_X_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_DeviceTypeSelection_8.SelectedIndexChanged, cbo_DeviceTypeSelection_7.SelectedIndexChanged, cbo_DeviceTypeSelection_6.SelectedIndexChanged, cbo_DeviceTypeSelection_5.SelectedIndexChanged, cbo_DeviceTypeSelection_4.SelectedIndexChanged, cbo_DeviceTypeSelection_3.SelectedIndexChanged, cbo_DeviceTypeSelection_2.SelectedIndexChanged, cbo_DeviceTypeSelection_1.SelectedIndexChanged
        Dim cbo As ComboBox = CType(sender, ComboBox)
        Dim iGPIBDeviceNumber As Integer = Convert.ToInt32(mod_Functions_StringRight(cbo.Name, 1))

        If GPIB_Device(iGPIBDeviceNumber - 1).Device IsNot Nothing Then
            GPIB_Device(iGPIBDeviceNumber - 1).Device.Dispose()
            GPIB_Device(iGPIBDeviceNumber - 1).Device = Nothing
            GPIB_Device(iGPIBDeviceNumber - 1).bDeviceReadable = False
        End If

        ' Index 0 ('Disabled') or no selection: unchecking the enable box raises its
        ' CheckedChanged handler. That handler finds Device already Nothing and only resets the
        ' text and the flag.
        If cbo.SelectedIndex <= 0 Then
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("chk_ChannelEnable_" + iGPIBDeviceNumber.ToString("0")), CheckBox).Checked = False
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("chk_ChannelEnable_" + iGPIBDeviceNumber.ToString("0")), CheckBox).Enabled = False
        Else
            DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("chk_ChannelEnable_" + iGPIBDeviceNumber.ToString("0")), CheckBox).Enabled = True
            ' For a real type, a Device is opened on board 0 at the address typed in the address
            ' box; text '22' becomes primary address 22. It stays unreadable until the enable box
            ' is checked and SetupDevices succeeds. Non-numeric text, or a value outside 0 to 255,
            ' throws from Convert.ToInt32 or CByte.
            Dim iPrimaryAddress As Integer = Convert.ToInt32(DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_DeviceAddress_" + iGPIBDeviceNumber.ToString("0")), TextBox).Text)
            GPIB_Device(iGPIBDeviceNumber - 1).Device = New Device(0, CByte(iPrimaryAddress))
            GPIB_Device(iGPIBDeviceNumber - 1).bDeviceReadable = False
        End If
    End Sub


    ''' <summary>
    ''' On leaving an address box after the form is fully shown, the text is replaced by the result
    ''' of mod_Strings_CheckAndFormatValue. The call passes 32 and 1, plus the box name without its
    ''' 'tbo_' prefix for the message, e.g. 'DeviceAddress_3'.
    ''' </summary>
    Private Sub tbo_DeviceAddress_x_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_DeviceAddress_8.Leave, tbo_DeviceAddress_7.Leave, tbo_DeviceAddress_6.Leave, tbo_DeviceAddress_5.Leave, tbo_DeviceAddress_4.Leave, tbo_DeviceAddress_3.Leave, tbo_DeviceAddress_2.Leave, tbo_DeviceAddress_1.Leave
        If bFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sActualTextBoxName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            If bFormCompletelyLoaded = True Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 32, 1, "The """ + sActualTextBoxName + """ must not", "", "0", sActualTextBoxName, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hides the caret in the read-only unit boxes; the unit is changed by double-click instead.
    ''' </summary>
    Private Sub tbo_Unit_x_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_Unit_8.GotFocus, tbo_Unit_7.GotFocus, tbo_Unit_6.GotFocus, tbo_Unit_5.GotFocus, tbo_Unit_4.GotFocus, tbo_Unit_3.GotFocus, tbo_Unit_2.GotFocus, tbo_Unit_1.GotFocus
        Dim tbo As TextBox = CType(sender, TextBox)
        HideCaret(tbo.Handle)

    End Sub

    ''' <summary>
    ''' Double-click cycles the unit V → A → °C → V; any other text is left as it is.
    ''' </summary>
    Private Sub tbo_Unit_x_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_Unit_8.DoubleClick, tbo_Unit_7.DoubleClick, tbo_Unit_6.DoubleClick, tbo_Unit_5.DoubleClick, tbo_Unit_4.DoubleClick, tbo_Unit_3.DoubleClick, tbo_Unit_2.DoubleClick, tbo_Unit_1.DoubleClick
        Dim tbo As TextBox = CType(sender, TextBox)
        If tbo.Text = "V" Then
            tbo.Text = "A"
        ElseIf tbo.Text = "A" Then
            tbo.Text = "°C"
        ElseIf tbo.Text = "°C" Then
            tbo.Text = "V"
        End If
    End Sub

    ''' <summary>
    ''' Same validation as the address boxes, with 8 in place of 32. ThreadProc and
    ''' DataLogger_RecordData turn this value into the number of zeros after the decimal point.
    ''' </summary>
    Private Sub tbo_NumberOfDecimalPositions_x_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_NumberOfDecimalPositions_8.Leave, tbo_NumberOfDecimalPositions_7.Leave, tbo_NumberOfDecimalPositions_6.Leave, tbo_NumberOfDecimalPositions_5.Leave, tbo_NumberOfDecimalPositions_4.Leave, tbo_NumberOfDecimalPositions_3.Leave, tbo_NumberOfDecimalPositions_2.Leave, tbo_NumberOfDecimalPositions_1.Leave
        If bFormCompletelyLoaded Then
            Dim tbo As TextBox = CType(sender, TextBox)
            Dim sActualTextBoxName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
            If bFormCompletelyLoaded = True Then
                tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 8, 1, "The """ + sActualTextBoxName + """ must not", "", "0", sActualTextBoxName, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Configures the channel's existing Device for the type at the given combo index. It clears
    ''' the device and reads the primary address again from the address box, so an address edited
    ''' after choosing the type still applies. It then sets the end-of-string character and read
    ''' termination and sends the type's init command. Returns False for index 0 or when the driver
    ''' is missing. If any step throws, for example when Device is Nothing or the instrument does
    ''' not answer, it shows the error and returns False.
    ''' </summary>
    Private Function SetupDevices(ByVal _cbo_DeviceTypeSelection_SelectedIndex As Integer, ByVal _iDeviceNr As Integer) As Boolean
        Dim cDeviceList As New cls_DeviceList

        Try
            If _cbo_DeviceTypeSelection_SelectedIndex > 0 And bNI4882DriverAvailable Then
                cDeviceList = lstSupportedGPIBDevices(_cbo_DeviceTypeSelection_SelectedIndex)
                With GPIB_Device(_iDeviceNr)
                    .Device.Clear()
                    ' _iDeviceNr is zero-based, so the address box suffix is _iDeviceNr + 1.
                    .Device.PrimaryAddress = CByte(Convert.ToInt32(DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_DeviceAddress_" + (_iDeviceNr + 1).ToString("0")), TextBox).Text))
                    .Device.EndOfStringCharacter = CByte(cDeviceList.iEndOfStringCharacter)
                    .Device.TerminateReadOnEndOfString = cDeviceList.bTerminateReadOnEndOfString
                    .Device.Write(cDeviceList.sInitCmd)
                End With

            Else
                Return False
            End If
        Catch ex As Exception
            Call ShowMessage.ShowMessage.ShowMsg(ex, "frm_GPIBInterface - SetupDevices()", ShowMsgImage.image_error)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Checking the box turns a channel on. With a type selected, SetupDevices runs, and only its
    ''' success sets bDeviceReadable, which the poll thread waits for. Without a type the box
    ''' unchecks itself, which re-enters this handler through the unchecked branch.
    ''' </summary>
    Private Sub chk_GPIBActivated_X_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_ChannelEnable_8.CheckedChanged, chk_ChannelEnable_7.CheckedChanged, chk_ChannelEnable_6.CheckedChanged, chk_ChannelEnable_5.CheckedChanged, chk_ChannelEnable_4.CheckedChanged, chk_ChannelEnable_3.CheckedChanged, chk_ChannelEnable_2.CheckedChanged, chk_ChannelEnable_1.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        Dim iGPIBDeviceNumber As Integer = Convert.ToInt32(mod_Functions_StringRight(chk.Name, 1))

        Try
            If chk.Checked = True Then
                If DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("cbo_DeviceTypeSelection_" + iGPIBDeviceNumber.ToString("0")), ComboBox).SelectedIndex > 0 Then
                    If SetupDevices(DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("cbo_DeviceTypeSelection_" + iGPIBDeviceNumber.ToString("0")), ComboBox).SelectedIndex, iGPIBDeviceNumber - 1) Then
                        chk.Text = "Enabled"
                        GPIB_Device(iGPIBDeviceNumber - 1).bDeviceReadable = True
                    Else
                        ' On failure the instrument is returned to local control and stays
                        ' unreadable, and 'Err' is shown instead of 'Enabled'.
                        chk.Text = "Err"
                        GPIB_Device(iGPIBDeviceNumber - 1).Device.GoToLocal()
                        GPIB_Device(iGPIBDeviceNumber - 1).bDeviceReadable = False
                    End If
                Else
                    chk.Checked = False
                End If
            Else
                ' Unchecking returns the instrument to local control when a Device exists, and
                ' stops the poll thread from reading it.
                chk.Text = "Disabled"
                If GPIB_Device(iGPIBDeviceNumber - 1).Device IsNot Nothing Then GPIB_Device(iGPIBDeviceNumber - 1).Device.GoToLocal()
                GPIB_Device(iGPIBDeviceNumber - 1).bDeviceReadable = False
            End If
        Catch ex As Exception
            Call ShowMessage.ShowMessage.ShowMsg(ex, "frm_GPIBInterface - chk_GPIBActivated_X_CheckedChanged()" + vbNewLine +
                "Maybe there is problem with USB<->GPIB interface connection.", ShowMsgImage.image_error)
        End Try
    End Sub


    ''' <summary>
    ''' Publishes 'Disable' plus the eight current channel names to the data logger, so list
    ''' position n holds channel n.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstTemp As New List(Of String)
        lstTemp.Clear()
        lstTemp.Add("Disable")
        lstTemp.Add(tbo_ChannelName_1.Text)
        lstTemp.Add(tbo_ChannelName_2.Text)
        lstTemp.Add(tbo_ChannelName_3.Text)
        lstTemp.Add(tbo_ChannelName_4.Text)
        lstTemp.Add(tbo_ChannelName_5.Text)
        lstTemp.Add(tbo_ChannelName_6.Text)
        lstTemp.Add(tbo_ChannelName_7.Text)
        lstTemp.Add(tbo_ChannelName_8.Text)
        UserControl_DataLogger.plstDataLoggerEntrys = lstTemp

    End Sub


    ''' <summary>
    ''' Handler for the module-wide fetch event; it does nothing unless the data logger is
    ''' capturing. It visits each of the 20 logger slots that is in use and whose owner string is
    ''' contained in this form's name. For each such slot it looks up the slot's channel name among
    ''' the eight name boxes, then copies that channel's label value, unit and number format into
    ''' the slot.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As EventArgs)
        If ProjectWideVariables.bDataLoggerCapturesData Then
            Dim iNumberOfDigits As Integer
            Dim sDecimalZeros As String

            For iCnt As Integer = 1 To 20
                If FriendGlobal_strctDataLogger(iCnt).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(iCnt).sDLChannelInUseByThisForm) Then
                    ' Case order settles duplicates: if two channels share a name, the lower
                    ' channel number wins.
                    Select Case FriendGlobal_strctDataLogger(iCnt).sDLCurrentChannelName
                        Case tbo_ChannelName_1.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_1.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_1.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_1.Text)
                            sDecimalZeros = String.Empty
                            ' Builds a string of N zeros for the format: 3 decimal positions give
                            ' '0.000', and 0 gives '0.'.
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                        Case tbo_ChannelName_2.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_2.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_2.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_2.Text)
                            sDecimalZeros = String.Empty
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                        Case tbo_ChannelName_3.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_3.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_3.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_3.Text)
                            sDecimalZeros = String.Empty
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                        Case tbo_ChannelName_4.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_4.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_4.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_4.Text)
                            sDecimalZeros = String.Empty
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                        Case tbo_ChannelName_5.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_5.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_5.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_5.Text)
                            sDecimalZeros = String.Empty
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                        Case tbo_ChannelName_6.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_6.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_6.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_6.Text)
                            sDecimalZeros = String.Empty
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                        Case tbo_ChannelName_7.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_7.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_7.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_7.Text)
                            sDecimalZeros = String.Empty
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                        Case tbo_ChannelName_8.Text
                            FriendGlobal_strctDataLogger(iCnt).dDLCurrentChannelValue = mod_Convert_StringToDouble(lbl_DeviceResult_8.Text)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelUnit = tbo_Unit_8.Text
                            iNumberOfDigits = Convert.ToInt32(tbo_NumberOfDecimalPositions_8.Text)
                            sDecimalZeros = String.Empty
                            sDecimalZeros = sDecimalZeros.PadLeft(iNumberOfDigits, "0"c)
                            FriendGlobal_strctDataLogger(iCnt).sDLChannelValueFormat = "0." + sDecimalZeros
                    End Select
                End If
            Next iCnt
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Poll loop on the background thread. Each pass handles one channel: it reads the decimal
    ''' positions, reads a value if the channel is readable, formats it and posts it to the
    ''' channel's result label on the UI thread. It then sleeps 30 ms and moves to the next slot,
    ''' wrapping from 7 to 0. With eight slots, each channel is visited about every 240 ms plus
    ''' instrument time.
    ''' </summary>
    Private Sub ThreadProc()
        Dim iGPIB_DeviceCount As Integer = 0
        Dim sGPIB_DeviceValue_Formated_DEV_Index As String = "0"
        Dim sGPIB_DeviceValue_Result As String
        Dim dGPIB_DeviceValue_Result As Double
        Dim sDeviceValue_Formated_DEV_Index As String
        Dim iDecimalPositions As Integer


        Do Until bFormClosingInProgress
            Try
                'Collecting and formating data
                If Not DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_NumberOfDecimalPositions_" + (iGPIB_DeviceCount + 1).ToString("0")), TextBox).Text = String.Empty Then
                    iDecimalPositions = Convert.ToInt32(DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_NumberOfDecimalPositions_" + (iGPIB_DeviceCount + 1).ToString("0")), TextBox).Text)
                End If
                sDeviceValue_Formated_DEV_Index = String.Empty
                ' For example, 4 decimal positions give '0000', used below as the format '0.0000'.
                sDeviceValue_Formated_DEV_Index = sDeviceValue_Formated_DEV_Index.PadLeft(iDecimalPositions, "0"c)
                ' An unreadable channel shows 0, whether it has no type, is not enabled, or failed
                ' setup.
                If Not GPIB_Device(iGPIB_DeviceCount).bDeviceReadable Then
                    dGPIB_DeviceValue_Result = 0
                Else
                    'Note: "Me.Invoke" or "DirectCast(Me.Controls(" and so on next code both throwed very often an NullRefenceException
                    'This special kind of calling the controls works very well
                    Dim DeviceNr As Integer = CInt(Me.Invoke(New SetControlValueCallFunction(Of Integer)(Function() DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("cbo_DeviceTypeSelection_" + (iGPIB_DeviceCount + 1).ToString("0")), ComboBox).SelectedIndex)))


                    ' DeviceNr is the combo index, which is also the index into
                    ' lstSupportedGPIBDevices that selects the read command.
                    sGPIB_DeviceValue_Result = GPIB_ReadData(DeviceNr, iGPIB_DeviceCount, False)
                    ' GPIB_ReadData returns 'Try fail' when the write or read throws. Any reply
                    ' containing 'fail', in any letter case, is shown as 0.
                    If sGPIB_DeviceValue_Result.ToLower.Contains("fail") Then
                        dGPIB_DeviceValue_Result = 0
                    Else
                        ' The reply is cut four characters after the start of 'E' (the 'E', the
                        ' sign and two exponent digits), which drops any trailing terminator. For
                        ' example, '+1.23456789E+00' followed by a line feed becomes
                        ' '+1.23456789E+00', parsed with the invariant culture as 1.23456789. A
                        ' reply with no 'E' after its first character leaves
                        ' dGPIB_DeviceValue_Result unchanged.
                        If sGPIB_DeviceValue_Result.IndexOf("E") >= 1 Then
                            sGPIB_DeviceValue_Result = sGPIB_DeviceValue_Result.Substring(0, sGPIB_DeviceValue_Result.IndexOf("E") + 4)
                            dGPIB_DeviceValue_Result = Double.Parse(sGPIB_DeviceValue_Result, CultureInfo.InvariantCulture)
                        End If
                    End If
                End If

                ' Packs the zero-based channel index and the formatted value into one string:
                ' channel index 2 with 1.23456789 at 3 decimals gives '02_1.235'. The decimal
                ' separator follows the current culture.
                sGPIB_DeviceValue_Formated_DEV_Index = iGPIB_DeviceCount.ToString("00") + "_" + dGPIB_DeviceValue_Result.ToString("0." + sDeviceValue_Formated_DEV_Index)

                If Not bFormClosingInProgress Then
                    If sGPIB_DeviceValue_Formated_DEV_Index.Length >= 3 Then
                        ' Unpacks the string. The first two characters give the slot index, so 02
                        ' selects lbl_DeviceResult_3. Everything after the three-character prefix
                        ' ('1.235') becomes the label text, set through Me.Invoke on the UI
                        ' thread.
                        Dim iDeviceNumber As Integer = Convert.ToInt32(sGPIB_DeviceValue_Formated_DEV_Index.Substring(0, 2))
                        Me.Invoke(New SetControlValueCallSub(Sub()
                                                                 DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("lbl_DeviceResult_" + (iDeviceNumber + 1).ToString("0")), Label).Text = mod_Functions_StringRight(sGPIB_DeviceValue_Formated_DEV_Index, sGPIB_DeviceValue_Formated_DEV_Index.Length - 3)
                                                             End Sub))
                    End If
                End If
                ' The 30 ms pause applies per channel, not per full round over all eight.
                System.Threading.Thread.Sleep(30)

                ' Wraps after the last slot: GPIB_Device.Count is 8, so the index runs 0 to 7.
                If iGPIB_DeviceCount < Convert.ToInt32(GPIB_Device.Count) - 1 Then
                    iGPIB_DeviceCount += 1
                Else
                    iGPIB_DeviceCount = 0
                End If

            Catch ex As Exception
                ' During closing, exceptions (including the abort) are swallowed. Otherwise the
                ' error is shown and polling restarts at channel 1.
                If bFormClosingInProgress = False Then
                    ShowMessage.ShowMessage.ShowMsg(ex, "frm_GPIBInterface - WorkerThread", ShowMsgImage.image_error)
                    iGPIB_DeviceCount = 0
                End If
            End Try
        Loop

    End Sub

    ''' <summary>
    ''' Sends the type's ID command when bReadID is True, otherwise its read command, and returns
    ''' the instrument's reply as a string; the poll loop passes False. Any exception, including a
    ''' failed read or a Nothing Device, yields 'Try fail'.
    ''' </summary>
    Private Function GPIB_ReadData(ByVal _cbo_DeviceTypeSelection_SelectedIndex As Integer, ByVal _iDeviceNr As Integer, ByVal bReadID As Boolean) As String
        Dim sRet As String
        Dim sSendStringCmd As String
        Dim cDeviceList As New cls_DeviceList

        Try
            cDeviceList = lstSupportedGPIBDevices(_cbo_DeviceTypeSelection_SelectedIndex)
            If bReadID Then
                sSendStringCmd = cDeviceList.sReadIDCmd
            Else
                sSendStringCmd = cDeviceList.sReadDataCmd
            End If
            sRet = String.Empty
            Call GPIB_Device(_iDeviceNr).Device.Write(sSendStringCmd)
            sRet = GPIB_Device(_iDeviceNr).Device.ReadString()
        Catch ex As Exception
            sRet = "Try fail"
        End Try
        Return sRet
    End Function

#Region "Click events from menue strip"

    ''' <summary>
    ''' Starts a fresh configuration that is bound to no file. With unsaved changes, Yes goes ahead
    ''' only if Save succeeds, Cancel aborts, and No discards the changes. Resetting the combo boxes
    ''' also releases each channel's Device, and clearing the path makes the next Save ask for a
    ''' file name.
    ''' </summary>
    Private Sub NewXGPIBFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewXGPBFile.Click
        Dim bAllowLoadAnotherFile As Boolean = True
        If Text.IndexOf("*") >= 0 Then
            Dim iResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("Save changes before?", "", ShowMsgImage.image_question, ShowMsgButtons.button_yes_no_cancel, ShowMsgDefaultButton.second, "Save changes", "Microsoft Sans Serif", 8)
            If iResult = DialogResult.Yes Then
                bAllowLoadAnotherFile = Save()
            ElseIf iResult = DialogResult.Cancel Then
                Exit Sub
            Else
                bAllowLoadAnotherFile = True
            End If
        End If

        If bAllowLoadAnotherFile Then
            Cursor.Current = Cursors.WaitCursor
            Call TextBoxes_Init()
            Call ComboBoxes_Init()
            Call DataLogger_Init()

            tssl.Text = "Opened file (XGPB): None"
            sXGPBFile_PathAndName = String.Empty
            Call SetRemoveAsteriskInFormTitel(False)
            Cursor.Current = Cursors.Default

        End If

    End Sub


    ''' <summary>
    ''' Shows the same unsaved-changes prompt as New. The dialog starts in the XGPBFiles folder
    ''' derived from the project root and the last project-wide path. The status strip and the
    ''' project-wide path are updated only when loading succeeds.
    ''' </summary>
    Private Sub LoadXGPIBFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXGPBFile.Click
        Dim fdOpenFileDialog As OpenFileDialog = New OpenFileDialog
        Dim bAllowLoadAnotherFile As Boolean = True
        If Text.IndexOf("*") >= 0 Then
            Dim iResult As DialogResult = ShowMessage.ShowMessage.ShowMsg("Save changes before?", "", ShowMsgImage.image_question, ShowMsgButtons.button_yes_no_cancel, ShowMsgDefaultButton.second, "Save changes", "Microsoft Sans Serif", 8)
            If iResult = DialogResult.Yes Then
                bAllowLoadAnotherFile = Save()
            ElseIf iResult = DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        If bAllowLoadAnotherFile = True Then
            fdOpenFileDialog.InitialDirectory = SetGetPathFor_xx_FileMaybeGenerateFolder(ProjectWideVariables.sxxxFile_RootPath, "XGPBFiles", ProjectWideVariables.sXGPBFile_PathAndName)
            fdOpenFileDialog.FileName = ".XGPB"
            fdOpenFileDialog.Filter = "XML test files (*.xgpb)|*.xgpb|(*.XGPB)|*.XGPB|all files (*.*)|*.*"
            If fdOpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Only a name ending in "XGPB" (any case) becomes the file to save to; other
                ' names are skipped without a message.
                If mod_Functions_StringRight(fdOpenFileDialog.FileName, 4).ToUpper = "XGPB" Then
                    sXGPBFile_PathAndName = fdOpenFileDialog.FileName
                    If LoadXGPBFile_Function(sXGPBFile_PathAndName) Then
                        tssl.Text = "Opened file (XGPB): " + System.IO.Path.GetFileName(sXGPBFile_PathAndName)
                        ProjectWideVariables.sXGPBFile_PathAndName = sXGPBFile_PathAndName
                    End If
                End If
            End If

            ' Makes every direct child control visible after the dialog, whether or not a file was
            ' loaded.
            For Each ctl As Control In Controls
                ctl.Visible = True
            Next ctl

        End If

    End Sub


    Private Sub SaveXGPBFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveXGPBFile.Click
        Call Save()
    End Sub


    ''' <summary>
    ''' Writes to the bound path. Without one it defers to SaveAs, which sets the path and calls
    ''' Save again, so the recursion stops after one level. On success the asterisk is removed, the
    ''' path is published project-wide and a confirmation is shown. A failed write returns False and
    ''' leaves the title as it was.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bReturn As Boolean = False
        If sXGPBFile_PathAndName <> String.Empty Then
            If SaveXGPBFile_Function(sXGPBFile_PathAndName) Then
                Call SetRemoveAsteriskInFormTitel(False)
                ProjectWideVariables.sXGPBFile_PathAndName = sXGPBFile_PathAndName
                tssl.Text = "Opened file (XGPB): " + System.IO.Path.GetFileName(ProjectWideVariables.sXGPBFile_PathAndName)
                Call ShowMessage.ShowMessage.ShowMsg("""" + System.IO.Path.GetFileName(ProjectWideVariables.sXGPBFile_PathAndName) + """ successfully saved", ShowMsgImage.image_information)
                bReturn = True
            Else
                'bReturn stays false
            End If
        Else
            bReturn = SaveAs()
        End If
        Return bReturn
    End Function


    Private Sub SaveAsXGPBFile_Click() Handles SaveAsXGPBFile.Click
        Call SaveAs()
    End Sub


    ''' <summary>
    ''' Suggests a name made of 'XGPBFile_', the text from mod_Functions_SuggestionForFileName and
    ''' the current time as day-month-year_hours-minutes-seconds. Cancelling returns False and
    ''' leaves the bound path unchanged.
    ''' </summary>
    Private Function SaveAs() As Boolean

        Dim sfdSaveFileDialog As SaveFileDialog = New SaveFileDialog
        Dim bReturn As Boolean = False

        sfdSaveFileDialog.InitialDirectory = SetGetPathFor_xx_FileMaybeGenerateFolder(ProjectWideVariables.sxxxFile_RootPath, "XGPBFiles", sXGPBFile_PathAndName)
        sfdSaveFileDialog.FileName = "XGPBFile_" + mod_Functions_SuggestionForFileName() + "_" + System.DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") + ".xgpb"
        sfdSaveFileDialog.Filter = "XML test files (*.xgpb)|*.xgpb"
        If sfdSaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The chosen path becomes the bound path before writing, even if the write then fails.
            sXGPBFile_PathAndName = sfdSaveFileDialog.FileName
            bReturn = Save()
        End If
        Return bReturn

    End Function

#End Region

    ''' <summary>
    ''' Loads a settings file into the form in two passes over the XML. The first pass counts
    ''' elements for the progress bar and checks the PCA_Version element with
    ''' mod_Functions_CheckIfItIsAllowedToOpenThisFile; a refused file jumps to LoadingFinished with
    ''' False. The second pass walks the nodes, tracks the current tab page, Control_ wrapper and
    ''' user control, and writes each value element into the matching control. Returns False on
    ''' refusal or exception; a missing file shows a warning and returns True.
    ''' </summary>
    Private Function LoadXGPBFile_Function(ByVal sXGPBFile_PathAndName As String) As Boolean
        Dim XmlReader As XmlReader
        Dim iTotalElements As Integer = 0
        Dim iRunningElements As Integer = 0
        Dim sElementName As String = String.Empty
        Dim bLoadingSuccessful As Boolean = True

#Region "Definition of specificated  local variables"

        Dim sActualTabPageName As String = String.Empty
        Dim sActualElementName As String = String.Empty
        Dim sActualUserControlName As String = String.Empty
        Dim iCurrentType As Integer = 0
        Dim ControlSearchResult As Control = Nothing
        Dim sMuxSelectedItem As String = String.Empty
        Dim iMuxSelectedIndex As Integer = 0
        Dim bMuxSelectedItemFound As Boolean = False
        Dim Device As Type

#End Region

        ' The project-wide flag is raised for the whole load and cleared on every exit path,
        ' including the refusal jump.
        ProjectWideVariables.bCurrentlyLoadingFile = True
        'Check existing of file
        If System.IO.File.Exists(sXGPBFile_PathAndName) Then
            bCurrentlyLoadingFile = False
            'do some inits
            bProgressBarClosedManually = False

            Using frmProgressBar As New frm_ProgressBar(New ProgressBarEventArgs(2, "Please wait while loading .xGPB file. This may take several seconds.", 0, 0, "elements", True, True),
                                               0, 0)
                Try
                    Call mod_Functions_Form_EnableTrue_DisableFalse(False)

#Region "Backcount each element for proggress bar"
                    iTotalElements = 0
                    'We need first of all the amount of existing elements for showing proggress bar on LoadingXTIDFile_Function
                    XmlReader = XmlReader.Create(sXGPBFile_PathAndName)
                    With XmlReader
                        Do While (Not .EOF And bProgressBarClosedManually = False)
                            .Read()
                            If .NodeType = XmlNodeType.Element Then
                                iTotalElements += 1
                            End If
                            ' ReadElementContentAsString moves the reader past the PCA_Version
                            ' element.
                            If .Name = "PCA_Version" Then
                                If mod_Functions_CheckIfItIsAllowedToOpenThisFile(.ReadElementContentAsString) = False Then
                                    bLoadingSuccessful = False
                                    .Close()
                                    GoTo LoadingFinished
                                End If
                            End If
                        Loop
                        .Close()
                    End With
#End Region

                    ' Sets the bar's maximum from the first pass before the second pass reports
                    ' progress.
                    frmProgressBar.piMaxValue = iTotalElements

#Region "Running through Xml file until end of file"
                    XmlReader = XmlReader.Create(sXGPBFile_PathAndName)

                    With XmlReader
                        Do While (Not .EOF And bProgressBarClosedManually = False)
                            .Read()

                            'Correct and current name of the input. Important for loading old files. All names (for converting) must be entered into mod_XMLHandling_MigrateElementNames
                            sActualElementName = mod_XMLHandling_MigrateXTID_XTST_XREPElementNames(.Name, IO.Path.GetExtension(ProjectWideVariables.sXTSTFile_PathAndName))

                            If .NodeType = XmlNodeType.Element Then
                                ' Caps the progress value at the count from the first pass.
                                If iRunningElements < iTotalElements Then
                                    iRunningElements += 1
                                    frmProgressBar.piCurrentValue = iRunningElements
                                End If

                                ' --- Write here the load functionality ----------


                                If sActualElementName.StartsWith("TabPage") = True Then
                                    ' Strips the prefix and its underscore, so
                                    ' 'TabPage_tp_SettingsMeasurements' gives
                                    ' 'tp_SettingsMeasurements'.
                                    sActualTabPageName = mod_Functions_StringRight(sActualElementName, sActualElementName.Length - "TabPage".Length - 1)

                                ElseIf sActualElementName.StartsWith("Control") = True Then
                                    ' A Control_ wrapper: 'Control_cbo_DeviceTypeSelection_1'
                                    ' gives 'cbo_DeviceTypeSelection_1'. Type 1 means the next
                                    ' value element belongs to that control.
                                    sElementName = mod_Functions_StringRight(sActualElementName, sActualElementName.Length - "Control".Length - 1)
                                    iCurrentType = 1

                                ElseIf sActualElementName.StartsWith("UserControl") = True Then
                                    ' A user control wrapper: 'UserControl_DataLogger' gives
                                    ' 'DataLogger'. It narrows the control search for the Control_
                                    ' wrappers nested inside it.
                                    sActualUserControlName = mod_Functions_StringRight(sActualElementName, sActualElementName.Length - "UserControl".Length - 1)
                                    iCurrentType = 2
                                Else
                                    ' Any other element is a value element. It is applied only
                                    ' inside a Control_ wrapper, after the control is located by
                                    ' user control, wrapper name, element name and tab page.
                                    If iCurrentType = 1 Then
                                        ControlSearchResult = mod_Functions_SearchInsideActiveFormForControl(sActualUserControlName, sElementName, sActualElementName, Me, "", sActualTabPageName, False, Nothing)
                                        If ControlSearchResult IsNot Nothing Then
                                            Device = ControlSearchResult.GetType
                                            Select Case Device
                                                Case GetType(ComboBox)
                                                    ' Combo box indices are written by
                                                    ' Write_DBL____ValueIntoXMLFile, which writes 3 as
                                                    ' '3', so they read back as integers. Out-of-range
                                                    ' indices are ignored. An accepted index raises
                                                    ' SelectedIndexChanged and so opens a Device for
                                                    ' that channel.
                                                    Dim iIndex As Integer = .ReadElementContentAsInt
                                                    'Filter possible invalid values and overtake only valid values
                                                    If iIndex >= 0 Then
                                                        If iIndex <= CType(ControlSearchResult, ComboBox).Items.Count - 1 Then
                                                            CType(ControlSearchResult, ComboBox).SelectedIndex = iIndex
                                                            CType(ControlSearchResult, ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                                                            CType(ControlSearchResult, ComboBox).Invalidate()
                                                            sElementName = ""
                                                        End If
                                                    End If

                                                Case GetType(TextBox)
                                                    ' Text boxes take the element text as is; no
                                                    ' validation runs here.
                                                    CType(ControlSearchResult, TextBox).Text = .ReadElementString
                                                    CType(ControlSearchResult, TextBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                                                    CType(ControlSearchResult, TextBox).Invalidate()
                                                    sElementName = ""

                                                Case GetType(ACU_Controls.MuxControl)
                                                    ' Of the three multiplexer values, only the selected
                                                    ' index is restored. A negative index becomes 0, and
                                                    ' an index beyond the item list is ignored.
                                                    If sActualElementName = "piMuxSelectedIndex" Then
                                                        iMuxSelectedIndex = .ReadElementContentAsInt
                                                        'Filter possible invalid values and overtake only valid values
                                                        If iMuxSelectedIndex < 0 Then iMuxSelectedIndex = 0
                                                        If iMuxSelectedIndex <= CType(ControlSearchResult, ACU_Controls.MuxControl).pcboMuxItems.Count - 1 Then
                                                            CType(ControlSearchResult, ACU_Controls.MuxControl).piMuxSelectedIndex = iMuxSelectedIndex
                                                            ControlSearchResult.Invalidate()
                                                        End If
                                                        CType(ControlSearchResult, ACU_Controls.MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
                                                    End If

                                            End Select
                                        End If
                                    End If
                                End If
                            Else
                                ' Save writes a 'TabPage: ' comment before each tab page element
                                ' and the nine-character prefix is stripped here. The name
                                ' therefore holds the page's Text until the TabPage_ element
                                ' replaces it with the page's Name.
                                If .NodeType = XmlNodeType.Comment Then
                                    If .Value.Contains("TabPage:") = True Then
                                        sActualTabPageName = mod_Functions_StringRight(.Value, .Value.Length - 9)
                                    End If
                                Else
                                    ' Closing a wrapper ends its scope, so later value elements
                                    ' are not applied to a stale control.
                                    If .NodeType = XmlNodeType.EndElement Then
                                        If sActualElementName.StartsWith("Control") = True Then
                                            sElementName = String.Empty
                                            iCurrentType = 0
                                        End If

                                        If sActualElementName.StartsWith("UserControl") = True Then
                                            sActualUserControlName = String.Empty
                                            iCurrentType = 0
                                        End If
                                    End If

                                End If
                            End If
                            ' Lets the UI, including the progress bar, process messages during a
                            ' long load.
                            Application.DoEvents()
                        Loop

                        .Close()
                    End With

                    ' After loading, pushes the eight loaded channel names into items 1 to 8 of
                    ' the 20 multiplexer controls, as the name boxes' Leave handler would.
                    Dim ucDataLogger As uc_DataLogger = CType(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_DataLogger)).Controls("UserControl_DataLogger"), uc_DataLogger)
                    Dim sName As String
                    For iCnt1 As Integer = 1 To 8
                        sName = DirectCast(tc_TabControl.TabPages(tc_TabControl.TabPages.IndexOf(tp_SettingsMeasurements)).Controls("tbo_ChannelName_" + iCnt1.ToString("0")), TextBox).Text
                        For iCnt2 As Integer = 1 To 20
                            DirectCast(ucDataLogger.Controls("mxctrl_DataLogger" + iCnt2.ToString("00")), ACU_Controls.MuxControl).pcboMuxItems(iCnt1) = sName
                            DirectCast(ucDataLogger.Controls("mxctrl_DataLogger" + iCnt2.ToString("00")), ACU_Controls.MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
                        Next iCnt2
                    Next iCnt1
#End Region

                Catch ex As Exception
                    ' The reader is closed only if it is still open.
                    bLoadingSuccessful = False
                    If XmlReader IsNot Nothing AndAlso XmlReader.ReadState <> Xml.ReadState.Closed Then XmlReader.Close()
                    ShowMessage.ShowMessage.ShowMsg(ex, "frm_GPIBInterface - LoadXGPBFile_Function", ShowMsgImage.image_error)
                End Try
                ProjectWideVariables.bCurrentlyLoadingFile = False
            End Using

        Else
            ShowMessage.ShowMessage.ShowMsg("The .xtst file (" + System.IO.Path.GetFileName(sXGPBFile_PathAndName) + ") is not available.", ShowMsgImage.image_warning, "File not available.", "Microsoft Sans Serif", 8)
        End If

' Reached both at the normal end and through the refusal jump; the form is re-enabled in both
' cases.
LoadingFinished:
        ProjectWideVariables.bCurrentlyLoadingFile = False
        Call mod_Functions_Form_EnableTrue_DisableFalse(True)
        bCurrentlyLoadingFile = False
        Return bLoadingSuccessful

    End Function


    ''' <summary>
    ''' Writes the form's state as indented UTF-16 XML. The root holds a comment, the date, the time
    ''' and a fixed version string. Then, for each tab page of each TabControl directly on the form,
    ''' it writes a 'TabPage: ' comment and a TabPage_ element. Combo boxes, non-empty text boxes
    ''' and the data logger's multiplexer controls go inside as Control_ wrappers around value
    ''' elements, matching what LoadXGPBFile_Function reads. Only direct children of a tab page are
    ''' visited. Returns True only when the whole document was written and closed.
    ''' </summary>
    Friend Function SaveXGPBFile_Function(ByVal sXGPB_PathAndName As String) As Boolean
        Dim clsUniCodeEncoding As UnicodeEncoding = New UnicodeEncoding
        Dim xtwXmlTextWriter As XmlTextWriter
        Dim xwsXmlWriterSettings As XmlWriterSettings
        Dim sIdentifier As String = ""
        Dim bSavingSuccessful As Boolean = False

        Call mod_Functions_Form_EnableTrue_DisableFalse(False)
        xwsXmlWriterSettings = New XmlWriterSettings
        xwsXmlWriterSettings.Indent = True
        Try
            ' The writer creates the file at the given path, or overwrites it if it exists.
            xtwXmlTextWriter = New XmlTextWriter(sXGPB_PathAndName, clsUniCodeEncoding)
#Region "Writing Input channel data into Xml file"
            With xtwXmlTextWriter
                .Formatting = Formatting.Indented
                .Indentation = 4
                .WriteStartDocument()
                .WriteStartElement("PowerConfigAdvanced_GPIB-InterfaceConfigurationFile_XGPB")

                .WriteComment(">>> This file contains GPIB interface settings")
                .WriteElementString("FileDate", Xml.XmlConvert.ToString(Date.Now, "dd.MM.yyyy"))
                .WriteElementString("FileTime", Xml.XmlConvert.ToString(Date.Now, "HH:mm:ss"))
                ' LoadXGPBFile_Function passes this element's text to
                ' mod_Functions_CheckIfItIsAllowedToOpenThisFile.
                .WriteElementString("PCA_Version", "7.9.8 / 04.09.2026")

                ' Walks only TabControls that sit directly on the form.
                For Each TopControl As Control In Me.Controls
                    If TypeOf TopControl Is TabControl Then
                        For Each TabPage As Control In TopControl.Controls
                            .WriteComment("TabPage: " + TabPage.Text)
                            .WriteStartElement("TabPage_" + TabPage.Name)

#Region "Write controls/measurement data into Xml file"
                            For Each Control As Control In TabPage.Controls
                                Select Case Control.GetType
                                    Case GetType(ComboBox)
                                        .WriteStartElement("Control_" + Control.Name)
                                        ' Stores the index, not the item text. The item text is
                                        ' passed as the comment, so when non-empty it appears as
                                        ' an XML comment above the value.
                                        Call Write_DBL____ValueIntoXMLFile(xtwXmlTextWriter, Control.Name, DirectCast(Control, ComboBox).SelectedIndex, CStr(DirectCast(Control, ComboBox).SelectedItem))
                                        .WriteEndElement()
                                        Control.BackColor = ProjectWideConstants.cColorBackUnchanged

                                    Case GetType(TextBox)
                                        ' Empty text boxes are skipped, so loading such a file
                                        ' leaves the box with whatever text it already has.
                                        If DirectCast(Control, TextBox).Text.Length >= 1 Then
                                            .WriteStartElement("Control_" + Control.Name)
                                            .WriteElementString(Control.Name, DirectCast(Control, TextBox).Text)
                                            .WriteEndElement()
                                            Control.BackColor = ProjectWideConstants.cColorBackUnchanged
                                        End If
                                    ' The element is named after the user control itself,
                                    ' 'UserControl_DataLogger', which the loader recognises by its
                                    ' prefix.
                                    Case GetType(uc_DataLogger)
                                        'User Control (Data Logger): write the multiplexer settings into the file
                                        .WriteStartElement(Control.Name)
                                        For Each ucCtrl As Control In Control.Controls
                                            If TypeOf ucCtrl Is ACU_Controls.MuxControl Then
                                                .WriteStartElement("Control_" + ucCtrl.Name)
                                                Call Write_INT____ValueIntoXMLFile(xtwXmlTextWriter, "piMuxSelectedIndex", DirectCast(ucCtrl, ACU_Controls.MuxControl).piMuxSelectedIndex, "")
                                                ' The item text is written only when an item is
                                                ' selected; otherwise an empty element keeps the
                                                ' structure fixed.
                                                If DirectCast(ucCtrl, ACU_Controls.MuxControl).piMuxSelectedIndex >= 0 Then
                                                    Call Write_STRING_ValueIntoXMLFile(xtwXmlTextWriter, "psMuxSelectedItem", DirectCast(ucCtrl, ACU_Controls.MuxControl).psMuxSelectedItem.ToString, "")
                                                Else
                                                    Call Write_STRING_ValueIntoXMLFile(xtwXmlTextWriter, "psMuxSelectedItem", "", "")
                                                End If
                                                Call Write_BOOL___ValueIntoXMLFile(xtwXmlTextWriter, "pbInvertedOutput", DirectCast(ucCtrl, ACU_Controls.MuxControl).pbInvertedOutput, "")
                                                .WriteEndElement()
                                                DirectCast(ucCtrl, ACU_Controls.MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
                                            End If
                                        Next ucCtrl
                                        .WriteEndElement()

                                End Select
                            Next Control
#End Region

                            ' Closes the TabPage_ element; the final WriteEndElement below closes
                            ' the root before Close flushes the file.
                            .WriteEndElement()
                        Next TabPage
                    End If
                Next TopControl

                .WriteEndElement()
                .Close()

            End With
#End Region

            bSavingSuccessful = True

        Catch ex As Exception
            ' On failure the writer is closed if still open and the error is shown; the form is
            ' re-enabled either way.
            If xtwXmlTextWriter IsNot Nothing AndAlso xtwXmlTextWriter.WriteState <> WriteState.Closed Then xtwXmlTextWriter.Close()
            ShowMessage.ShowMessage.ShowMsg(ex, "frm_GPIBInterface - SaveXGPBFile_Function", ShowMsgImage.image_error)
        End Try


        Call mod_Functions_Form_EnableTrue_DisableFalse(True)

        Return bSavingSuccessful

    End Function


    ''' <summary>
    ''' All four writers share this shape: an optional XML comment when the text is non-empty, then
    ''' one element holding the typed value as formatted by WriteValue, e.g. True as 'true' and 3.0
    ''' as '3'.
    ''' </summary>
    Private Sub Write_DBL____ValueIntoXMLFile(ByVal _XmlTextWriter As Xml.XmlTextWriter, ByVal _sElementName As String, ByVal _dElementValue As Double, Optional ByVal _sComment As String = "")
        If _sComment IsNot Nothing Then
            If _sComment.Length >= 1 Then _XmlTextWriter.WriteComment(_sComment)
        End If
        _XmlTextWriter.WriteStartElement(_sElementName)
        _XmlTextWriter.WriteValue(_dElementValue)
        _XmlTextWriter.WriteEndElement()

    End Sub


    ''' <summary>
    ''' Boolean variant, used for pbInvertedOutput.
    ''' </summary>
    Private Sub Write_BOOL___ValueIntoXMLFile(ByVal _XmlTextWriter As Xml.XmlTextWriter, ByVal _sElementName As String, ByVal _bElementValue As Boolean, ByVal _sComment As String)
        If _sComment IsNot Nothing Then
            If _sComment.Length >= 1 Then _XmlTextWriter.WriteComment(_sComment)
        End If
        _XmlTextWriter.WriteStartElement(_sElementName)
        _XmlTextWriter.WriteValue(_bElementValue)
        _XmlTextWriter.WriteEndElement()

    End Sub


    ''' <summary>
    ''' String variant; an empty value gives an empty element.
    ''' </summary>
    Private Sub Write_STRING_ValueIntoXMLFile(ByVal _XmlTextWriter As Xml.XmlTextWriter, ByVal _sElementName As String, ByVal _sElementValue As String, ByVal _sComment As String)
        If _sComment IsNot Nothing Then
            If _sComment.Length >= 1 Then _XmlTextWriter.WriteComment(_sComment)
        End If
        _XmlTextWriter.WriteStartElement(_sElementName)
        _XmlTextWriter.WriteValue(_sElementValue)
        _XmlTextWriter.WriteEndElement()

    End Sub


    ''' <summary>
    ''' Integer variant, used for the multiplexer's selected index, which the loader reads back with
    ''' ReadElementContentAsInt.
    ''' </summary>
    Private Sub Write_INT____ValueIntoXMLFile(ByVal _XmlTextWriter As Xml.XmlTextWriter, ByVal _sElementName As String, ByVal _iElementValue As Integer, ByVal _sComment As String)
        If _sComment IsNot Nothing Then
            If _sComment.Length >= 1 Then _XmlTextWriter.WriteComment(_sComment)
        End If
        _XmlTextWriter.WriteStartElement(_sElementName)
        _XmlTextWriter.WriteValue(_iElementValue)
        _XmlTextWriter.WriteEndElement()

    End Sub

End Class
End Namespace
