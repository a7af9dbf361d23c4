Option Explicit On
Option Strict On

Namespace Power_Config_Advanced
''' <summary>
''' Settings of a frm_ProgressBar, handed to its constructor, and what frm_ProgressBar hands back
''' with evt_frm_ProgressBar_Closed.
''' </summary>
Public Class ProgressBarEventArgs
   Inherits System.EventArgs

   ''' <summary>
   ''' How the bar counts and what it shows (frm_ProgressBar.ProgressBarType).
   ''' </summary>
   Public ReadOnly iProgressBarType As Integer
   ''' <summary>
   ''' Text shown above the bar (e.g. "Please wait...").
   ''' </summary>
   Public ReadOnly sText As String
   Public ReadOnly iMax As Integer
   Public ReadOnly iCurrentValue As Integer
   ''' <summary>
   ''' Text shown below the bar: the step currently running, or the name of the counted elements.
   ''' </summary>
   Public ReadOnly sElementNameOrText As String
   ''' <summary>
   ''' Handed to frm_ProgressBar: ask the user before the bar may be closed.
   ''' Handed back with evt_frm_ProgressBar_Closed: True if the user closed the bar (and so aborted
   ''' the running job), False if it was closed by the program.
   ''' </summary>
   Public ReadOnly bShowWarningBeforeClose As Boolean
   ''' <summary>
   ''' The bar doesn't bring itself to the front when its values change.
   ''' </summary>
   Public ReadOnly bSuppressBringToFront As Boolean

   Public Sub New(ByVal ProgressBarType As Integer,
                  ByVal sText As String,
                  ByVal iMax As Integer,
                  ByVal iCurrentValue As Integer,
                  ByVal sElementNameOrText As String,
                  ByVal bShowWarningBeforeClose As Boolean,
                  ByVal bSuppressBringToFront As Boolean)
      Me.iProgressBarType = ProgressBarType
      Me.sText = sText
      Me.iMax = iMax
      Me.iCurrentValue = iCurrentValue
      Me.sElementNameOrText = sElementNameOrText
      Me.bShowWarningBeforeClose = bShowWarningBeforeClose
      Me.bSuppressBringToFront = bSuppressBringToFront
   End Sub
End Class
End Namespace
