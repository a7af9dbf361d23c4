Imports System.Runtime.CompilerServices

Namespace Power_Config_Advanced
Partial Friend Class frm_MonitoringModule_7_0
    Inherits Global.System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    '===============================================================================
    '=============================== Declarations ==================================
    '===============================================================================
    Private _handler As EventHandler
    ''' <summary>
    ''' FSP004 carries the module's interlocks as two hex digits per mask: bits 0..7. Bits 0, 1 and 2 are the
    ''' comparators of the channel pairs CH1/2, CH3/4 and CH5/6 (their set values are the expected thresholds).
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 8
    ''' <summary>
    ''' Indexed by interlock bit 0 to 7. A True flag means the interlock is not pending or not
    ''' memorized. Load sets both flags to True for every bit. Friend access lets other code in the
    ''' assembly write these entries.
    ''' </summary>
    Friend FriendClass_strctInterlockData(ciNumberOfModuleInterlocks - 1) As strct_Interlock
    ''' <summary>
    ''' Holds the USI and module numbers parsed from the form name in Load. They address every read
    ''' and write this form queues, and they filter the shared FSP event in
    ''' EvaluateResponseOfReadFSPxx_Event.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The finally block ensures the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso Me.components IsNot Nothing Then
                Me.components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public Sub New()
        AddHandler Load, AddressOf LoadThisForm_Load
        ' The Shown event is adapted to a parameterless call, so that work runs only once the form
        ' is visible.
        AddHandler Shown, Sub(sender As System.Object, e As System.EventArgs) FormShownForTheFirstTime()
        AddHandler FormClosing, AddressOf CloseThisForm_FormClosing

        ' One shared handler instance is kept so every control can route content or index changes to
        ' the common handling with this form as the owner, and the same instance can later be
        ' detached.
        _handler = Sub(sender As System.Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(RuntimeHelpers.GetObjectValue(sender), e, Me)

        ' Das ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    '===============================================================================
    '=============================== Interfaces ====================================
    '===============================================================================
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lstInterlocks As New List(Of String)
            ' This only queues a read. Nothing here waits for the reply, so the loop below reports
            ' the flags as they stand at this moment, not this request's answer.
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
            For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
                ' Loads bit iBit's entry into the control's properties. The reads of
                ' piInterlockType and psInterlockTFTDisplayedName below refer to the entry last
                ' loaded, so this call must come first.
                InterlocklistControl.ReadInterlockDataFromInterlockList(iBit)
                ' Or on two Booleans is a logical test here. A bit is listed when it is pending or
                ' memorized, for example NotPending True and NotMemorized False.
                If Not FriendClass_strctInterlockData(iBit).bInterlockNotPending Or Not FriendClass_strctInterlockData(iBit).bInterlockNotMemorized Then
                    ' Convert.ToInt32 turns True into 1, so the digit after "Pending" and
                    ' "Memorized" is the raw flag, where 1 means not pending or not memorized. Bit
                    ' 2 on USI 1, module 4, memorized only, gives
                    ' "Interlock002USI01Module04Type...Pending1Memorized0Name..." with the entry's
                    ' type and displayed name filling the gaps.
                    lstInterlocks.Add("Interlock" & iBit.ToString("000") & _
                                      "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                      "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                      "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                      "Pending" & Math.Abs(Convert.ToInt32(FriendClass_strctInterlockData(iBit).bInterlockNotPending)).ToString("0") & _
                                      "Memorized" & Math.Abs(Convert.ToInt32(FriendClass_strctInterlockData(iBit).bInterlockNotMemorized)).ToString("0") & _
                                      "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iBit
            Return lstInterlocks
        End Get
    End Property
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        ' There is no range check, so an index outside 0 to 7 throws IndexOutOfRangeException.
        Return FriendClass_strctInterlockData(iInterlockBit).bInterlockNotPending
    End Function
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return FriendClass_strctInterlockData(iInterlockBit).bInterlockNotMemorized
    End Function
    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lstInterlockTexts As New List(Of String)
            For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
                ' Bits are read in order, so a text's list index equals its interlock bit.
                lstInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iBit))
            Next iBit
            Return lstInterlockTexts
        End Get
    End Property
    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property
    ''' <summary>
    ''' The module's configuration is its interlock masks (FSP011): memorized, then pending, two hex digits each,
    ''' as FSP004 reports them.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim lInterLockPendingMask As Long = 0
        Dim lInterlockMemorizedMask As Long = 0
        For iIndex As Integer = 0 To ciNumberOfModuleInterlocks - 1
            ' As in the getter above, each capture flag read below belongs to the entry just
            ' loaded.
            InterlocklistControl.ReadInterlockDataFromInterlockList(iIndex)
            ' An interlock contributes its bit to a mask only when its capture box is off. With
            ' all captures on, as Load leaves them, both masks stay 0.
            lInterLockPendingMask += mod_Functions_GenerateBitValue(iIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            lInterlockMemorizedMask += mod_Functions_GenerateBitValue(iIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
        Next iIndex
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", _
                                          mod_Convert_LongToHexString(lInterlockMemorizedMask, 2) & mod_Convert_LongToHexString(lInterLockPendingMask, 2))
    End Sub

    '===============================================================================
    '=============================== Form actions ==================================
    '===============================================================================
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Name.Contains("USI No.:") = True Then
            ' Takes the two characters right after each marker, so a name containing "USI No.:03"
            ' and "Module No.:12" gives USI 3 and module 12. Convert.ToInt32 throws if those
            ' characters are not numeric.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure the position keeps its default values, and the rest of Load still runs.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [MM]", ShowMessage.ShowMsgImage.Error)
        End If
        ' The caption shows the full name, including the position markers.
        Me.Text = Me.Name
        ' The control's properties act as a staging area for AddNewInterlockToInterlockList. All
        ' properties must be set before each add, and adding in bit order keeps each list position
        ' equal to its bit.
        For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
            FriendClass_strctInterlockData(iBit).bInterlockNotPending = True
            FriendClass_strctInterlockData(iBit).bInterlockNotMemorized = True
            ' Bits 0..2 are the comparators of the channel pairs, the others the module's own interlocks.
            InterlocklistControl.piInterlockType = If(iBit < 3, 1, ACU_Controls.e_InterlockType.ElectricInterlock) ' 1: comparator
            ' Bit 0 gives "ComparatorCH1_2", bit 2 gives "ComparatorCH5_6", and bit 5 gives
            ' "Interlock_05".
            InterlocklistControl.psInterlockName = If(iBit < 3, "ComparatorCH" & (2 * iBit + 1).ToString & "_" & (2 * iBit + 2).ToString, "Interlock_" & iBit.ToString("00"))
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0.0
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next iBit
        ' The list is drawn once, after all eight entries exist.
        InterlocklistControl.DrawInterlockListNew()
        ' If the box was unchecked, this raises CheckedChanged, which updates this module's item
        ' on the main form.
        chk_AddConfigurationToParameters.Checked = True
        ' This subscribes only after the position is parsed, so the handler's position filter
        ' compares against real numbers. It is removed only in the real-close branch of
        ' FormClosing.
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ' Attaches the single _handler instance, which FormClosing detaches by the same reference.
        mod_Functions.mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub FormShownForTheFirstTime()
        ' Requests the serial number once, on first display, then enables the timer that drives
        ' live-view polling.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
        TimerXXXms.Enabled = True
    End Sub
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' Only UserClosing is handled. Other close reasons skip this block and close without
        ' detaching anything.
        Select Case e.CloseReason
            Case CloseReason.UserClosing
                ' Unless the global flag is set, a user close becomes a minimize. The form then
                ' stays alive with its subscriptions and timer intact.
                If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    TimerXXXms.Enabled = False
                    RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
                    mod_Functions.mod_Functions_RemoveCommonHandlers(Me, _handler)
                End If
                ' The flag is reset after every user close, so each real close needs it set again
                ' beforehand.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
        End Select
    End Sub
    ''' <summary>
    ''' The decoder (mod_USIDecoder_MM_7_0) fills the fields; here only the interlock states are handed on to the
    ''' interlock list.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        ' The event is shared by every module form, so replies for other positions are dropped
        ' here.
        If e.iUSINr <> strctModulePosition.iUSINr OrElse e.iModuleNr <> strctModulePosition.iModuleNr Then Exit Sub
        ' Only FSP004 replies refresh the interlock list. This handler ignores every other FSP.
        If e.iFSP = mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks") Then
            For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
                ' Pushes each bit's current flags into the interlock list display.
                InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(iBit, FriendClass_strctInterlockData(iBit).bInterlockNotPending, FriendClass_strctInterlockData(iBit).bInterlockNotMemorized)
            Next iBit
        End If
    End Sub
    ''' <summary>Live view: asks for the values that the decoder shows.</summary>
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
        ' Polling pauses while live view is unchecked or the form is minimized. The timer itself
        ' stays enabled, so polling resumes without re-arming it.
        If Not chk_EnvironmentLiveView.Checked OrElse Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Each tick queues these seven reads in this order.
        For Each sFSP As String In {"FSP001_ModuleStatus", "FSP004_ModuleInterlocks", "FSP050_ADC_PowerSullpyValues", "FSP062_CH1_2_3_Inputs_ADC_Values", _
                                    "FSP063_CH4_5_6_Inputs_ADC_Values", "FSP064_CH_DiffValues", "FSP065_CH_ThrsValues"}
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, sFSP, "")
        Next
    End Sub
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        ' The box is green when live view is on and coral when it is off.
        chk_EnvironmentLiveView.BackColor = If(chk_EnvironmentLiveView.Checked, ProjectWideConstants.cColorLightGreen, ProjectWideConstants.cColorLightCoral)
    End Sub
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        ' Passes this form's position so the main form can color the matching module item.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

End Class
End Namespace
