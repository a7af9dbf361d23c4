' Declares a designer-generated remote-control user control: its text boxes, list box, buttons,
' labels and timer; the evt_WriteIntoUSBSendBuffer event it raises; and fields for its parent, a
' bit-0 flag pair, the Remote_nLocal state, PSU values and a command counter.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class uc_MFURemoteControl
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer
    Friend WithEvents tbo_RemoteControlSetValue_C As TextBox
    Friend WithEvents lb_RemoteControl_InterlockList As ListBox
    Friend WithEvents btn_RemoteControlSetAndSendSetValueB As Button
    Friend WithEvents btn_RemoteControlSetAndSendSetValueA As Button
    Friend WithEvents tbo_RemoteControlSetValue_A As TextBox
    Friend WithEvents tbo_RemoteControlSetValue_B As TextBox
    Friend WithEvents btn_RemoteControlPSU_RESET As Button
    Friend WithEvents btn_RemoteControlPSU_OFF As Button
    Friend WithEvents btn_RemoteControlPSU_ON As Button
    Friend WithEvents lbl_RemoteControl_RectSetValueA As Label
    Friend WithEvents lbl_RemoteControl_RectActualValueA As Label
    Friend WithEvents lbl_RemoteControl_RectActualValueB As Label
    Friend WithEvents lbl_RemoteControl_RectMisc As Label
    Friend WithEvents lbl_RemoteControl_RectControllerStatus As Label
    Friend WithEvents lbl_RemoteControl_RectSpecialFeatures As Label
    Friend WithEvents lbl_RemoteControl_RectPSUCommands As Label
    Friend WithEvents lbl_RemoteControl_RectSetValues As Label
    Friend WithEvents lbl_RemoteControl_RectTripLineStatus As Label
    Friend WithEvents Timer1s As Timer
    Friend WithEvents lbl_RemoteControl_CurrentEqual As Label
    Friend WithEvents lbl_RemoteControl_CurrentEqualSwitchOut As Label
    Friend WithEvents lbl_TimerNotRuning As Label

    Public Event evt_WriteIntoUSBSendBuffer As evt_WriteIntoUSBSendBufferEventHandler

    ''' <summary>
    ''' The -1 starting values and the empty name let code tell a parent that has not been assigned
    ''' yet from any assigned non-negative number.
    ''' </summary>
    Dim iParentUSINr As Integer = -1
    Dim iParentModuleNr As Integer = -1
    Dim sParentName As String = String.Empty

    ''' <summary>
    ''' This flag and the next one form a pair: the current state of bit 0 and whether a change to
    ''' it is pending. Both start False.
    ''' </summary>
    Dim bFSP013_PeripheralConfig_Bit0IsSet As Boolean = False
    Dim bFSP013_PeripheralConfig_Bit0ChangeInProgress As Boolean = False

    Dim bMFU_Remote_nLocal_Control As Boolean = False

    Dim dPSUActualValueA As Double
    Dim dPSUActualValueB As Double
    Dim dPSUSetValueA As Double

    ''' <summary>
    ''' The limit of 10 pairs with iMFUCommandNOPTimer, which starts at 0.
    ''' </summary>
    Private Const ciMFUCommandNOPTimerMax As Integer = 10
    Dim iMFUCommandNOPTimer As Integer = 0

    ''' <summary>
    ''' This starts False, so code can check whether the parent form has finished loading before
    ''' acting.
    ''' </summary>
    Dim bParentFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates the WithEvents controls, so it must run before any of them is
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
