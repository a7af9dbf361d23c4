Imports System
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Net.Mail
Imports System.Diagnostics

Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_UsbCommands
Imports Power_Config_Advanced.mod_Events


Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TrackBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports ShowMessage.ShowMessage

Imports ACUDataLibrary.hlp_ACUConversion
Imports ACUDataLibrary.hlp_ACUDataTransformation


Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope_4ch
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The module-level event holds a reference to this control. Removing the handler first
        ' stops FSP responses from reaching a disposed control and lets the control be collected.
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.



#Region "Private variable"

    ' Multiplexcontroll Einstellungen

#End Region

#Region "Property Procedures"

    <Description("USI-Nummer des Parent-Moduls"), DefaultValue("-1")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(ByVal piValue As Integer)
            iParentUSINr = piValue
        End Set
    End Property

    <Description("Module-Nummer des Parent-Moduls"), DefaultValue("-1")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal piValue As Integer)
            iParentModuleNr = piValue
        End Set
    End Property

    <Description("Auf diesem Tab ist die DAC Multiplexereinstellung zu finden"), DefaultValue("")> _
    Friend Property psParentTabNameDACMuxSelection() As String
        Get
            Return sParentTabNameDACMuxSelection
        End Get
        Set(ByVal piValue As String)
            sParentTabNameDACMuxSelection = piValue
        End Set
    End Property

    <Description("Das sind die Namen für die MuxControls zur Auswahl des DAC Quellen (hier DAC1)"), DefaultValue("")> _
    Friend Property psMuxControName_lDAC1() As String
        Get
            Return sMuxControName_lDAC1
        End Get
        Set(ByVal piValue As String)
            sMuxControName_lDAC1 = piValue
        End Set
    End Property

    <Description("Das sind die Namen für die MuxControls zur Auswahl des DAC Quellen (hier DAC2)"), DefaultValue("")> _
    Friend Property psMuxControName_lDAC2() As String
        Get
            Return sMuxControName_lDAC2
        End Get
        Set(ByVal piValue As String)
            sMuxControName_lDAC2 = piValue
        End Set
    End Property

    <Description("Das sind die Namen für die MuxControls zur Auswahl des DAC Quellen (hier DAC3)"), DefaultValue("")> _
    Friend Property psMuxControName_lDAC3() As String
        Get
            Return sMuxControName_lDAC3
        End Get
        Set(ByVal piValue As String)
            sMuxControName_lDAC3 = piValue
        End Set
    End Property

    <Description("Das sind die Namen für die MuxControls zur Auswahl des DAC Quellen (hier DAC4)"), DefaultValue("")> _
    Friend Property psMuxControName_lDAC4() As String
        Get
            Return sMuxControName_lDAC4
        End Get
        Set(ByVal piValue As String)
            sMuxControName_lDAC4 = piValue
        End Set
    End Property

    <Description("It disables the chk_ScopeAnalogChannel_3_Delta_I_BandAktive, tba_Delta_I_AverrageValueSlider and chk_Delta_I_AverrageActiveif on channel 3 something different from Controller_1_Difference or Controller_2_Difference is selected"), DefaultValue("")> _
    Friend Property pbDeltaOnCh3() As Boolean
        Get
            Return bDeltaOnCh3
        End Get
        Set(ByVal piValue As Boolean)
            bDeltaOnCh3 = piValue
        End Set
    End Property

#End Region


