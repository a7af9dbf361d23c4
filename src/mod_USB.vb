Namespace Power_Config_Advanced
''' <summary>
''' The program's side of the FTDI D2XX connection: the handle and the results of the FT library functions
''' (ftd2xx.dll), shared by frm_Main, its USB background worker, mod_De_CompressFile and frm_FirmwareUpdate.
''' </summary>
Module mod_USB

    Friend FT_Handle As Integer                         'Handle of the opened FTDI device (FT_Open)
    Friend FT_Status As Integer                         'Result of the last FT library function, FT_OK = 0
    Friend FT_RxQ_Bytes As Integer                      'Bytes waiting in the receive queue (FT_GetQueueStatus)
    Friend FT_Description As String = ""                'Device chosen in the USB menu: description
    Friend FT_Serial_Number As String = ""              'Device chosen in the USB menu: serial number
    Friend FT_Device_ID As Integer                      'Device chosen in the USB menu: index for FT_Open
    Friend FT_Request_Array() As Byte                   'Bytes read from the device by the USB background worker

End Module
End Namespace
