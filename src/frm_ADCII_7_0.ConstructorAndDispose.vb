' Sets up the form through the designer routine, frees designer-owned components on disposal, and
' holds its working state: one shared change handler that passes control events and the form
' itself to a module routine, and buffers for temperature and controller values.
Imports System.Math
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.clsControlCAN

Namespace Power_Config_Advanced
Partial Class frm_ADCII_7_0
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if freeing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

#Region "programm internal control values"

    ''' <summary>
    ''' Keeping a single delegate instance in a field lets the same handler be both attached and
    ''' later detached.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs)
                                           mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                       End Sub

    Private bFormCompletelyLoaded As Boolean = False

#End Region


#Region "attributes - custom attributes"
    Private lTemperatureControllerValuesMax As Long = 100
    ''' <summary>
    ''' A VB array bound is the upper index, so this holds 101 entries, 0 to 100.
    ''' </summary>
    Private strctTemperatureControllerValues(CInt(lTemperatureControllerValuesMax)) As strct_TemperatureValues
    Private zgppl_Temperature As New ZedGraph.PointPairList()
    Private zgppl_ControllerP As New ZedGraph.PointPairList()
    Private zgppl_ControllerI As New ZedGraph.PointPairList()
    Private zgppl_ControllerPI As New ZedGraph.PointPairList()

#End Region
End Class
End Namespace
