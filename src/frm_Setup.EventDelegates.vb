' Declares, inside the setup form's partial class, the enumeration of states the form's setup work
' can be in and the delegate signatures for its notification events. Nothing here runs; other
' parts of the class supply the state handling and raise the events.
Option Strict On
Option Explicit On
Option Infer Off

Imports ACU_Controls
Imports System.Reflection

Namespace Power_Config_Advanced
Partial Friend Class frm_Setup
    Inherits System.Windows.Forms.Form

    ' ----- MODULE CONSTANTS (Available for all methods in this form) -----

    ' Define the list of module states
    Public Enum enum_Setup
        ''' <summary>
        ''' Idle and ReturnToIdle are the resting states, separate from the two operation groups
        ''' below.
        ''' </summary>
        Idle
        ReturnToIdle

        ''' <summary>
        ''' The MDS members are named as steps of a read: request, wait for the reply, decode it,
        ''' load forms, refresh the display.
        ''' </summary>
        MDS_ReadMFUFSP234
        MDS_WaitingForResponseWithMFUFSP234Content
        MDS_DecodeMFUFSP234Content
        MDS_LoadForms
        MDS_UpdateEverythingThatIsDisplayedForTheUser

        ''' <summary>
        ''' The USI members are named as steps of a write: write, wait for the reply, refresh the
        ''' display.
        ''' </summary>
        USI_WriteMFUFSP234
        USI_WaitingForMFUFSP242Response
        USI_UpdateEverythingThatIsDisplayedForTheUser

        ''' <summary>
        ''' Terminal outcomes that are distinct from the idle states.
        ''' </summary>
        SomethingWentWrong
        SetupWasStoppedManually
        Aborted
        Done
    End Enum

    Friend Delegate Sub evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtonsEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Friend Delegate Sub evt_frmSetup_To_frmMain_CloseAndRemoveAllOpenedModuleFormsEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Friend Delegate Sub evt_frmSetup_To_frmMain_BringToFrontEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' The button-related delegates take MyGenericEventArgs instead of EventArgs, so their handlers
    ''' receive a value with the event.
    ''' </summary>
    Friend Delegate Sub evt_frmSetup_To_frmMain_btnWriteToRAMEnabledEventHandler(ByVal sender As Object, ByVal e As MyGenericEventArgs)
    Friend Delegate Sub evt_frmSetup_To_frmMain_btnWRIntTxtToFlashEnabledEventHandler(ByVal sender As Object, ByVal e As MyGenericEventArgs)
    Friend Delegate Sub evt_frmSetup_To_frmMain_btnWriteToFlashEnabledEventHandler(ByVal sender As Object, ByVal e As MyGenericEventArgs)
    Friend Delegate Sub evt_frmSetup_To_frmMain_btn_AutoConf_EnableEventHandler(ByVal sender As Object, ByVal e As MyGenericEventArgs)

End Class
End Namespace
