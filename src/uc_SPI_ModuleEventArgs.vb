' Event data that carries a tab name, a USI communication object and optional generic arguments.
#Region " Option Statements "

Option Explicit On
Option Strict On
Option Infer On

#End Region

#Region " Imports "


#End Region

Namespace Power_Config_Advanced
Public Class uc_SPI_ModuleEventArgs
   Inherits EventArgs

   Friend ReadOnly sTabName As String
   Friend ReadOnly clsUSICommunication As New ACU_Controls.USICommunication(String.Empty, -1, -1, String.Empty, String.Empty)
   Friend ReadOnly clsOptMyGenericEventArg As New MyGenericEventArgs(False, 0, "")

   Friend Sub New(ByVal sTabName As String, ByVal clsUSICommunication As ACU_Controls.USICommunication, Optional ByVal clsOptMyGenericEventArg As MyGenericEventArgs = Nothing)
      Me.sTabName = sTabName
      Me.clsUSICommunication = clsUSICommunication
      ' The constructor overwrites both field initializers, so leaving out clsOptMyGenericEventArg
      ' makes the field Nothing rather than the default instance created at its declaration.
      Me.clsOptMyGenericEventArg = clsOptMyGenericEventArg
   End Sub
End Class
End Namespace
