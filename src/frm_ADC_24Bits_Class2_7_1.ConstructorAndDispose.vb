' Holds the form's field state and its construction and disposal: the constructor builds the
' designer controls, and the fields keep temperature-controller samples, graph point lists and
' load flags.
Imports System.Windows.Forms
Imports ACU_Controls
Imports ZedGraph
Imports System.IO.Ports
Imports NationalInstruments.NI4882
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class2_7_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Forwards sender and arguments together with this form to
    ''' mod_Functions_ControlContentOrIndexChanged. Holding one delegate instance lets the same
    ''' handler be both attached and detached.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    Private bFormCompletelyLoaded As Boolean = False

    Private lTemperatureControllerValuesMax As Long = 100
    ''' <summary>
    ''' VB array bounds are inclusive, so a maximum of 100 gives 101 elements, indices 0 to 100.
    ''' </summary>
    Private strctTemperatureControllerValues(CInt(lTemperatureControllerValuesMax)) As strct_TemperatureValues
    Private zgppl_Temperature As New PointPairList
    Private zgppl_ControllerP As New PointPairList
    Private zgppl_ControllerI As New PointPairList
    Private zgppl_ControllerPI As New PointPairList

    Private bchk_INA237TempSensEnableCheckedChanged As Boolean = False

    Private sFSP067_INA237_cfgContent As String = "007FF0"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
