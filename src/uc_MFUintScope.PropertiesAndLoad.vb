Imports System.ComponentModel
' =====================================================================================================================================
' ......START............... Project wide variable declarations and constant declaration ...
'
Imports System.Convert
Imports System.Math
Imports System.Threading
Imports System.Globalization.NumberStyles
'
' ====================================================================================================================================================================================================================================
' ......START.............. assign the ACOS system resource to lower typing effort .......................................................................................................................................................................
'
Imports ACU_Controls.acosystem
'
'
' ....FINISH.............. assign the ACOS system resource to lower typing effort .......................................................................................................................................................................
' ====================================================================================================================================================================================================================================

Namespace Power_Config_Advanced
Partial Public Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl

#Region "User Control scope Form load and initializing routines for controls"

#Region "form load and initializing routines for controls"

#Region "Form Load Routine and Related Variable Declarations"

    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ctrl As Control             ' used in FOR EACH loop to enumerate the controls on the form
        '
        ProjectWideVariables.bDoNotSetAsterisk = True

        ' If the control has no parent yet, sParentName keeps its earlier value;
        ' uc_MFUintScope_Shown refuses to start while it is empty.
        If Me.Parent IsNot Nothing Then sParentName = Me.Parent.Name

        ' Me.Controls lists only direct children; text boxes inside panels or group boxes are not
        ' reset here.
        For Each ctrl In Me.Controls    ' find all TEXTBOX controls on FORM   and set the ".text" to a double of ZERO
            If TypeOf ctrl Is TextBox Then
                ' Yields "0,00", a comma decimal separator whatever the current culture, so every
                ' top-level text box starts showing zero.
                ctrl.Text = "0.00".Replace(".", ",")
                ctrl.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next
        '
        '----------------------------------------------------------------------------------------------- INITIALIZATIONS FOR SCREEN COMPONENTS -----------------------------------------------------------------------------------------------------------
        '
        EnterAllMuxComboBoxItems()
        ' This and EnterAllMuxComboBoxItems run while bDoNotSetAsterisk is True.
        InitializeAllControlsToDefaults()
        '
        chk_StartStopInternalScope.Checked = False
        '
        MyOwnProgressBar.Text = "Oscilloscope capturing disabled"
        '
        ProjectWideVariables.bDoNotSetAsterisk = False
        '
    End Sub   ' MyBase.Load -- LoadThisForm_Load(sender as System.Object, e AS System.EventArgs)


    ''' <summary>
    ''' DefaultValue only informs the designer and does not set iParentUSINr; "-1" matches the "&lt;
    ''' 0" test in uc_MFUintScope_Shown, which treats it as not set.
    ''' </summary>
    <DefaultValue("-1"), Description("USI-Nummer des Parent-Moduls")> _
    Friend Property piParentUSINr() As Integer
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
        Get
            Return iParentUSINr
        End Get
    End Property
    '
    <DefaultValue("-1"), Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
        Get
            Return iParentModuleNr
        End Get
    End Property


    ''' <summary>
    ''' Has no Handles clause, so it runs only when called, after piParentUSINr, piParentModuleNr
    ''' and the parent control are set.
    ''' </summary>
    Friend Sub uc_MFUintScope_Shown()

        ' Any negative number or an empty name shows only the debug message; the timer stays off
        ' and neither loaded flag is set. An sParentName of Nothing also equals String.Empty here.
        If iParentUSINr < 0 Or iParentModuleNr < 0 Or sParentName = String.Empty Then    ' 
            ShowMessage.ShowMessage.ShowMsg("Not all 'uc_MFUintScope' variables initialized - DEBUG!", ShowMessage.ShowMsgImage.Exclamation, "Debug", "Microsoft Sans Serif", 8)
        Else

            '------------------------------------------------------------------------------------------------------------------------------------------------------------
            sFSP116_TriggerConfiguration = 0 'aus irgend eine gründe funktioniert
            ' Timer1s is enabled only here, so periodic capture updates never start before the
            ' parent values pass the check above.
            Timer1s.Enabled = True
            ' Hiding this label shows the user that the timer is now running.
            lbl_TimerNotRuning.Visible = False
            '------------------------------------------------------------------------------------------------------------------------------------------------------------

            ' Anm.: erst nach vollständigem Laden  des Bildschirm wird der Wert "bParentFormCompletelyLoaded" wieder auf "=TRUE" gesetzt!!!
            '

            bParentFormCompletelyLoaded = True
            ' Both flags become True only on this path; a failed check leaves them as they were.
            bUserControlCompletelyLoaded = True
            ' The sample time's unit and steps are worked out only once both flags are set: take over the one shown.
            cbo_SampleTime_SelectedIndexChanged(Nothing, Nothing)

        End If

    End Sub
    ''
    ''' <summary>
    ''' subroutine to reset all text fields back to the initial formatting of:   ForeColor = Color.Black, BackColor = Color.White
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()

        Dim ctlChildTextBox As Control

        For Each ctlChildTextBox In Me.Controls
            ' Unlike Load, this also covers combo boxes; only BackColor changes, ForeColor is
            ' untouched, and only direct children are reached.
            If TypeOf ctlChildTextBox Is TextBox Or TypeOf ctlChildTextBox Is ComboBox Then ctlChildTextBox.BackColor = ProjectWideConstants.cColorBackUnchanged
        Next
    End Sub


#End Region ' Form Load Routine and Related Variable Declarations
#End Region ' form load and initializing routines for controls

#End Region ' User Control scope Form load and initializing routines for controls

End Class
End Namespace
