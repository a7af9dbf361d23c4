Option Explicit On
Option Strict On

Imports System.Drawing

Namespace Power_Config_Advanced
''' <summary>
''' Generic data arguments
''' </summary>
Friend Class MyGenericEventArgs
   Inherits System.EventArgs


   ''' <summary>
   ''' Gets the bool argument
   ''' </summary>
   Public ReadOnly bBooleanArg As Boolean
   ''' <summary>
   ''' Gets the integer argument
   ''' </summary>
   Public ReadOnly iIntegerArg As Integer
   ''' <summary>
   ''' Gets the string argument
   ''' </summary>
   Public ReadOnly sStringArg As String
   ''' <summary>
   ''' Optional color passed along with the other arguments.
   ''' </summary>
   Public ReadOnly colColor As Color

   ''' <summary>
   ''' Nothing as a Color means Color.Empty. When the argument is omitted, colColor.IsEmpty is True,
   ''' so check that before using it.
   ''' </summary>
   Friend Sub New(ByVal bBooleanArg As Boolean, ByVal iIntegerArg As Integer, ByVal sStringArg As String, Optional ByVal colColor As Color = Nothing)

      Me.bBooleanArg = bBooleanArg
      Me.iIntegerArg = iIntegerArg
      Me.sStringArg = sStringArg
      Me.colColor = colColor


   End Sub


End Class
End Namespace
