Namespace Power_Config_Advanced
Partial Friend Class uc_MFURemoteControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' 寫入資料至緩衝區之事件
    ''' </summary>
    Friend Delegate Sub evt_WriteIntoUSBSendBufferEventHandler(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)

End Class
End Namespace
