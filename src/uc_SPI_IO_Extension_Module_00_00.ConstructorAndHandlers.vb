' Drives one SPI extension module slot as a Windows Forms user control with ten output checkboxes
' and two optional flow meter inputs. The constructor stores the parent USI, module and position,
' and Load fills the dropdowns, sets the flow meter and live view state, and attaches the shared
' change handler before starting the polling timer. Output checkbox clicks go through
' chk_Outx_CheckedChanged, which branches on the Functionality index and, for load switch mode,
' raises a write event and shortens the timer interval. The bIgnoreCheckedChangedEvent flag keeps
' programmatic checkbox changes from re-entering that handler. Dispose removes this slot from the
' project-wide load switch list and detaches every handler attached in Load.
Option Explicit On
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Variables
Imports MessagingToolkit.QRCode.Codec
Imports System.Security.Cryptography
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Public Class uc_SPI_IO_Extension_Module_00_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

    '###########################################################################################
    '######################################## EVENTS ###########################################
    '###########################################################################################
#Region "Events"

    ''' <summary>
    ''' One delegate instance is kept in a field so RemoveHandlers can detach exactly what
    ''' AddHandlers attached. The lambda reads frmParentForm when it runs, so it uses the form
    ''' assigned in Load rather than the placeholder.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, frmParentForm)

#End Region

    '###########################################################################################
    '########################## VARIABLES GLOBAL WITHIN THIS CLASS #############################
    '###########################################################################################
