' Configures and monitors an SPI ADC module attached to port 3 or 4 of an SPI hub, with four
' channels of user gain and offset, comparator indicators and calibration values. Both
' constructors reset the shared state, and Load then takes the hub port from the last character of
' sParentName and picks that port's FSP register numbers. Load then sets up the boxes and live
' view, attaches handlers and starts Timer750ms. Content changes of child controls go through the
' one stored delegate _handler to a shared module function, and Dispose detaches them again. Live
' view and 16x averaging flip bits of FSP086_SPI_Ext_Cfg at once, the read button raises three
' read requests, and the write button only arms iProgramEEPROMState.
Option Explicit On


Namespace Power_Config_Advanced
Partial Class uc_SPI_ADC_Module_03_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

    Friend Sub New()
        ' One delegate instance is kept in _handler so that RemoveHandlers can detach exactly what
        ' AddHandlers attached. The lambda reads the field frmParentForm each time it runs, so
        ' after Load has replaced it with the real parent form, later events pass that form rather
        ' than the one created below.
        _handler = New System.EventHandler(Sub(sender As Object, e As System.EventArgs)
                                               mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, frmParentForm)
                                           End Sub)
        bFSP101InitializationDone = False
        iMyModuleID = "03"
        iMyModuleVersion = "00"
        ulFSP106_ExtSPI_Status = 0UL
        sCurrentlySelectedTabPage = String.Empty
        iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch = 0
        bThereIsReallyAModuleConnectedToThisSPIChannel = False
        bIgnoreCheckedChangedEvent = False
        iParentUSINr = -1
        iParentModuleNr = -1
        sParentName = String.Empty
        ' An empty form is held here until Load assigns Me.ParentForm, so frmParentForm is not
        ' Nothing before Load.
        frmParentForm = New System.Windows.Forms.Form()
        iFSPxxx_ExtSPI_x_ADCandUser_OFFSET_CHx = 0
        iFSPxxx_ExtSPI_x_ADCandUser_GAIN_CHx = 0
        iFSPxxx_ExtSPI_x_ADC_OffsetGain = 0
        iProgramEEPROMState = 0
        iProgramEEPROMNextState = 0
        bEEPROMProgrammingAbborted = False
        lst_sEEPROMWriteAddress = New List(Of String)
        lst_sEEPROMWriteData = New List(Of String)
        sFSP095_ExtSPIEEPROMCfg_Data = String.Empty
        sFSP106_ExtSPIStatus_Data = String.Empty
        sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data = String.Empty
        lstADCOffsets = New List(Of Long)
        lstADCGains = New List(Of Long)
        iListIndex = 0
        ' Gain 1 and offset 0 are neutral values: a value scaled with them stays unchanged.
        dGain = 1.0
        dOffset = 0.0
        lGain = 1L
        lOffset = 0L

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets the same defaults as the parameterless constructor, then records the parent USI and
    ''' module numbers and the parent name. The parent name must end in the hub port digit, because
    ''' Load converts its last character to the port number.
    ''' </summary>
    Friend Sub New(ByVal iconstructorParent_USINr As Integer, ByVal iconstructorParent_ModuleNr As Integer, ByVal sconstructorParentName As String, ByVal iconstructorPosLeft As Integer, ByVal iconstructorPosTop As Integer)
        _handler = New System.EventHandler(Sub(sender As Object, e As System.EventArgs)
                                               mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, frmParentForm)
                                           End Sub)
        bFSP101InitializationDone = False
        iMyModuleID = "03"
        iMyModuleVersion = "00"
        ulFSP106_ExtSPI_Status = 0UL
        sCurrentlySelectedTabPage = String.Empty
        iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch = 0
        bThereIsReallyAModuleConnectedToThisSPIChannel = False
        bIgnoreCheckedChangedEvent = False
        iParentUSINr = -1
        iParentModuleNr = -1
        sParentName = String.Empty
        frmParentForm = New System.Windows.Forms.Form()
        iFSPxxx_ExtSPI_x_ADCandUser_OFFSET_CHx = 0
        iFSPxxx_ExtSPI_x_ADCandUser_GAIN_CHx = 0
        iFSPxxx_ExtSPI_x_ADC_OffsetGain = 0
        iProgramEEPROMState = 0
        iProgramEEPROMNextState = 0
        bEEPROMProgrammingAbborted = False
        lst_sEEPROMWriteAddress = New List(Of String)
        lst_sEEPROMWriteData = New List(Of String)
        sFSP095_ExtSPIEEPROMCfg_Data = String.Empty
        sFSP106_ExtSPIStatus_Data = String.Empty
        sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data = String.Empty
        lstADCOffsets = New List(Of Long)
        lstADCGains = New List(Of Long)
        iListIndex = 0
        dGain = 1.0
        dOffset = 0.0
        lGain = 1L
        lOffset = 0L

        InitializeComponent()

        ' These overwrite the -1 and empty defaults set above, after InitializeComponent has built
        ' the child controls.
        iParentUSINr = iconstructorParent_USINr
        iParentModuleNr = iconstructorParent_ModuleNr
        sParentName = sconstructorParentName
        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop
    End Sub

    ''' <summary>
    ''' Every later step depends on iMySPIHubPortNumber. A parent name ending in "4" gives port 4,
    ''' and a last character that is not a digit makes Convert.ToInt32 throw here.
    ''' </summary>
    Private Sub LoadThisUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' These values are needed for different purposes, just do it
        iMySPIHubPortNumber = Convert.ToInt32(mod_Functions.mod_Functions_StringRight(sParentName, 1)) ' --> Access this value is needed for accessing the specific S-FSP.
        frmParentForm = Me.ParentForm ' Reference to the parent form.

        ' Example: port 3 selects the register numbers 102, 103 and 115, and port 4 selects 104,
        ' 105 and 119. These are the same FSP numbers that the read button names as strings.
        If iMySPIHubPortNumber = 3 Then
            iFSPxxx_ExtSPI_x_ADCandUser_OFFSET_CHx = 102
            iFSPxxx_ExtSPI_x_ADCandUser_GAIN_CHx = 103
            iFSPxxx_ExtSPI_x_ADC_OffsetGain = 115
        ElseIf iMySPIHubPortNumber = 4 Then
            iFSPxxx_ExtSPI_x_ADCandUser_OFFSET_CHx = 104
            iFSPxxx_ExtSPI_x_ADCandUser_GAIN_CHx = 105
            iFSPxxx_ExtSPI_x_ADC_OffsetGain = 119
        Else
            ' Disable all controls if this SPI hub parent-UC is not in SPI hub port 3 or 4.
            For Each FControl As Control In Me.Controls
                ' Only direct children are disabled. The early Exit Sub below also skips
                ' AddHandlers and the timer start, so a control on a wrong port never reacts to
                ' edits or incoming FSP data.
                FControl.Enabled = False
            Next
            ShowMessage.ShowMessage.ShowMsg("SPI ADC modules can only be operated on SPI ports 3 and 4 of the SPI hub.", ShowMessage.ShowMsgImage.Information, "Please change the SPI port for the SPI ADC module", "Microsoft Sans Serif", 8)
            Exit Sub
        End If

        ' Init gain/offset boxes (do not set asterisks)
        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = True
        ' The format "0.0000" shows 1 as "1.0000" and 0 as "0.0000", with the decimal separator of
        ' the current culture. The shared flag bDoNotSetAsterisk stays True until these defaults
        ' and the handlers are in place.
        tbo_UserGainCH1.Text = (1).ToString("0.0000")
        tbo_UserGainCH2.Text = (1).ToString("0.0000")
        tbo_UserGainCH3.Text = (1).ToString("0.0000")
        tbo_UserGainCH4.Text = (1).ToString("0.0000")
        tbo_UserOffsetCH1.Text = (0).ToString("0.0000")
        tbo_UserOffsetCH2.Text = (0).ToString("0.0000")
        tbo_UserOffsetCH3.Text = (0).ToString("0.0000")
        tbo_UserOffsetCH4.Text = (0).ToString("0.0000")

        ' Live View
        chk_LiveView.Enabled = False
        chk_LiveView.Checked = False
        ' Setting Checked to False when it is already False raises no CheckedChanged event, so the
        ' handler is called directly. This sets the red "disabled" look and clears the live-view
        ' bit in FSP086 for this port.
        chk_LiveView_CheckedChanged(Me, EventArgs.Empty)

        ' Init controls
        ChangeAllFControlBackColorsToUnchangedContent() ' --> Initializes all FControl-background colors.
        ' InitLabels paints the comparator labels with this colour, so it must be set before
        ' InitLabels is used.
        colDefaultChkBackColor = ProjectWideConstants.cColorBackUnchanged ' If we have to change the mode "Live View", we have to return to this color.
        InitToolTip()
        ' Attach handlers
        AddHandlers()

        ' Enable asterisk again
        mod_Variables.ProjectWideVariables.bDoNotSetAsterisk = False

        ' Update the display
        Timer750ms.Enabled = True

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Detaching first removes this control from the module-level
        ' evt_modEvents_ForwardReadFSPData event, which would otherwise keep a reference to it and
        ' call into it after disposal. Removing a handler that was never attached, as in the
        ' wrong-port case, does nothing.
        RemoveHandlers()
        Try
            If disposing AndAlso (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base class is disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Only controls directly in Me.Controls are hooked, so controls nested inside panels or group
    ''' boxes do not report changes through _handler. The handlers should be attached only once,
    ''' because a second call would deliver each event twice.
    ''' </summary>
    Private Sub AddHandlers()
        ' Attach specific handlers here
        Dim Ctrl As Control

        'Attach handler for event [evt_modEvents_ForwardReadFSPData] in module "modEvents"
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' The SelectedIndexChanged-event is only available at runtime, so this event has to be attached on runtime and not on design level.
        For Each Ctrl In Me.Controls
            If TypeOf Ctrl Is TextBox Then
                ' TextChanged is declared on Control, so no cast is needed here, unlike the
                ' ComboBox and CheckBox events.
                AddHandler Ctrl.TextChanged, _handler
            End If
            If TypeOf Ctrl Is ComboBox Then
                AddHandler CType(Ctrl, ComboBox).SelectedIndexChanged, _handler
            End If
            If TypeOf Ctrl Is CheckBox Then
                AddHandler CType(Ctrl, CheckBox).CheckedChanged, _handler
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors AddHandlers control by control. Removal works because _handler is the same instance,
    ''' and because the AddressOf delegate compares equal to the one attached earlier, having the
    ''' same target and method.
    ''' </summary>
    Private Sub RemoveHandlers()
        ' Remove specific handlers here
        Dim Ctrl As Control

        'Remove handler for event [evt_modEvents_ForwardReadFSPData] in module "modEvents"
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        For Each Ctrl In Me.Controls
            If TypeOf Ctrl Is TextBox Then
                RemoveHandler Ctrl.TextChanged, _handler
            End If
            If TypeOf Ctrl Is ComboBox Then
                RemoveHandler CType(Ctrl, ComboBox).SelectedIndexChanged, _handler
            End If
            If TypeOf Ctrl Is CheckBox Then
                RemoveHandler CType(Ctrl, CheckBox).CheckedChanged, _handler
            End If
        Next
    End Sub

    Private Sub InitToolTip()
        Dim iCounter As Integer
        For iCounter = 1 To 4
            ' Control names are built by appending "1" to "4", for example "lbl_ADCActInCH3". Each
            ' name must match a direct child of this control for Me.Controls(name) to find it.
            ToolTip.SetToolTip(Me.Controls("lbl_ADCActInCH" + iCounter.ToString("0")), "Displays the current voltage value at the associated ADC input " & iCounter.ToString & ".")
            ToolTip.SetToolTip(Me.Controls("tbo_ADCSignalNameCH" + iCounter.ToString("0")), "A description of the ADC channel " & iCounter.ToString & " can be entered here.")
            ToolTip.SetToolTip(Me.Controls("tbo_UserOffsetCH" + iCounter.ToString("0")), "The ADC signal for channel " & iCounter.ToString & ", which has already been OFFSET-corrected by means of calibration, can be provided with an additional UserOFFSET.")
            ToolTip.SetToolTip(Me.Controls("tbo_UserGainCH" + iCounter.ToString("0")), "The ADC signal for channel " & iCounter.ToString & ", which has already been GAIN-corrected by means of calibration, can be provided with an additional UserGAIN.")
            ToolTip.SetToolTip(Me.Controls("lbl_ScaledValueCH" + iCounter.ToString("0")), "Shows the measured and by means of calibration OFFSET- and GAIN-corrected ADC signal for channel " & iCounter.ToString & " with any additional UserOFFSETs and UserGAINs.")
            ToolTip.SetToolTip(Me.Controls("lbl_ADCPosCompPend_" + iCounter.ToString("0")), "Lights up red when the positive threshold of the interlock comparator of ADC channel " & iCounter.ToString & " is currently exceeded. Otherwise green.")
            ToolTip.SetToolTip(Me.Controls("lbl_ADCNegCompPend_" + iCounter.ToString("0")), "Lights up red when the negative threshold of the interlock comparator of ADC channel " & iCounter.ToString & " is currently undershot. Otherwise green.")
            ToolTip.SetToolTip(Me.Controls("lbl_ADCPosCompLat_" + iCounter.ToString("0")), "Lights up red when the positive threshold of the interlock comparator of ADC channel " & iCounter.ToString & " has been exceeded. Otherwise green. A possibly pending interlock must be deleted with a reset command.")
            ToolTip.SetToolTip(Me.Controls("lbl_ADCNegCompLat_" + iCounter.ToString("0")), "Lights up red when the negative threshold of the interlock comparator of ADC channel " & iCounter.ToString & " has been undershot. Otherwise green. A possibly pending interlock must be deleted with a reset command.")
            ToolTip.SetToolTip(Me.Controls("lbl_ADCNegTrsh_CH" + iCounter.ToString("0")), "Shows the set negative threshold value of the interlock comparator for ADC channel " & iCounter.ToString & ".")
            ToolTip.SetToolTip(Me.Controls("lbl_ADCPosTrsh_CH" + iCounter.ToString("0")), "Shows the set postive threshold value of the interlock comparator for ADC channel " & iCounter.ToString & ".")
        Next
        ToolTip.SetToolTip(Me.lbl_ADCsOffset, "Shows the ADC offset determined during the SPI ADC module calibration.")
        ToolTip.SetToolTip(Me.lbl_ADCsGain, "Shows the ADC gain determined during the SPI ADC module calibration.")
        ToolTip.SetToolTip(Me.lbl_SPIModuleID, "Shows the ID of the connected SPI ADC module.")
        ToolTip.SetToolTip(Me.lbl_SPIModuleVersion, "Shows the version of the connected ADC module.")
        ToolTip.SetToolTip(Me.lbl_SPIModuleSerialNumber, "Shows the serial number of the connected ADC module.")
        ToolTip.SetToolTip(Me.chk_16xAverage_ADC, "If activated, the measured ADC values " & ChrW(&H200B) & ChrW(&H200B) & "are averaged 16 times.")
        ToolTip.SetToolTip(Me.chk_LiveView, "Activates the LiveView. Various data can be read from the SPI ADC module, provided there is a data connection.")
        ToolTip.SetToolTip(Me.btn_ReadUserOffsetUserGainFromModuleEEPROM, "Enables the reading back of set UserOffsets and UserGains from SPI ADC module EEPROM. This will overwrite the values " & ChrW(&H200B) & ChrW(&H200B) & "entered in the text boxes above. Note that rounding errors can occur when reading back.")
        ToolTip.SetToolTip(Me.btn_WriteUserOffsetUserGainIntoModuleEEPROM, "Writes the above UserOffset and UserGain data into the EEPROM of the SPI ADC module. Only then are they used effectively.")
    End Sub

    ''' <summary>
    ''' Resets all indicators to the default colour and all readouts to the "- - -" placeholder.
    ''' </summary>
    Private Sub InitLabels()
        ' Because chk_LiveView_CheckedChanged(.) sets the color of the lbl_ADC..., we have to init it here.
        Me.lbl_ADCPosCompPend_1.BackColor = colDefaultChkBackColor
        Me.lbl_ADCPosCompPend_2.BackColor = colDefaultChkBackColor
        Me.lbl_ADCPosCompPend_3.BackColor = colDefaultChkBackColor
        Me.lbl_ADCPosCompPend_4.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompPend_1.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompPend_2.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompPend_3.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompPend_4.BackColor = colDefaultChkBackColor
        Me.lbl_ADCPosCompLat_1.BackColor = colDefaultChkBackColor
        Me.lbl_ADCPosCompLat_2.BackColor = colDefaultChkBackColor
        Me.lbl_ADCPosCompLat_3.BackColor = colDefaultChkBackColor
        Me.lbl_ADCPosCompLat_4.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompLat_1.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompLat_2.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompLat_3.BackColor = colDefaultChkBackColor
        Me.lbl_ADCNegCompLat_4.BackColor = colDefaultChkBackColor

        Me.lbl_ADCsOffset.Text = "- - -"
        Me.lbl_ADCsGain.Text = "- - -"

        Me.lbl_ADCNegTrsh_CH1.Text = "- - -"
        Me.lbl_ADCNegTrsh_CH2.Text = "- - -"
        Me.lbl_ADCNegTrsh_CH3.Text = "- - -"
        Me.lbl_ADCNegTrsh_CH4.Text = "- - -"
        Me.lbl_ADCPosTrsh_CH1.Text = "- - -"
        Me.lbl_ADCPosTrsh_CH2.Text = "- - -"
        Me.lbl_ADCPosTrsh_CH3.Text = "- - -"
        Me.lbl_ADCPosTrsh_CH4.Text = "- - -"

        Me.lbl_ADCActInCH1.Text = "- - -"
        Me.lbl_ADCActInCH2.Text = "- - -"
        Me.lbl_ADCActInCH3.Text = "- - -"
        Me.lbl_ADCActInCH4.Text = "- - -"
        Me.lbl_ScaledValueCH1.Text = "- - -"
        Me.lbl_ScaledValueCH2.Text = "- - -"
        Me.lbl_ScaledValueCH3.Text = "- - -"
        Me.lbl_ScaledValueCH4.Text = "- - -"

        ' These three labels read as one sentence split across them: 'Activate "Refreshing
        ' Values"... ...to see this values.'.
        Me.lbl_SPIModuleID.Text = "Activate ""Refre"
        Me.lbl_SPIModuleVersion.Text = "shing Values""..."
        Me.lbl_SPIModuleSerialNumber.Text = "...to see this values."
    End Sub

    ''' <summary>
    ''' Marks every direct child TextBox and ComboBox as unchanged. Load calls it before attaching
    ''' handlers, so the start-up values do not count as edits.
    ''' </summary>
    Public Sub ChangeAllFControlBackColorsToUnchangedContent()
        Dim objControl As Control
        For Each objControl In Me.Controls
            If TypeOf objControl Is TextBox Or TypeOf objControl Is ComboBox Then
                objControl.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes to the module immediately on every change, including when the write button unchecks
    ''' the box. The bit index is port minus 1, giving bit 2 for port 3 and bit 3 for port 4.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_LiveView.CheckedChanged
        ' This enables a live view mode via the SPI interface. In this mode, updating the UserGain, UserOffset and others via the SPI interface is performed.

        If chk_LiveView.Checked Then
            chk_LiveView.BackColor = ProjectWideConstants.cColorLightGreen ' ACTIVATED - Livecontrol with SPI interface is enabled.
            chk_LiveView.Text = "Live View Enabled"
            ' set FSP086_SPI_Ext_Cfg
            mod_General.mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, "FSP086_SPI_Ext_Cfg", iMySPIHubPortNumber - 1, True) ' -1 because iMySPIHubPortNumber can be "3" or "4" and the SPI channels are "2" and "3".
        Else
            chk_LiveView.BackColor = ProjectWideConstants.cColorLightCoral ' DEACTIVATED - Livecontrol with SPI interface is disabled.
            chk_LiveView.Text = "Live View Disabled"
            ' reset FSP086_SPI_Ext_Cfg
            mod_General.mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, "FSP086_SPI_Ext_Cfg", iMySPIHubPortNumber - 1, False) ' -1 because iMySPIHubPortNumber can be "3" or "4" and the SPI channels are "2" and "3".
        End If
    End Sub

    Private Sub tbo_UserGainCHx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_UserGainCH1.Leave, tbo_UserGainCH2.Leave, tbo_UserGainCH3.Leave, tbo_UserGainCH4.Leave
        Dim TBox As TextBox = CType(sender, TextBox)
        ' The rightmost Length-4 characters are kept: "tbo_UserGainCH2" has 15 characters, so 11
        ' remain, giving "UserGainCH2", which is used in the check message.
        Dim strValueName As String = mod_Functions.mod_Functions_StringRight(TBox.Name, TBox.Name.Length - 4) ' Remove "tbo_"
        ' Passes 3.9 and 0 as the bounds and "0.0000" as the format. The text box receives
        ' whatever mod_Strings_CheckAndFormatValue returns.
        TBox.Text = mod_Strings.mod_Strings_CheckAndFormatValue(TBox.Text, 3.9, 0, "The """ & strValueName & """ must not", "", "0.0000", strValueName, False)
    End Sub

    Private Sub tbo_UserOffsetChx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_UserOffsetCH1.Leave, tbo_UserOffsetCH2.Leave, tbo_UserOffsetCH3.Leave, tbo_UserOffsetCH4.Leave
        Dim TBox As TextBox = CType(sender, TextBox)
        Dim strValueName As String = mod_Functions.mod_Functions_StringRight(TBox.Name, TBox.Name.Length - 4) ' Remove "tbo_"
        ' Same check as for the gains, with the bounds 5.5 and -5.5.
        TBox.Text = mod_Strings.mod_Strings_CheckAndFormatValue(TBox.Text, 5.5, -5.5, "The """ & strValueName & """ must not", "", "0.0000", strValueName, False)
    End Sub

    ''' <summary>
    ''' Sends three read requests in a fixed order (calibration gain/offset, user offsets, user
    ''' gains) through evt_uc_WritesIntoUSBSendBuffer. Their answers come back through
    ''' EvaluateResponseOfReadFSPxx_Event, which AddHandlers attached. Me.Parent must be set,
    ''' because its name goes into each request.
    ''' </summary>
    Private Sub btn_ReadUserOffsetUserGainFromModuleEEPROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadUserOffsetUserGainFromModuleEEPROM.Click
        Dim strUserOffsetRegAddress As String
        Dim strUserGainRegAddress As String
        Dim strGainOffsetRegAddress As String

        If iMySPIHubPortNumber = 3 Then
            strUserOffsetRegAddress = "FSP102_ExtSPI_3_ADCandUser_OFFSET_CHx"
            strUserGainRegAddress = "FSP103_ExtSPI_3_ADCandUser_GAIN_CHx"
            strGainOffsetRegAddress = "FSP115_ExtSPI_3_ADC_OffsetGain"
        ElseIf iMySPIHubPortNumber = 4 Then
            strUserOffsetRegAddress = "FSP104_ExtSPI_4_ADCandUser_OFFSET_Chx"
            strUserGainRegAddress = "FSP105_ExtSPI_4_ADCandUser_GAIN_Chx"
            strGainOffsetRegAddress = "FSP119_ExtSPI_4_ADC_OffsetGain"
        Else
            ' On any other port no request is sent; Load has already disabled the controls in that
            ' case.
            Exit Sub
        End If

        ' Read FSP data
        ' => Read GainOffset
        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, strGainOffsetRegAddress, ""), Nothing))
        ' => Read UserOffset
        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, strUserOffsetRegAddress, ""), Nothing))
        ' => Read UserGain
        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New ACU_Controls.USICommunication("RD", iParentUSINr, iParentModuleNr, strUserGainRegAddress, ""), Nothing))
    End Sub

    ''' <summary>
    ''' Unchecking live view raises CheckedChanged when it was checked, which clears the live-view
    ''' bit in FSP086 before the programming sequence is armed. Setting iProgramEEPROMState to 1
    ''' puts the sequence into its starting state.
    ''' </summary>
    Private Sub btn_WriteUserOffsetUserGainIntoModuleEEPROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteUserOffsetUserGainIntoModuleEEPROM.Click
        ' Because it will be written into the EEPROM, this process cannot be aborted!
        chk_LiveView.Checked = False

        ' Init state machine 
        iProgramEEPROMState = 1
    End Sub

    Private Sub chk_16xAverage_ADCx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_16xAverage_ADC.CheckedChanged
        ' The averaging bit index is port + 15, so port 3 uses bit 18 and port 4 uses bit 19. Like
        ' live view, it is written as soon as the box changes.
        mod_General.mod_General_GenericFSP_BitManipulation(iParentUSINr, iParentModuleNr, "FSP086_SPI_Ext_Cfg", iMySPIHubPortNumber + 15, CType(sender, CheckBox).Checked)
    End Sub

    ''' <summary>
    ''' Builds the FSP086 content from the averaging checkbox alone. The live-view bit is not
    ''' included. Example: on port 3 with averaging checked, the result is whatever
    ''' mod_Functions_GenerateBitValue returns for bit 18 added to 0.
    ''' </summary>
    Private Function GenerateCommandToFSP086() As Int64
        ' Build the data
        Dim lReturnValue As Int64 = 0

        ' 16x averaging of the ADC values
        lReturnValue = lReturnValue + mod_Functions.mod_Functions_GenerateBitValue(iMySPIHubPortNumber + 15, chk_16xAverage_ADC.Checked)

        Return lReturnValue
    End Function

    ''' <summary>
    ''' A public entry point that returns the same value as GenerateCommandToFSP086. Int64 and Long
    ''' are the same type, so no conversion occurs.
    ''' </summary>
    Public Function flGenerateFSP86Content() As Long
        Return GenerateCommandToFSP086()
    End Function


End Class
End Namespace
