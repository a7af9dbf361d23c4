' Sets up the form's construction and disposal: the constructor runs the designer's
' InitializeComponent, and Dispose releases the designer components before handing off to the base
' Form.
Option Explicit On
Imports NationalInstruments.NI4882
Imports System.Math
Imports MessagingToolkit.QRCode.Codec

Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region " Private Function Declarations "

#End Region
#Region " EVENT HANDLERS "
    ''' <summary>
    ''' One shared delegate that forwards each event's sender and arguments, together with this
    ''' form, to mod_Functions_ControlContentOrIndexChanged.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender, e) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
#End Region ' EVENT HANDLERS

#Region " Private Variables "

    Private iTimerExtensionCounter As Integer = 10

    Private iMFUCommandNOPTimer As Integer = 0
    Private bFormCompletelyLoaded As Boolean = False
    Private iUSIRescanTimer As Integer = 0
    Private iMuxControlDACx_Previous() As Integer = {-1, -1, -1, -1}
#End Region ' Private Variables


    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not when the call comes from
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Form disposal still runs even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
