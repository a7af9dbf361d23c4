' Groups four SerialCom child controls into one panel tied to a single parent module, which is
' identified by a USI number and a module number. The parent sets those numbers and the FSP
' identifier strings through the properties. Most of these values are pushed down to the matching
' child. The parent must then call uc_SerialCom_4x_Shown, which checks that everything is set and
' starts the polling timer. Each timer tick, throttled by the USB send buffer fill level, raises
' read requests for the enabled status FSPs, and the replies arrive through
' evt_modEvents_ForwardReadFSPData and are routed to the matching child. Requests from the
' children go to mod_Events_WriteIntoUSBSendBuffer, while this control's own requests are raised
' as evt_WriteIntoUSBSendBuffer.
Imports System.ComponentModel
Imports ACU_Controls
Imports ShowMessage

Namespace Power_Config_Advanced
Public Class uc_SerialCom_4x

    ''' <summary>
    ''' Raised for the send-mux write and for the periodic status reads; requests coming from the
    ''' four children bypass this event and go straight to mod_Events_WriteIntoUSBSendBuffer.
    ''' </summary>
    Public Event evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As USICommunication)

    ''' <summary>
    ''' -1 marks an unassigned number; uc_SerialCom_4x_Shown refuses to start while either value is
    ''' still negative.
    ''' </summary>
    Private iParentUSINr As Integer = -1, iParentModuleNr As Integer = -1           'Eindeutige Zuordnung des Parent-Moduls
    ''' <summary>
    ''' The FSP strings all start empty, and uc_SerialCom_4x_Shown treats any empty one as not
    ''' initialized, so every one of them must be set before it is called.
    ''' </summary>
    Private sFSPXXX_SerialComDt2SendSel As String = String.Empty
    Private sFSPXXX_SerialCom_1_ErrorGenCfg As String = String.Empty
    ''' <summary>
    ''' The status FSP strings stay in this control only: the timer uses them to build read
    ''' requests, and EvaluateResponseOfReadFSPxx_Event converts them back to numbers to match
    ''' replies.
    ''' </summary>
    Private sFSPXXX_SerialCom_1_Status As String = String.Empty
    Private sFSPXXX_SerialCom_2_ErrorGenCfg As String = String.Empty
    Private sFSPXXX_SerialCom_2_Status As String = String.Empty
    Private sFSPXXX_SerialCom_3_ErrorGenCfg As String = String.Empty
    Private sFSPXXX_SerialCom_3_Status As String = String.Empty
    Private sFSPXXX_SerialCom_4_ErrorGenCfg As String = String.Empty
    Private sFSPXXX_SerialCom_4_Status As String = String.Empty

    Private sParentName As String = String.Empty
    ''' <summary>
    ''' Both flags are set only at the end of a successful uc_SerialCom_4x_Shown.
    ''' </summary>
    Private bUserControlCompletelyLoaded As Boolean = False
    Private bParentFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' Counts timer ticks skipped since the last poll; it starts at 0, so the first tick after the
    ''' timer starts polls whenever the buffer fill level is 0.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' The setter fans the value out to all four children, so each child builds its own requests
    ''' against the same module.
    ''' </summary>
    <Description("USI-Nummer des Parent-Moduls"), DefaultValue("-1")> Friend Property piParentUSINr() As Integer
        Get
            piParentUSINr = iParentUSINr
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value

            sc_SerialCom1.piParentUSINr = value
            sc_SerialCom2.piParentUSINr = value
            sc_SerialCom3.piParentUSINr = value
            sc_SerialCom4.piParentUSINr = value
        End Set
    End Property

    <Description("Module-Nummer des Parent-Moduls"), DefaultValue("-1")> Friend Property piParentModuleNr() As Integer
        Get
            piParentModuleNr = iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value

            sc_SerialCom1.piParentModuleNr = value
            sc_SerialCom2.piParentModuleNr = value
            sc_SerialCom3.piParentModuleNr = value
            sc_SerialCom4.piParentModuleNr = value
        End Set
    End Property

    <Description("Name des Parent-Control"), DefaultValue("")> Friend Property psParentName() As String
        Get
            psParentName = sParentName
        End Get
        Set(ByVal value As String)
            sParentName = value
        End Set
    End Property

    Friend Property psFSPXXX_SerialComDt2SendSel() As String
        Get
            psFSPXXX_SerialComDt2SendSel = sFSPXXX_SerialComDt2SendSel
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialComDt2SendSel = value
        End Set
    End Property

    ''' <summary>
    ''' The setter is ignored while the checkbox is hidden, so a hidden checkbox keeps its current
    ''' state and the layout that goes with it.
    ''' </summary>
    Friend Property bchk_DebugDisable() As Boolean
        Get
            bchk_DebugDisable = chk_DebugDisable.Checked
        End Get
        Set(ByVal value As Boolean)
            If chk_DebugDisable.Visible = True Then
                chk_DebugDisable.Checked = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only controls visibility; hiding the checkbox does not reset its Checked state.
    ''' </summary>
    Friend Property bchk_DebugVisible() As Boolean
        Get
            bchk_DebugVisible = chk_DebugDisable.Visible
        End Get
        Set(ByVal value As Boolean)
            chk_DebugDisable.Visible = value
        End Set
    End Property