#Region "GUI Updates-Settings"

    ''' <summary>
    ''' bDoNotSetAsterisk is a shared flag. It is held True while fields are filled from code and
    ''' reset at the end of Load.
    ''' </summary>
    Private Sub LoadThisUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Variablen Initialisierungen
        bDoNotSetAsterisk = True

        If Not Me.Parent Is Nothing Then
            sParentName = Me.Parent.Name
        End If

        ' Alle Felder weiss machen
        For Each myControl As Control In Me.Controls
            ' Only direct children of this control are visited; text boxes inside a panel or group
            ' box are not reset.
            If TypeOf myControl Is TextBox Then
                ' This yields "0,00", the decimal-comma form the fields are shown in.
                myControl.Text = "0.00".Replace(".", ",")
                myControl.BackColor = cColorBackUnchanged
            End If
        Next

        ' Die MuxControls auf diesem Panel enthalten nur einige Datenquellen.
        ' Die Datenquellen werden daher hier konfiguriert
        EnterAllMuxComboBoxItems()

        ' Init. aller Controle auf diesem Panel
        InitializeAllControlsToDefaults()
        ' The checkbox is cleared here so capturing always starts stopped after load.
        chk_StartStopInternalScope.Checked = False
        ' Dem Sample-Label einen Text zuordnen
        MyOwnProgressBar.Text = "Oscilloscope capturing disabled"

        ' Das manuelle Handling von ausgehenden USB-Daten wird über ein Event gehandhabt damit das
        ' nicht immer mit Refrences auf SendTouchatpmMessage() gebaut werden muss
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        bDoNotSetAsterisk = False
    End Sub


    ''' <summary>
    ''' The parent must call this after Load and after all properties are set. sParentName is only
    ''' filled in Load, and only when the control already has a parent.
    ''' </summary>
    Friend Sub uc_MFUintScope_4ch_Shown()
        ' Wichtige Variablen überprüfen
        If sParentTabNameDACMuxSelection = String.Empty Or sMuxControName_lDAC1 = String.Empty Or sMuxControName_lDAC2 = String.Empty Or
            sMuxControName_lDAC3 = String.Empty Or sMuxControName_lDAC4 = String.Empty Or iParentUSINr < 0 Or iParentModuleNr < 0 Or sParentName = String.Empty Then

            ' In Visual Basic a Nothing string compares equal to String.Empty, so a property that
            ' was never set also fails this check. Or evaluates every condition, which does no
            ' harm here.
            ShowMsg("Not all 'uc_MFUintScope_4ch' variables initialized - DEBUG!", ShowMessage.ShowMsgImage.Information, "Debug", "Microsoft Sans Serif", 8)
            ' Leaving here keeps the refresh timer off and both loaded flags False.
            Exit Sub
        End If

        ' The Integer 0 is converted implicitly, so the field holds the string "0".
        sFSP116_TriggerConfiguration = 0

        ' Erst mal nach den Einstellungen auf der Werk-Taste_H Seite suchen
        GetDACSettingsForScopeSources()

        ' Nach der Initialisierung der Inhalte: die Read-Timer starten
        Timer1s.Enabled = True
        ' A Windows Forms timer raises Tick on the UI thread, so no tick can run before this
        ' method returns and both loaded flags are set.
        lbl_TimerNotRuning.Visible = False
        bParentFormCompletelyLoaded = True
        bUserControlCompletelyLoaded = True
        ' The sample time's unit and steps are worked out only once both flags are set: take over the one shown.
        cbo_SampleTime_SelectedIndexChanged(Nothing, Nothing)

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Like the reset in Load, this reaches only text boxes and combo boxes that are direct
    ''' children.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        ' Alle Eingabefelder weiss machen, wenn das Label auf "Save" reagiert
        For Each myControl As Control In Me.Controls
            If TypeOf myControl Is TextBox Or TypeOf myControl Is ComboBox Then
                myControl.BackColor = cColorBackUnchanged
            End If
        Next
    End Sub


    Friend Sub GetDACSettingsForScopeSources()
        ' Ich weiss, dass die Kanäle des DAC im Werk-Taste_H Level konfiguriert werden können.
        ' Also suche ich nach dem WerkTaste_H-Tab um zu sehen was da ist

        Try
            ' A control not yet placed on a form has ParentForm set to Nothing. The exception that
            ' follows is caught below and shown, not rethrown.
            Dim myParentForm As Form
            myParentForm = Me.ParentForm

            Dim myParentFormName As String = myParentForm.GetType.Name

            If myParentFormName.Contains("frm_MFU_SE") Then

                ' frm_MFU_SE_01 und frm_MFU_SE_01_02 optional
                ' frm_MFU_SE_02 bis frm_MFU_SE_09 müssen vorhanden sein
                Dim myParentFormNumber As Integer = Convert.ToInt32(Regex.Replace(myParentFormName, "[^\d+]", ""))

                ' The regex keeps only digits and '+': "frm_MFU_SE_05" gives 5 and passes, while
                ' "frm_MFU_SE_01_02" gives 102 and is skipped. A name without digits makes
                ' Convert.ToInt32 throw, and the Catch below shows that error.
                If Not myParentFormNumber > 75 Then
                    ' alle Kanäle der Oscilloscope erhalten unabhängig ihrer Funktion 
                    ' den entsprechenden Namen am oberen Scope
                    Dim arg() As Object = {}
                    ' This is a late-bound call by name, so the parent form needs no shared
                    ' interface. It must have a method of this name that takes no arguments,
                    ' otherwise the lookup throws and the Catch reports it.
                    Me.ParentForm.GetType.InvokeMember("Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope", System.Reflection.BindingFlags.InvokeMethod, Nothing, Me.ParentForm, arg)
                End If
            End If

        Catch ex As Exception
            ' Every failure ends in a message box instead of an exception. The caller starts the
            ' timer either way.
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFUintScope_4ch - GetDACSettingsForScopeSources", ShowMessage.ShowMsgImage.Information)

        End Try

    End Sub

#End Region

End Class
End Namespace
