Option Explicit On
Option Strict On

Imports System.Collections.Generic

Namespace Power_Config_Advanced
Friend Class MyFrmMFUtoFrmTFTEventArgs
   Inherits EventArgs

   ''' <summary>
   ''' a list of strings
   ''' </summary>
   Public ReadOnly lstStringArg As List(Of String)

   ''' <summary>
   ''' a bool value
   ''' </summary>
   Public ReadOnly bBooleanArg As Boolean


   Friend Sub New(ByVal lstStringArg As List(Of String), ByVal bBooleanArg As Boolean)

      ' Only the reference is stored, so changes the sender makes to the list later remain visible
      ' to handlers.
      Me.lstStringArg = lstStringArg

      Me.bBooleanArg = bBooleanArg

   End Sub


End Class
End Namespace
