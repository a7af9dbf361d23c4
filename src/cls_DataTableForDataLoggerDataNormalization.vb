' Pairs a DataTable with the formatting string meant for it; both Friend fields stay writable, and
' the constructor assigns them as given without checking either for Nothing.
#Region " Option Statements "

Option Explicit On
Option Strict On
Option Infer On

#End Region

#Region " Imports "

Imports System.Data

#End Region

Namespace Power_Config_Advanced
''' <summary>
''' Holds a data table together with its formatting string
''' </summary>
Friend Class cls_DataTableForDataLoggerDataNormalization

#Region " Friend Variables "

   Friend sFormatting As String
   Friend dt As DataTable

#End Region

#Region " Constructor "

   Friend Sub New(ByVal sFormatting As String, ByVal dt As DataTable)
      Me.sFormatting = sFormatting
      Me.dt = dt
   End Sub

#End Region

End Class
End Namespace
