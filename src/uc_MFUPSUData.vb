' Declares a WinForms user control's Label fields and private constants that set numeric display
' formats and upper limits for current, voltage, time, resistance, inductance, repetition rate and
' flow. Keeping each limit and format in its own constant lets one be changed without affecting
' the others.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uc_MFUPSUData
    Inherits System.Windows.Forms.UserControl

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers can bind to each label through Handles clauses. Friend makes
    ''' them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents lbl_line2a As System.Windows.Forms.Label
    Friend WithEvents lbl_line2d As System.Windows.Forms.Label
    Friend WithEvents lbl_line3b As System.Windows.Forms.Label
    Friend WithEvents lbl_line3c As System.Windows.Forms.Label
    Friend WithEvents lbl_line3d As System.Windows.Forms.Label
    Friend WithEvents lbl_line3a As System.Windows.Forms.Label
    Friend WithEvents lbl_line4a As System.Windows.Forms.Label
    Friend WithEvents lbl_line4b As System.Windows.Forms.Label
    Friend WithEvents lbl_line4c As System.Windows.Forms.Label
    Friend WithEvents lbl_line4d As System.Windows.Forms.Label
    Friend WithEvents lbl_line5a As System.Windows.Forms.Label
    Friend WithEvents lbl_line5b As System.Windows.Forms.Label
    Friend WithEvents lbl_line5c As System.Windows.Forms.Label
    Friend WithEvents lbl_line5d As System.Windows.Forms.Label
    Friend WithEvents lbl_line6a As System.Windows.Forms.Label
    Friend WithEvents lbl_line6c As System.Windows.Forms.Label
    Friend WithEvents lbl_line6d As System.Windows.Forms.Label
    Friend WithEvents lbl_line6b As System.Windows.Forms.Label
    Friend WithEvents lbl_AllOtherInformationIsPurelyInformal As System.Windows.Forms.Label

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    'constants 
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    'resistor values
    Private Const csStandardFormatForResistors_0_ As String = "0"
    ''' <summary>
    ''' Current and voltage limits come in pairs with their negative counterparts below, so current
    ''' spans -30000 to 30000 and voltage spans -2000 to 2000.
    ''' </summary>
    Private Const cdPosCurrentMaxValue As Double = 30000
    Private Const cdPosVoltageMaxValue As Double = 2000

    ''' <summary>
    ''' These are the positive limits with the sign flipped, which keeps each range centred on zero.
    ''' </summary>
    Private Const cdNegCurrentMaxValue As Double = -30000
    Private Const cdNegVoltageMaxValue As Double = -2000

    'milli seconds
    Private Const csStandardFormatForTimesInMilliSeconds_0_ As String = "0"
    ''' <summary>
    ''' Several unrelated quantities share 20000 as their limit, but each has its own constant, so
    ''' changing one leaves the rest alone.
    ''' </summary>
    Private Const cdMilliSecondsMaxValue As Integer = 20000

    'resistors
    Private Const cdResistorsMaxValue As Integer = 20000

    'inductance
    Private Const csStandardFormatForMilliHenry_0_0_ As String = "0.0"
    ''' <summary>
    ''' Paired with the "0.0" format, an inductance of 12.34 displays as "12.3", rounded to one
    ''' decimal place.
    ''' </summary>
    Private Const ciInductanceMaxValue As Integer = 20000

    'hertz, for max repetition rate
    Private Const csStandardFormatForHertz_0_0_ As String = "0.0"
    Private Const ciHertzMaxValue As Integer = 20000

    'liters per minute
    Private Const csStandardFormatForLiterPerMinute_0_00_ As String = "0.00"
    ''' <summary>
    ''' The "0.00" format pads with zeros, so a flow of 1.5 displays as "1.50".
    ''' </summary>
    Private Const ciLitersPerMinuteMaxValue As Integer = 20000

    'transducer ratio
    Private Const csStandardFormatForTransducorRatio_0_ As String = "0"

    'Accuracy
    Private Const csStandardFormatForAccuracy_0_ As String = "0"

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    'variables
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

End Class
End Namespace
