' When its tab page is selected, the control raises its USB send-buffer event with an "RD" request
' for "FSP106_ExtSPI_Status", unless the parent form's name marks the module as not connected.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Public Class uc_SPI_IO_Extension_Module_00_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected


    Public Sub MyTabPageWasSelected() Implements IMyTabPageWasSelected.MyTabPageWasSelected

        If (Me.ParentForm.Name.Contains("PCA defined module not connected!")) Then Exit Sub  ' Enclosure not connected!

        ' The request is addressed using the parent control's name and the stored parent USI and
        ' module numbers.
        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP106_ExtSPI_Status", ""), Nothing))

    End Sub
#Region "USB-Events"

#End Region

End Class
End Namespace
