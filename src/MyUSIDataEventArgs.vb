Option Explicit On
Option Strict On
Namespace Power_Config_Advanced
Friend Class MyUSIDataEventArgs
   Inherits System.EventArgs


   ''' <summary>
   ''' Gets the USI Nbr 
   ''' </summary>
   Public ReadOnly iUSINr As Integer
   ''' <summary>
   ''' Gets the Module Nbr which was activated
   ''' </summary>
   Public ReadOnly iModuleNr As Integer

   ''' <summary>
   ''' The Unique FSP Nbr
   ''' </summary>
   Public ReadOnly iFSP As Integer

   ''' <summary>
   ''' Some data
   ''' </summary>
   Public ReadOnly sData As String

   ''' <summary>
   ''' sData defaults to an empty string, not Nothing, so handlers can read it without a null check
   ''' when the caller omits it.
   ''' </summary>
   Friend Sub New(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSP As Integer, Optional ByVal sData As String = "")

      Me.iUSINr = iUSINr
      Me.iModuleNr = iModuleNr
      Me.iFSP = iFSP
      Me.sData = sData

   End Sub


End Class
End Namespace
