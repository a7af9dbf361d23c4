Option Explicit On
Option Strict On


Namespace Power_Config_Advanced
Public Class GenericPCAClass

   ''' <summary>
   ''' USI number of the form that describes the whole device (PSU data, load): the MFU at USI 0, module 0
   ''' </summary>
   Friend Const DeviceDescriptionMDIForm As Integer = 0


   ''' <summary>
   ''' Bring a form to front
   ''' </summary>
   ''' <param name="sFormName">The name of the form</param>
   Friend Shared Sub Class_Forms_BringFormToFront(ByVal sFormName As String)
      ' Names of zero or one character are ignored. The comparison ignores case, and every
      ' matching open form is brought to front.
      If sFormName.Length > 1 Then
         For Each Frm As Form In My.Application.OpenForms
            If Frm.Name.ToUpper = sFormName.ToUpper Then
               Frm.BringToFront()
            End If
         Next Frm
      End If
   End Sub
End Class
End Namespace
