' Builds the form through its designer setup and releases the component container on disposal,
' while holding a shared change handler and two false-initialised state flags.
Option Explicit On
Option Strict On
Imports System.IO.File
Imports NationalInstruments.NI4882
Imports System.Data.SqlClient
Imports ACU_Controls
Imports System.Math
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Imaging
Imports System.IO.Ports
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports ZedGraph
Imports ShowMsg

Namespace Power_Config_Advanced
Partial Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts

    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Capturing Me lets one delegate pass the owning form to the module routine along with the
    ''' sender and event arguments.
    ''' </summary>
    Private _handler As EventHandler = _
     Sub(sender As Object, e As EventArgs)
         mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
     End Sub

#Region "Form Closing Behavior, Form Load, and Form Show Behavior"

    Private bFormCompletelyLoaded As Boolean = False
    Private bFormClickedForTheFirstTime As Boolean = False

#End Region

    ''' <summary>
    ''' The designer-generated controls exist only after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, not when disposing is
            ' False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally lets the base form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