#Region "1st serialcom"

    ''' <summary>
    ''' The setter stores the value and also hands it to child 1, which uses it when f_SendErrGenCfg
    ''' is called.
    ''' </summary>
    Friend Property psFSPXXX_SerialCom_1_ErrorGenCfg() As String
        Get
            psFSPXXX_SerialCom_1_ErrorGenCfg = sFSPXXX_SerialCom_1_ErrorGenCfg
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_1_ErrorGenCfg = value

            sc_SerialCom1.psFSPXXX_SerialCom_X_ErrorGenCfg = value
        End Set

    End Property

    ''' <summary>
    ''' Unlike the error-gen string, this one is not forwarded to the child; it is read only by the
    ''' timer and by the response handler.
    ''' </summary>
    Friend Property psFSPXXX_SerialCom_1_Status() As String
        Get
            psFSPXXX_SerialCom_1_Status = sFSPXXX_SerialCom_1_Status
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_1_Status = value
        End Set

    End Property

    ''' <summary>
    ''' Pure pass-through to child 1, with no local copy, so reads always reflect the child's
    ''' current combo box.
    ''' </summary>
    Friend Property pcboMco_SerialCom_1_SerialComSendMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_1_SerialComSendMuxItems = sc_SerialCom1.pcboMco_SerialComSendMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom1.pcboMco_SerialComSendMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_1_SerialComSendMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_1_SerialComSendMuxSelectedIndex = sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards the visibility of child 1's received-mux part; nothing here reads it back or stores
    ''' it.
    ''' </summary>
    Friend Property pMco_SerialCom_1_SerialComRcvdVisible() As Boolean
        Get
            pMco_SerialCom_1_SerialComRcvdVisible = sc_SerialCom1.pbMco_SerialComRcvdVisible
        End Get
        Set(ByVal value As Boolean)
            sc_SerialCom1.pbMco_SerialComRcvdVisible = value
        End Set
    End Property

    Friend Property pcboMco_SerialCom_1_SerialComRcvdMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_1_SerialComRcvdMuxItems = sc_SerialCom1.pcboMco_SerialComRcvdMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom1.pcboMco_SerialComRcvdMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_1_SerialComRcvdMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_1_SerialComRcvdMuxSelectedIndex = sc_SerialCom1.piMco_SerialComRcvdMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom1.piMco_SerialComRcvdMuxSelectedIndex = value
        End Set
    End Property

#End Region

