' Selecting the tab that hosts this ADC module control raises a read request for the external SPI
' status through the USB send-buffer event, unless the parent form's name marks the module as not
' connected.
Option Strict On
Option Explicit On
Imports ACU_Controls


'##################################################################################################################################################
'   ADAPTIONS FOR ADC-MODULE

Namespace Power_Config_Advanced
Partial Public Class uc_SPI_ADC_Module_03_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

#Region "MYTABPageWasSelected"

    Public Sub MyTabPageWasSelected() Implements IMyTabPageWasSelected.MyTabPageWasSelected
        ' The match is a case-sensitive substring test, and the empty Then branch means no request
        ' is raised.
        If ParentForm.Name.Contains("PCA defined module not connected!") = True Then
        Else
            ' The request carries "RD", the parent's USI and module numbers, the parent control's
            ' name and an empty value.
            RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP106_ExtSPI_Status", ""), Nothing))
        End If

    End Sub
#End Region

End Class
End Namespace