#Region "Variables"
    Private iMyModuleID As String = "00"
    Private iMyModuleVersion As String = "00"
    Private ulFSP106_ExtSPI_Status As ULong = 0
    Private sCurrentlySelectedTabPage As String = String.Empty
    ''' <summary>
    ''' Number of 100 ms steps between a load OFF and the next load ON command; it is set only in
    ''' load switch mode from the gap dropdown.
    ''' </summary>
    Private iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch As Integer = 0
    Private bThereIsReallyAModuleConnectedToThisSPIChannel As Boolean = False
    Private bIgnoreCheckedChangedEvent As Boolean = False               'If this value is True, the checked changed event is exited at the beginning

    '--- Global variables for the parent USImain() form ---
    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1
    Private sParentName As String = String.Empty
    ''' <summary>
    ''' Placeholder until Load replaces it with Me.ParentForm.
    ''' </summary>
    Private frmParentForm As New Form

    'Hardware dependant variables
    Private sActualValue As String = String.Empty

    'Temporary variables for storing and restoring the TimerXXXms.Interval value
    Private iTimerInterval As Integer = 0
    ''' <summary>
    ''' Derived from the saved interval when load switch mode drops the timer to 100 ms; for
    ''' example, a saved 500 ms gives 5.
    ''' </summary>
    Private iTimerIntervalsToSkip As Integer = 0
    'NEW 7.13.141
    Private bDisableWaterMeassurementControlAtAll As Boolean = False
#End Region

    '###########################################################################################
    '#################### Property Routines to write Variables from other forms (e.g. uc Mother Module 06) ############
    '###########################################################################################
#Region "Property Write Variables"

#End Region
    '###########################################################################################
    '########################### INITIALISATION OF THIS USER CONTROL ###########################
    '###########################################################################################
#Region "General sub form initialisation"

    ' Constructor for objects without specified height
    Friend Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Positions the control inside its parent and records which USI and module it belongs to.
    ''' sParentName must end in the SPI port digit, because Load converts its last character to the
    ''' port number.
    ''' </summary>
    Friend Sub New(ByVal iconstructorParent_USINr As Integer, _
                   ByVal iconstructorParent_ModuleNr As Integer, _
                   ByVal sconstructorParentName As String, _
                   ByVal iconstructorPosLeft As Integer, _
                   ByVal iconstructorPosTop As Integer, _
                   ByVal iconstructorDepthInBytesOfFSP086 As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        '--- Copy the parent form informations ---
        iParentUSINr = iconstructorParent_USINr
        iParentModuleNr = iconstructorParent_ModuleNr
        sParentName = sconstructorParentName

        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop

        iDepthInBytesOfFSP086 = iconstructorDepthInBytesOfFSP086        ' reserve 2 bytes for each spi module with 10 i/o's

    End Sub

    ''' <summary>
    ''' Read by InitFlowMeterPWMSettings during Load, so it has to be set before the control loads
    ''' to affect the flow meter checkboxes.
    ''' </summary>
    Public Property pbDisableWaterMeassurementControlAtAll() As Boolean
        Get
            Return bDisableWaterMeassurementControlAtAll
        End Get
        Set(ByVal value As Boolean)
            bDisableWaterMeassurementControlAtAll = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters here. Asterisks are suppressed and the shared change handler is attached
    ''' only after every control has its starting value, so initialisation is not reported as a user
    ''' edit.
    ''' </summary>
    Private Sub LoadThisUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--- Get the SPI port number ---
        iMySPIHubPortNumber = Convert.ToInt32(mod_Functions_StringRight(sParentName, 1))        '--- Get the form and tab panel, where this control is located ---
        ' Me.ParentForm is read here and not in the constructor because the control only has a
        ' parent form once it has been placed on one.
        frmParentForm = Me.ParentForm           ' get the parent form

        ProjectWideVariables.bDoNotSetAsterisk = True                ' do not display asterisk in the tab banner

        '--- Create the "Functionality" dropdown list ---
        cbo_Functionality.Items.Clear()
        ' The item order defines the indices 0 to 3 that chk_Outx_CheckedChanged,
        ' btn_DeselectRelease_Click and ShowCheckBoxSetValueStatus branch on.
        cbo_Functionality.Items.Add("undefined")
        cbo_Functionality.Items.Add("Generic I/O")
        cbo_Functionality.Items.Add("Single I/O")
        cbo_Functionality.Items.Add("Load Switch")
        cbo_Functionality.SelectedIndex = 0

        '--- Create the "Gap between two commands" dropdown list ---
        cbo_TimeGapBetweenTwoCommands.Items.Clear()
        cbo_TimeGapBetweenTwoCommands.Items.Add("100ms")
        cbo_TimeGapBetweenTwoCommands.Items.Add("200ms")
        cbo_TimeGapBetweenTwoCommands.Items.Add("300ms")
        cbo_TimeGapBetweenTwoCommands.Items.Add("400ms")
        cbo_TimeGapBetweenTwoCommands.Items.Add("500ms")
        ' Index 2 is the default. The gap count derived from it is only used in load switch mode.
        cbo_TimeGapBetweenTwoCommands.SelectedIndex = 2

        '--- Disable the live view mode ---
        chk_LiveView.Enabled = False
        chk_LiveView.Checked = False
        ' CheckedChanged fires only when the value actually changes, so the handler is called
        ' directly to colour the checkbox and switch off live view on both water measurement
        ' controls.
        chk_LiveView_CheckedChanged(Me, System.EventArgs.Empty)

        '--- Hide the command time gap dropdown list ---
        lbl_TimeGapBetweenTwoCommands.Visible = False
        ' The gap selector starts hidden. Its visibility is not changed anywhere else in this
        ' class.
        cbo_TimeGapBetweenTwoCommands.Visible = False

        '--- NEW ---
        '--- Initialize the flow/power meter settings
        InitFlowMeterPWMSettings()

        '--- initialize the controls ---
        cbo_Functionality_SelectedIndexChanged(Me, System.EventArgs.Empty)
        ' Marks all direct TextBox and ComboBox children as unchanged after the defaults above
        ' were applied.
        ChangeAllFControlBackColorsToUnchangedContent()
        ShowCheckBoxSetValueStatus()

        '--- Add the tooltip strings to the objects ---
        InitToolTip()
        ' Attached last, so none of the value changes made earlier in Load reach
        ' mod_Functions_ControlContentOrIndexChanged.
        AddHandlers()
        ProjectWideVariables.bDoNotSetAsterisk = False


        '--- change to automatic polling every 500ms ---
        TimerXXXms.Interval = 500
        ' Polls every 500 ms. Load switch mode later saves this interval and lowers it to 100 ms.
        TimerXXXms.Enabled = True

    End Sub

    ''' <summary>
    ''' Removes this slot from the shared load switch list. The lookup key is built from the same
    ''' USI, module and port numbers, and IndexOf returns -1 when the slot was never in load switch
    ''' mode, so nothing is removed. Only the first matching entry is dropped.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        '--- Declare the module in load switch mode ---
        Dim strct_SPIExtensionModuleIsInLoadSwitchMode As New mod_Variables.ProjectWideVariables.strct_SPIExtensionModuleIsInLoadSwitchMode(iParentUSINr, iParentModuleNr, iMySPIHubPortNumber)
        Dim IndexOfExtensionModule As Integer
        IndexOfExtensionModule = ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.IndexOf(strct_SPIExtensionModuleIsInLoadSwitchMode)
        If IndexOfExtensionModule <> -1 Then
            ProjectWideVariables.lstAtLeastOneSPIExtensionModuleIsInLoadSwitchMode.RemoveAt(IndexOfExtensionModule)
        End If

        '--- RemoveHandlers ---
        RemoveHandlers()

        ' Finally makes sure the base class is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Only direct children of Me.Controls are wired, so controls nested inside panels or group
    ''' boxes never reach the shared handler. Each TextBox, ComboBox and CheckBox reports its change
    ''' event through _handler.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Cycle thru all controls and .addhandler to the control
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then
                AddHandler ctrl.TextChanged, _handler
            End If
            If TypeOf ctrl Is ComboBox Then
                AddHandler CType(ctrl, ComboBox).SelectedIndexChanged, _handler
            End If
            If TypeOf ctrl Is CheckBox Then
                AddHandler CType(ctrl, CheckBox).CheckedChanged, _handler
            End If
        Next
    End Sub

    ''' <summary>
    ''' Has to mirror AddHandlers exactly. AddressOf the same method gives an equal delegate, and
    ''' _handler is the same instance, so both removals match what was attached.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Cycle thru all controls and .removehandler to the control
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then
                RemoveHandler ctrl.TextChanged, _handler
            End If
            If TypeOf ctrl Is ComboBox Then
                RemoveHandler CType(ctrl, ComboBox).SelectedIndexChanged, _handler
            End If
            If TypeOf ctrl Is CheckBox Then
                RemoveHandler CType(ctrl, CheckBox).CheckedChanged, _handler
            End If
        Next
    End Sub

#End Region
    '###########################################################################################
    '############################### INITIALISATION OF THE TOOLTIP PANEL #######################
    '###########################################################################################
#Region "INIT TOOL TIP CONTROL"

#End Region
    '###########################################################################################
    '########################################## ROUTINES #######################################
    '#########################################################################################
#Region "Routines For This USer Control"
    ' NEW ROUTINES
    Private Sub InitFlowMeterPWMSettings()
        '--- Set the input as flow meter checkboxes status of all modules ---
        If ((iMySPIHubPortNumber = 1) Or (iMySPIHubPortNumber = 2)) And (bDisableWaterMeassurementControlAtAll = False) Then
            ' Only SPI ports 1 and 2 can use the flow meter inputs, and only while water
            ' measurement is not disabled. For example, port 3, or either port with the disable
            ' flag set, leaves both checkboxes unchecked and greyed out.
            chk_EnableInputAsFlowMeterPWM1.Enabled = True
            chk_EnableInputAsFlowMeterPWM2.Enabled = True
        Else
            chk_EnableInputAsFlowMeterPWM1.Checked = False
            chk_EnableInputAsFlowMeterPWM2.Checked = False
            chk_EnableInputAsFlowMeterPWM1.Enabled = False
            chk_EnableInputAsFlowMeterPWM2.Enabled = False
        End If

        '--- Init all other objects ---
        Dim iTemp As Integer
        For iTemp = 1 To 2
            ' Controls are looked up by built names: the checkbox suffix uses format "0" (1, 2)
            ' and the water control suffix uses "00" (01, 02). A missing control gives Nothing,
            ' and setting a property on it throws.
            CType(Me.Controls("chk_EnableInputAsFlowMeterPWM" & iTemp.ToString("0")), CheckBox).Checked = False
            CType(Me.Controls("lbl_WaterMeasurementControl_Desc" & iTemp.ToString("0")), Label).Visible = False
            CType(Me.Controls("WaterMeasurementControl" & iTemp.ToString("00")), WaterMeasurementControl_7_0).Visible = False
            CType(Me.Controls("WaterMeasurementControl" & iTemp.ToString("00")), WaterMeasurementControl_7_0).pbExpandControlPossible = True
            CType(Me.Controls("WaterMeasurementControl" & iTemp.ToString("00")), WaterMeasurementControl_7_0).pbchk_ExpandControl = False
        Next

    End Sub
    Private Sub WaterMeasurementControlx_UserChangedControlSettings(ByVal ender As Object, ByVal e As System.EventArgs) Handles WaterMeasurementControl01.UserChangedControlSettingsRepetitive, WaterMeasurementControl02.UserChangedControlSettingsRepetitive
        ' Changes applied while a file is loading must not light up the write button.
        If ProjectWideVariables.bCurrentlyLoadingFile = False Then
            btn_WriteWaterflowConfiguration.BackColor = cColorLightGreen
            btn_WriteWaterflowConfiguration.Enabled = True
        End If
    End Sub

    Private Sub chk_EnableInputAsFlowMeterPWMx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnableInputAsFlowMeterPWM1.CheckedChanged, chk_EnableInputAsFlowMeterPWM2.CheckedChanged
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        ' The last character of the checkbox name (1 or 2) selects the matching water control and
        ' label. For example, checking chk_EnableInputAsFlowMeterPWM2 shows
        ' WaterMeasurementControl02 and raises the interlock event with True and input 2.
        ' Me.Parent must be set, because its Name goes into the event.
        Dim sI_byte_Number As String = mod_Functions_StringRight(chk.Name, 1)

        '--- Show the label and textbox object, if this checkbox is checked ---
        CType(Me.Controls("WaterMeasurementControl0" & sI_byte_Number), WaterMeasurementControl_7_0).Visible = chk.Checked
        CType(Me.Controls("lbl_WaterMeasurementControl_Desc" & sI_byte_Number), Label).Visible = chk.Checked

        '--- Show the md_Advanced "Write device settings" button to write the device information into the EEPROM only if the user changes this check box not at a file load ---
        If ProjectWideVariables.bCurrentlyLoadingFile = False Then
            btn_WriteWaterflowConfiguration.BackColor = cColorLightGreen
            btn_WriteWaterflowConfiguration.Enabled = True
        End If

        '--- Fire the event to trigger the interlocks with module 05 ---
        RaiseEvent evt_uc_SPI_IO_Extension_UpdateInterlockSettings(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, Nothing, New MyGenericEventArgs(chk.Checked, Convert.ToInt32(sI_byte_Number), String.Empty, Nothing)))
    End Sub

    Private Sub btn_WriteWaterflowConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteWaterflowConfiguration.Click
        ' After the write request is raised, the button goes back to the neutral colour and is
        ' disabled until the next settings change.
        RaiseEvent evt_uc_WriteWaterMeassurementSettings(Me, System.EventArgs.Empty)        ' raise the md_Advanced "Write device settings" button to write the device information into the EEPROM only if the user changes this check box not at a file load
        btn_WriteWaterflowConfiguration.BackColor = btn_DeselectRelease.BackColor
        btn_WriteWaterflowConfiguration.Enabled = False
    End Sub

    Private Sub InitToolTip()
        Dim iTemp As Integer

        ' Outputs are numbered 01 to 10 in the control names, and each number has a checkbox, a
        ' set-value label and two actual-value labels that get tooltips.
        For iTemp = 1 To 10
            ToolTip.SetToolTip(CType(Me.Controls("chk_Out" & iTemp.ToString("00")), CheckBox), "Clicking on the left activates the associated output," & vbNewLine & _
                                                                                               "clicking on the right enables the identifier to be changed.")
            ToolTip.SetToolTip(CType(Me.Controls("lbl_ActIn" & iTemp.ToString("00")), Label), "Shows the associated status of this input." & vbNewLine & _
                                                                                             "If possible, this is read from the associated register.")
            ToolTip.SetToolTip(CType(Me.Controls("lbl_SetOut" & iTemp.ToString("00")), Label), "Shows the setvalue (active = green/inactive = red/inaccessible = yellow) of the associated output." & vbNewLine & _
                                                                                               "If possible, this is written into the associated output register." & vbNewLine & _
                                                                                               "The field below shows whether this is the case.")
            ToolTip.SetToolTip(CType(Me.Controls("lbl_ActOut" & iTemp.ToString("00")), Label), "Shows the actual value (active = green/inactive = red) of the associated output." & vbNewLine & _
                                                                                               "If possible, this is read back from the associated output register and displayed here.")
        Next

        ToolTip.SetToolTip(Me.cbo_TimeGapBetweenTwoCommands, "Time between a load OFF and the next load ON command.")
        ToolTip.SetToolTip(Me.cbo_Functionality, "Selection of the SPI slave module connected to this SPI channel.")
        ToolTip.SetToolTip(Me.btn_DeselectRelease, "Pressing this button switches off all outputs.")
        ToolTip.SetToolTip(Me.chk_Output10UsedAsPSS, "If this function is activated, output 10 is used as PSS information" & vbNewLine & _
                                                      "and the output status (active/inactive) set here is ignored.")
        '--- NEW ---
        ToolTip.SetToolTip(Me.chk_EnableInputAsFlowMeterPWM1, "Activates input 1 to acquire a PWM signal (e.g. a flow monitor).")
        ToolTip.SetToolTip(Me.chk_EnableInputAsFlowMeterPWM2, "Activates input 2 to acquire a PWM signal (e.g. a flow monitor).")
    End Sub

    Private Sub InitLabels()
        ' Resets every actual input and output indicator to the neutral button colour.
        lbl_ActIn01.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn02.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn03.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn04.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn05.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn06.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn07.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn08.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn09.BackColor = btn_DeselectRelease.BackColor
        lbl_ActIn10.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut01.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut02.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut03.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut04.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut05.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut06.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut07.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut08.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut09.BackColor = btn_DeselectRelease.BackColor
        lbl_ActOut10.BackColor = btn_DeselectRelease.BackColor
        ' The three label texts are meant to be read in sequence as one hint across the ID,
        ' version and serial number labels.
        lbl_SPIModuleID.Text = "Activate " & Chr(34) & "Refre"
        lbl_SPIModuleVersion.Text = "shing Values" & Chr(34) & "..."
        lbl_SPIModuleSerialNumber.Text = "...to see this values."
    End Sub

    Public Sub ChangeAllFControlBackColorsToUnchangedContent()

        '--- init ---
        For Each FormControl As Control In Me.Controls
            ' Only TextBox and ComboBox direct children are reset. Checkboxes keep their own
            ' colours.
            If TypeOf FormControl Is TextBox Or TypeOf FormControl Is ComboBox Then
                FormControl.BackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged
            End If
        Next

    End Sub

    ''' <summary>
    ''' Live view is switched on or off for both water measurement controls at once.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_LiveView.CheckedChanged
        If (chk_LiveView.Checked = True) Then
            chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_LiveView.Text = "Live View Enabled"
            WaterMeasurementControl01.pbLiveViewEnabled = True
            WaterMeasurementControl02.pbLiveViewEnabled = True
        Else
            chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_LiveView.Text = "Live View Disabled"
            WaterMeasurementControl01.pbLiveViewEnabled = False
            WaterMeasurementControl02.pbLiveViewEnabled = False
        End If
    End Sub

    Private Sub tbo_Outxx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_Out01.TextChanged, tbo_Out02.TextChanged, tbo_Out03.TextChanged, tbo_Out04.TextChanged, tbo_Out05.TextChanged, tbo_Out06.TextChanged, tbo_Out07.TextChanged, tbo_Out08.TextChanged, tbo_Out09.TextChanged, tbo_Out10.TextChanged
        Dim tb As TextBox = DirectCast(sender, TextBox)
        ' The last two name characters pair each tbo_OutNN with chk_OutNN, so typing in a text box
        ' renames the matching output checkbox.
        Dim sI_byte_Number As String = mod_Functions_StringRight(tb.Name, 2)

        CType(Me.Controls("chk_Out" & sI_byte_Number), CheckBox).Text = CType(Me.Controls("tbo_Out" & sI_byte_Number), TextBox).Text
    End Sub

    Private Sub tbo_DeselectRelease_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DeselectRelease.TextChanged
        btn_DeselectRelease.Text = tbo_DeselectRelease.Text
    End Sub

    ''' <summary>
    ''' A right click renames the output. The bit number keeps all but the first four characters of
    ''' the name, so chk_Out03 gives Out03.
    ''' </summary>
    Private Sub chk_Outx_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chk_Out01.MouseDown, chk_Out02.MouseDown, chk_Out03.MouseDown, chk_Out04.MouseDown, chk_Out05.MouseDown, chk_Out06.MouseDown, chk_Out07.MouseDown, chk_Out08.MouseDown, chk_Out09.MouseDown, chk_Out10.MouseDown
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        Dim sI_byte_Number As String = mod_Functions_StringRight(chk.Name, 2)
        Dim sI_bit_Number As String = mod_Functions_StringRight(chk.Name, chk.Name.Length - 4)
        Dim sTempString As String

        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            sTempString = InputBox("Enter the new name for check box " & sI_bit_Number & ":", "Change check box name for " & sI_bit_Number)
            ' InputBox returns an empty string on Cancel, so the existing name is kept.
            If sTempString.Length > 0 Then
                CType(Me.Controls("chk_Out" & sI_byte_Number), CheckBox).Text = sTempString
                ' Writing the text box also fires tbo_Outxx_TextChanged and the shared handler, so
                ' the rename is recorded as a content change.
                CType(Me.Controls("tbo_Out" & sI_byte_Number), TextBox).Text = CType(Me.Controls("chk_Out" & sI_byte_Number), CheckBox).Text
            End If
        End If
    End Sub

    Private Sub chk_Outx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Out01.CheckedChanged, chk_Out02.CheckedChanged, chk_Out03.CheckedChanged, chk_Out04.CheckedChanged, chk_Out05.CheckedChanged, chk_Out06.CheckedChanged, chk_Out07.CheckedChanged, chk_Out08.CheckedChanged, chk_Out09.CheckedChanged, chk_Out10.CheckedChanged
        Dim chk As CheckBox
        Dim sI_bit_Number As Integer

        ' The single I/O and load switch helpers change other output checkboxes, which re-enters
        ' this handler. The flag makes those nested calls skip straight to refreshing the status
        ' labels. Index 0 (undefined) sends nothing.
        If bIgnoreCheckedChangedEvent = False Then
            chk = DirectCast(sender, CheckBox)
            sI_bit_Number = Convert.ToInt32(mod_Functions_StringRight(chk.Name, 2))

            Select Case cbo_Functionality.SelectedIndex
                Case 1          'generic
                    BackColorsForAllOutCheckBoxes()
                    SendCommandToFSP097()
                Case 2          'single i/o
                    bIgnoreCheckedChangedEvent = True
                    chkSingleONOFFCheckChanged(chk)
                    bIgnoreCheckedChangedEvent = False
                Case 3          'load switch
                    bIgnoreCheckedChangedEvent = True
                    ' Odd outputs act as ON and even outputs as OFF, so chk_Out03 goes to the ON
                    ' helper and chk_Out04 to the OFF helper.
                    If sI_bit_Number Mod 2 <> 0 Then
                        chkLoadSwitchONCheckChanged(chk)
                    Else
                        chkLoadSwitchOFFCheckChanged(chk)
                    End If
                    bIgnoreCheckedChangedEvent = False

                    '--- Write the gap period into the register only if it is not loading a file ---
                    If ProjectWideVariables.bCurrentlyLoadingFile = False Then
                        ' The count is the selected index plus one. Index 0 ("100ms") gives 1, the
                        ' default index 2 ("300ms") gives 3, and index 4 ("500ms") gives 5.
                        ' Reordering the dropdown items changes this value.
                        iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch = cbo_TimeGapBetweenTwoCommands.SelectedIndex + 1

                        '--- Write the 16 bit command into the first spi module FSP097_Addr_Status  ---
                        Dim inputValue As Long = 682
                        ' The fixed value is formatted as four hex digits and sent as a write
                        ' request to the FSP097_ExtSPI_IO_Outputs register through the USB send
                        ' buffer event.
                        Dim hexG As String = mod_Convert_LongToHexString(inputValue, 4)

                        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("WR", iParentUSINr, iParentModuleNr, "FSP097_ExtSPI_IO_Outputs", hexG), Nothing))

                        '--- Store the old TimerXXXms.Interval value and set a new, lower value to avoid a too slow communication speed ---
                        iTimerInterval = TimerXXXms.Interval
                        ' "/" is floating-point division in VB, so Ceiling rounds up; for example,
                        ' 250 ms gives 2.5, which becomes 3 skipped intervals. The saved values
                        ' let the original interval be restored later.
                        iTimerIntervalsToSkip = Convert.ToInt32(Math.Ceiling(iTimerInterval / 100))
                        TimerXXXms.Interval = 100
                    End If
            End Select
        End If

        ' Runs on every call, including the nested ones blocked by the guard, so the set-value
        ' labels always follow the checkboxes.
        ShowCheckBoxSetValueStatus()
    End Sub

    '-----------------------------------------------------------------------------------
    ' For loading switch mode ON every second output will be activated and deactivated
    '-----------------------------------------------------------------------------------
    Private Sub btn_DeselectRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DeselectRelease.Click
        Dim k As Integer

        ' The guard suppresses per-checkbox commands while all ten are set, so only the single
        ' SendCommandToFSP097 call at the end goes out.
        bIgnoreCheckedChangedEvent = True

        Select Case cbo_Functionality.SelectedIndex
            Case 0, 1, 2    'in undefined, generic and single i/o mode all are deactivated
                For k = 1 To 10
                    CType(Me.Controls("chk_Out" & k.ToString("00")), CheckBox).Checked = False
                Next
            Case 3          'for load switch mode ON every second output will be activated
                For k = 1 To 10
                    ' In load switch mode odd outputs end up unchecked and even outputs checked: 1
                    ' off, 2 on, and so on through 10 on.
                    If k Mod 2 <> 0 Then
                        CType(Me.Controls("chk_Out" & k.ToString("00")), CheckBox).Checked = False
                    Else
                        CType(Me.Controls("chk_Out" & k.ToString("00")), CheckBox).Checked = True
                    End If
                Next
        End Select
        bIgnoreCheckedChangedEvent = False
        BackColorsForAllOutCheckBoxes()
        ShowCheckBoxSetValueStatus()

        ' Sent in every functionality mode, including undefined.
        SendCommandToFSP097()

    End Sub

    ''' <summary>
    ''' Output 10 shows yellow whenever it is used for PSS, whatever its checked state. Otherwise
    ''' checked outputs show green and unchecked outputs the neutral button colour.
    ''' </summary>
    Private Sub BackColorsForAllOutCheckBoxes()
        Dim iTemp_SelectedItem As Integer

        For iTemp_SelectedItem = 1 To 10
            '--- set the activate or unselected tab page backcolor and the live measurement label property ---
            If (iTemp_SelectedItem = 10) And (chk_Output10UsedAsPSS.Checked = True) Then
                CType(Me.Controls("chk_Out" & iTemp_SelectedItem.ToString("00")), CheckBox).BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            Else
                If CType(Me.Controls("chk_Out" & iTemp_SelectedItem.ToString("00")), CheckBox).Checked Then
                    CType(Me.Controls("chk_Out" & iTemp_SelectedItem.ToString("00")), CheckBox).BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                Else
                    CType(Me.Controls("chk_Out" & iTemp_SelectedItem.ToString("00")), CheckBox).BackColor = btn_DeselectRelease.BackColor
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' In undefined mode (index 0) all set-value labels are neutral. Otherwise output 10 in PSS use
    ''' is yellow, and the rest are green when checked and coral when not, unlike the neutral colour
    ''' BackColorsForAllOutCheckBoxes gives unchecked boxes.
    ''' </summary>
    Private Sub ShowCheckBoxSetValueStatus()
        Dim iTemp1 As Integer

        For iTemp1 = 1 To 10
            If cbo_Functionality.SelectedIndex = 0 Then
                CType(Me.Controls("lbl_SetOut" & iTemp1.ToString("00")), Label).BackColor = btn_DeselectRelease.BackColor
            Else
                If (iTemp1 = 10) And (chk_Output10UsedAsPSS.Checked = True) Then
                    lbl_SetOut10.BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
                Else
                    If CType(Me.Controls("chk_Out" & iTemp1.ToString("00")), CheckBox).Checked = True Then
                        CType(Me.Controls("lbl_SetOut" & iTemp1.ToString("00")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
                    Else
                        CType(Me.Controls("lbl_SetOut" & iTemp1.ToString("00")), Label).BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
                    End If
                End If
            End If
        Next

    End Sub

#End Region
End Class
End Namespace