#Region "2nd serialcom"

    ''' <summary>
    ''' Same pattern as channel 1: stored here and forwarded to child 2 for its own error-gen send.
    ''' </summary>
    Friend Property psFSPXXX_SerialCom_2_ErrorGenCfg() As String
        Get
            psFSPXXX_SerialCom_2_ErrorGenCfg = sFSPXXX_SerialCom_2_ErrorGenCfg
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_2_ErrorGenCfg = value

            sc_SerialCom2.psFSPXXX_SerialCom_X_ErrorGenCfg = value
        End Set

    End Property

    Friend Property psFSPXXX_SerialCom_2_Status() As String
        Get
            psFSPXXX_SerialCom_2_Status = sFSPXXX_SerialCom_2_Status
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_2_Status = value
        End Set

    End Property

    Friend Property pcboMco_SerialCom_2_SerialComSendMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_2_SerialComSendMuxItems = sc_SerialCom2.pcboMco_SerialComSendMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom2.pcboMco_SerialComSendMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_2_SerialComSendMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_2_SerialComSendMuxSelectedIndex = sc_SerialCom2.piMco_SerialComSendMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom2.piMco_SerialComSendMuxSelectedIndex = value
        End Set
    End Property

    Friend Property pMco_SerialCom_2_SerialComRcvdVisible() As Boolean
        Get
            pMco_SerialCom_2_SerialComRcvdVisible = sc_SerialCom2.pbMco_SerialComRcvdVisible
        End Get
        Set(ByVal value As Boolean)
            sc_SerialCom2.pbMco_SerialComRcvdVisible = value
        End Set
    End Property

    Friend Property pcboMco_SerialCom_2_SerialComRcvdMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_2_SerialComRcvdMuxItems = sc_SerialCom2.pcboMco_SerialComRcvdMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom2.pcboMco_SerialComRcvdMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_2_SerialComRcvdMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_2_SerialComRcvdMuxSelectedIndex = sc_SerialCom2.piMco_SerialComRcvdMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom2.piMco_SerialComRcvdMuxSelectedIndex = value
        End Set
    End Property

#End Region

#Region "3rd serialcom"

    ''' <summary>
    ''' Same pattern as channel 1, forwarded to child 3.
    ''' </summary>
    Friend Property psFSPXXX_SerialCom_3_ErrorGenCfg() As String
        Get
            psFSPXXX_SerialCom_3_ErrorGenCfg = sFSPXXX_SerialCom_3_ErrorGenCfg
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_3_ErrorGenCfg = value

            sc_SerialCom3.psFSPXXX_SerialCom_X_ErrorGenCfg = value
        End Set

    End Property

    Friend Property psFSPXXX_SerialCom_3_Status() As String
        Get
            psFSPXXX_SerialCom_3_Status = sFSPXXX_SerialCom_3_Status
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_3_Status = value
        End Set

    End Property

    Friend Property pcboMco_SerialCom_3_SerialComSendMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_3_SerialComSendMuxItems = sc_SerialCom3.pcboMco_SerialComSendMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom3.pcboMco_SerialComSendMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_3_SerialComSendMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_3_SerialComSendMuxSelectedIndex = sc_SerialCom3.piMco_SerialComSendMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom3.piMco_SerialComSendMuxSelectedIndex = value
        End Set
    End Property

    Friend Property pMco_SerialCom_3_SerialComRcvdVisible() As Boolean
        Get
            pMco_SerialCom_3_SerialComRcvdVisible = sc_SerialCom3.pbMco_SerialComRcvdVisible
        End Get
        Set(ByVal value As Boolean)
            sc_SerialCom3.pbMco_SerialComRcvdVisible = value
        End Set
    End Property

    Friend Property pcboMco_SerialCom_3_SerialComRcvdMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_3_SerialComRcvdMuxItems = sc_SerialCom3.pcboMco_SerialComRcvdMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom3.pcboMco_SerialComRcvdMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_3_SerialComRcvdMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_3_SerialComRcvdMuxSelectedIndex = sc_SerialCom3.piMco_SerialComRcvdMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom3.piMco_SerialComRcvdMuxSelectedIndex = value
        End Set
    End Property

#End Region

#Region "4th serialcom"

    ''' <summary>
    ''' Same pattern as channel 1, forwarded to child 4.
    ''' </summary>
    Friend Property psFSPXXX_SerialCom_4_ErrorGenCfg() As String
        Get
            psFSPXXX_SerialCom_4_ErrorGenCfg = sFSPXXX_SerialCom_4_ErrorGenCfg
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_4_ErrorGenCfg = value

            sc_SerialCom4.psFSPXXX_SerialCom_X_ErrorGenCfg = value
        End Set

    End Property

    Friend Property psFSPXXX_SerialCom_4_Status() As String
        Get
            psFSPXXX_SerialCom_4_Status = sFSPXXX_SerialCom_4_Status
        End Get
        Set(ByVal value As String)
            sFSPXXX_SerialCom_4_Status = value
        End Set

    End Property

    Friend Property pcboMco_SerialCom_4_SerialComSendMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_4_SerialComSendMuxItems = sc_SerialCom4.pcboMco_SerialComSendMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom4.pcboMco_SerialComSendMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_4_SerialComSendMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_4_SerialComSendMuxSelectedIndex = sc_SerialCom4.piMco_SerialComSendMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom4.piMco_SerialComSendMuxSelectedIndex = value
        End Set
    End Property

    Friend Property pMco_SerialCom_4_SerialComRcvdVisible() As Boolean
        Get
            pMco_SerialCom_4_SerialComRcvdVisible = sc_SerialCom4.pbMco_SerialComRcvdVisible
        End Get
        Set(ByVal value As Boolean)
            sc_SerialCom4.pbMco_SerialComRcvdVisible = value
        End Set
    End Property


    Friend Property pcboMco_SerialCom_4_SerialComRcvdMuxItems() As System.Windows.Forms.ComboBox.ObjectCollection
        Get
            pcboMco_SerialCom_4_SerialComRcvdMuxItems = sc_SerialCom4.pcboMco_SerialComRcvdMuxItems
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox.ObjectCollection)
            sc_SerialCom4.pcboMco_SerialComRcvdMuxItems = value
        End Set
    End Property

    Friend Property piMco_SerialCom_4_SerialComRcvdMuxSelectedIndex() As Integer
        Get
            piMco_SerialCom_4_SerialComRcvdMuxSelectedIndex = sc_SerialCom4.piMco_SerialComRcvdMuxSelectedIndex
        End Get
        Set(ByVal value As Integer)
            sc_SerialCom4.piMco_SerialComRcvdMuxSelectedIndex = value
        End Set
    End Property

#End Region

#Region "Event between serialcom and user control"

    ''' <summary>
    ''' A single handler serves all four children; it unpacks the request fields and passes them on
    ''' without checking which child sent them.
    ''' </summary>
    Private Sub evt_sc_SerialCom_X_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As USICommunication) Handles sc_SerialCom1.evt_WriteIntoUSBSendBuffer, sc_SerialCom2.evt_WriteIntoUSBSendBuffer, sc_SerialCom3.evt_WriteIntoUSBSendBuffer, sc_SerialCom4.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub

#End Region

    ''' <summary>
    ''' The flag is raised for the duration of the initialization and cleared afterwards, so
    ''' property changes made while naming the children run with it set.
    ''' </summary>
    Private Sub LoadThisUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ProjectWideVariables.bDoNotSetAsterisk = True

        Call InitControls()

        ' Subscribes to replies for all modules; filtering by USI and module number happens inside
        ' the handler.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ProjectWideVariables.bDoNotSetAsterisk = False

    End Sub

    ''' <summary>
    ''' Must be called by the parent after all numbers and FSP strings are assigned; it reads
    ''' Me.Parent.Name, so the control must already be placed in its parent.
    ''' </summary>
    Friend Sub uc_SerialCom_4x_Shown()
        If Not Me.Parent.Name Is Nothing Then
            sParentName = Me.Parent.Name
        End If


        ' If any value is missing, a warning is shown and the method returns early; the timer then
        ' stays off and the "timer not running" label stays visible, so no polling takes place.
        If iParentUSINr < 0 Or iParentModuleNr < 0 Or sParentName = String.Empty _
            Or sFSPXXX_SerialComDt2SendSel = String.Empty _
            Or sFSPXXX_SerialCom_1_ErrorGenCfg = String.Empty Or sFSPXXX_SerialCom_2_ErrorGenCfg = String.Empty _
            Or sFSPXXX_SerialCom_3_ErrorGenCfg = String.Empty Or sFSPXXX_SerialCom_4_ErrorGenCfg = String.Empty _
            Or sFSPXXX_SerialCom_1_Status = String.Empty Or sFSPXXX_SerialCom_2_Status = String.Empty _
            Or sFSPXXX_SerialCom_3_Status = String.Empty Or sFSPXXX_SerialCom_4_Status = String.Empty Then

            ShowMessage.ShowMessage.ShowMsg("Not all 'uc_SerialCom_4x' variables initialized - DEBUG!", ShowMsgImage.Warning, "Debug", "Microsoft Sans Serif", 8)
            Exit Sub
        End If

        ' Polling starts only here, after validation has passed.
        Timer_XXXms.Enabled = True
        lbl_TimerNotRuning.Visible = False

        bParentFormCompletelyLoaded = True
        bUserControlCompletelyLoaded = True

    End Sub

    ''' <summary>
    ''' Gives each child a display name; the number in the name matches the child's position.
    ''' </summary>
    Private Sub InitControls()
        sc_SerialCom1.psControlName = "SerialCom 1"
        sc_SerialCom2.psControlName = "SerialCom 2"
        sc_SerialCom3.psControlName = "SerialCom 3"
        sc_SerialCom4.psControlName = "SerialCom 4"

    End Sub

    ''' <summary>
    ''' Toggles between the compact and the full layout. Row 1 (channels 1 and 2) stays in place;
    ''' only the row with channels 3 and 4 moves, and all four rectangles change height.
    ''' </summary>
    Private Sub chk_DebugDisable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_DebugDisable.CheckedChanged
        Dim iNewHeadlineLocationY As Integer
        Dim iNewRectangleSizeHeight As Integer

        ' Headline 3 and rectangle 1 serve as references for the current layout, because all
        ' headlines and rectangles are kept in step by this handler.
        iNewHeadlineLocationY = lbl_SerialCom_Headline_3.Location.Y
        iNewRectangleSizeHeight = lbl_SerialCom_Rect_1.Size.Height

        ' Unchecking adds 166 to the headline Y and 168 to the rectangle height, and checking
        ' subtracts them. Example: with headline 3 at Y 200, unchecking moves it to 366, rectangle
        ' 3 to 373 and child 3 to 382. The layout stays consistent only if the two directions
        ' strictly alternate.
        If chk_DebugDisable.Checked = False Then
            iNewHeadlineLocationY += 166
            iNewRectangleSizeHeight += 168

        Else
            iNewHeadlineLocationY -= 166
            iNewRectangleSizeHeight -= 168

        End If
        ' The names are built from the loop index, so the designer controls must be named
        ' sc_SerialCom1..4, lbl_SerialCom_Rect_1..4 and lbl_SerialCom_Headline_3..4, or the lookup
        ' and cast fail.
        For I As Integer = 1 To 4
            DirectCast(Controls("sc_SerialCom" & I.ToString), SerialCom).pbchk_Status_Visible = Not chk_DebugDisable.Checked
            DirectCast(Controls("sc_SerialCom" & I.ToString), SerialCom).pbchk_ErrGenCfg_Visible = Not chk_DebugDisable.Checked
            ' Width stays fixed at 412; only the height follows the layout.
            DirectCast(Controls("lbl_SerialCom_Rect_" & I.ToString), Label).Size = New Size(412, iNewRectangleSizeHeight)
            If I > 2 Then
                ' Channels 3 and 4 sit side by side with a 416-pixel column step: I=3 gives X
                ' offset 0 and I=4 gives 416. The rectangle and the child sit 7 and 16 pixels
                ' below their headline.
                DirectCast(Me.Controls("lbl_SerialCom_Headline_" & I.ToString), Label).Location = New Point(5 + (I - 3) * 416, iNewHeadlineLocationY)
                DirectCast(Me.Controls("lbl_SerialCom_Rect_" & I.ToString), Label).Location = New Point(0 + (I - 3) * 416, 7 + iNewHeadlineLocationY)
                DirectCast(Me.Controls("sc_SerialCom" & I.ToString), SerialCom).Location = New Point(1 + (I - 3) * 416, 16 + iNewHeadlineLocationY)
            End If
            ' Switching debug off also clears each child's status and error-gen checkboxes, so the
            ' timer stops polling status even after the debug view is shown again.
            If chk_DebugDisable.Checked = True Then
                DirectCast(Controls("sc_SerialCom" & I.ToString), SerialCom).pbchk_Status = Not chk_DebugDisable.Checked
                DirectCast(Controls("sc_SerialCom" & I.ToString), SerialCom).pbchk_ErrGenCfg = Not chk_DebugDisable.Checked
            End If
        Next
    End Sub

    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        f_WriteSerialComSettings_IntoMFU()
    End Sub

    ''' <summary>
    ''' Sends the four send-mux selections as one write to the send-select FSP, then has each child
    ''' send its own error-gen configuration.
    ''' </summary>
    Friend Sub f_WriteSerialComSettings_IntoMFU()
        Dim s As String

        ' The indices are concatenated from channel 4 down to channel 1, so channel 1's value ends
        ' up last in the data string; each conversion is passed a length argument of 1.
        s = mod_Convert_LongToHexString(Convert.ToInt64(sc_SerialCom4.piMco_SerialComSendMuxSelectedIndex), 1)
        s += mod_Convert_LongToHexString(Convert.ToInt64(sc_SerialCom3.piMco_SerialComSendMuxSelectedIndex), 1)
        s += mod_Convert_LongToHexString(Convert.ToInt64(sc_SerialCom2.piMco_SerialComSendMuxSelectedIndex), 1)
        s += mod_Convert_LongToHexString(Convert.ToInt64(sc_SerialCom1.piMco_SerialComSendMuxSelectedIndex), 1)
        ' Uses the parent's USI and module numbers, so this only reaches the right module after
        ' they have been set.
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", iParentUSINr, iParentModuleNr, sFSPXXX_SerialComDt2SendSel, s))

        ' The error-gen sends follow the send-mux write in channel order 1 to 4.
        sc_SerialCom1.f_SendErrGenCfg()
        sc_SerialCom2.f_SendErrGenCfg()
        sc_SerialCom3.f_SendErrGenCfg()
        sc_SerialCom4.f_SendErrGenCfg()
    End Sub

    ''' <summary>
    ''' Routes a read reply to the child whose status FSP it answers. Replies for other modules, or
    ''' for FSPs other than the four status ones, are ignored.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As System.Object, ByVal e As MyUSIDataEventArgs)
        Try

            ' The check needs both numbers to match; with the -1 defaults, no reply matches until
            ' the parent has set them.
            If Not Me.Parent Is Nothing And e.iUSINr = iParentUSINr And e.iModuleNr = iParentModuleNr Then
                Dim iFSPNr As Integer

                iFSPNr = e.iFSP
                ' Each status string is converted on every reply. The ElseIf chain means the first
                ' match wins, so if two channels share the same status FSP, only the
                ' lower-numbered one receives the data.
                If iFSPNr = mod_Convert_FSPStringIntoInteger(sFSPXXX_SerialCom_1_Status) Then
                    sc_SerialCom1.psDataFrom_FSPXXX_SerialCom_X_Status = e.sData
                ElseIf iFSPNr = mod_Convert_FSPStringIntoInteger(sFSPXXX_SerialCom_2_Status) Then
                    sc_SerialCom2.psDataFrom_FSPXXX_SerialCom_X_Status = e.sData
                ElseIf iFSPNr = mod_Convert_FSPStringIntoInteger(sFSPXXX_SerialCom_3_Status) Then
                    sc_SerialCom3.psDataFrom_FSPXXX_SerialCom_X_Status = e.sData
                ElseIf iFSPNr = mod_Convert_FSPStringIntoInteger(sFSPXXX_SerialCom_4_Status) Then
                    sc_SerialCom4.psDataFrom_FSPXXX_SerialCom_X_Status = e.sData
                End If
            End If
        Catch exc As Exception
            ' Any failure during conversion or assignment is shown as a warning instead of being
            ' passed back to the event source.
            ShowMessage.ShowMessage.ShowMsg(exc, "uc_SerialCom_4x - EvaluateResponseOfReadFSPxx_Event", ShowMsgImage.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Polls the status FSPs only while the device is open, no flash programming is running and no
    ''' parameters are being written. A fuller send buffer stretches the interval between polls.
    ''' </summary>
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_XXXms.Tick
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            ' The threshold is the buffer fill percentage. At 0 % every tick polls; at 3 % the
            ' counter goes 0, 1, 2, 3 and the fourth tick polls and resets it to 0.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0
                Dim oTabPage As TabPage       'For Logging whether the By this timer called USI-screen is visible
                Dim oTAbControl As TabControl

                ' Assumes the control sits directly on a TabPage inside a TabControl; the
                ' assignments fail at run time with any other parent chain.
                oTabPage = Me.Parent
                oTAbControl = oTabPage.Parent

                ' Requests are sent only while this control's tab is the selected one, the form is
                ' not minimized, the form is the active window, and bit 16 (value 65536) is set in
                ' the module's attributes.
                If sParentName = oTAbControl.SelectedTab.Name And Me.ParentForm.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.ParentForm.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(iParentUSINr, iParentModuleNr).iAttributes And 1 << 16) Then 'HSP available
                    ' With debug disabled, nothing is polled, even though the tick still resets
                    ' the counter.
                    If chk_DebugDisable.Checked = False Then
                        ' Each channel is polled only if its own status checkbox is ticked; the
                        ' request carries no data, just the status FSP.
                        If sc_SerialCom1.pbchk_Status = True Then
                            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPXXX_SerialCom_1_Status, ""))
                        End If
                        If sc_SerialCom2.pbchk_Status = True Then
                            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPXXX_SerialCom_2_Status, ""))
                        End If
                        If sc_SerialCom3.pbchk_Status = True Then
                            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPXXX_SerialCom_3_Status, ""))
                        End If
                        If sc_SerialCom4.pbchk_Status = True Then
                            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", iParentUSINr, iParentModuleNr, sFSPXXX_SerialCom_4_Status, ""))
                        End If
                    End If
                End If
            Else
                iSkipTimerExecutionCounter += 1
            End If
        Else
            ' The counter also advances on ticks where the device is closed, flash programming is
            ' active or parameters are being written.
            iSkipTimerExecutionCounter += 1
        End If
    End Sub

End Class

End Namespace
