' Stand-in for the FTDI D2XX USB driver (ftd2xx.dll, the FT_* functions that src/ calls): a plain device stand-in.
' It lists one device, appends every byte written to it to the file named by the environment variable
' FTD2XX_WRITTEN_FILE, and reads back only the bytes that the run puts into the file named by FTD2XX_READ_FILE
' (bytes appended to that file while the program runs are read in turn). Without the variables both files lie in
' the temp folder (ftd2xx_written.bin, ftd2xx_read.bin). It never answers on its own.
' Like the driver's functions, the module lies in no namespace, so src/ calls FT_Close(...) and the like unqualified.
Imports System.IO
Imports System.Runtime.CompilerServices

Public Module FTD2XX

    Public Const FT_OK As Integer = 0
    Public Const FT_INVALID_HANDLE As Integer = 1
    Public Const FT_DEVICE_NOT_FOUND As Integer = 2
    Public Const FT_DEVICE_NOT_OPENED As Integer = 3
    Public Const FT_IO_ERROR As Integer = 4
    Public Const FT_INVALID_PARAMETER As Integer = 6

    ' Flags of FT_GetDeviceString (FT_LIST_BY_INDEX Or one of these)
    Public Const FT_OPEN_BY_SERIAL_NUMBER As Integer = 1
    Public Const FT_OPEN_BY_DESCRIPTION As Integer = 2

    Private Const csDeviceDescription As String = "D2XX stand-in"
    Private Const csDeviceSerialNumber As String = "STANDIN0"
    Private Const ciDeviceHandle As Integer = 1

    Private ReadOnly oLock As New Object
    Private bOpen As Boolean
    Private sReadFileInUse As String = ""
    Private lReadPosition As Long                       'Bytes of the read file already read (a new read file starts at 0)

    Private Function WrittenFile() As String
        Dim sFile As String = Environment.GetEnvironmentVariable("FTD2XX_WRITTEN_FILE")
        If String.IsNullOrEmpty(sFile) Then sFile = Path.Combine(Path.GetTempPath(), "ftd2xx_written.bin")
        Return sFile
    End Function

    Private Function ReadFile() As String
        Dim sFile As String = Environment.GetEnvironmentVariable("FTD2XX_READ_FILE")
        If String.IsNullOrEmpty(sFile) Then sFile = Path.Combine(Path.GetTempPath(), "ftd2xx_read.bin")
        If sFile <> sReadFileInUse Then
            sReadFileInUse = sFile
            lReadPosition = 0
        End If
        Return sFile
    End Function

    ''' <summary>FT_ListDevices with FT_LIST_NUMBER_ONLY: the stand-in is one device.</summary>
    Public Function FT_GetNumberOfDevices(ByRef iNumberOfDevices As Integer, ByVal sUnused As String, ByVal iFlags As Integer) As Integer
        iNumberOfDevices = 1
        Return FT_OK
    End Function

    ''' <summary>FT_ListDevices with FT_LIST_BY_INDEX: the description or serial number, ended by a NUL as the driver writes it.</summary>
    Public Function FT_GetDeviceString(ByVal iDeviceIndex As Integer, ByRef sBuffer As String, ByVal iFlags As Integer) As Integer
        If iDeviceIndex <> 0 Then Return FT_DEVICE_NOT_FOUND
        If (iFlags And FT_OPEN_BY_DESCRIPTION) <> 0 Then
            sBuffer = csDeviceDescription & vbNullChar
        ElseIf (iFlags And FT_OPEN_BY_SERIAL_NUMBER) <> 0 Then
            sBuffer = csDeviceSerialNumber & vbNullChar
        Else
            Return FT_INVALID_PARAMETER
        End If
        Return FT_OK
    End Function

    Public Function FT_Open(ByVal iDeviceIndex As Integer, ByRef iHandle As Integer) As Integer
        If iDeviceIndex <> 0 Then Return FT_DEVICE_NOT_FOUND
        SyncLock oLock
            bOpen = True
        End SyncLock
        iHandle = ciDeviceHandle
        Return FT_OK
    End Function

    Public Function FT_SetTimeouts(ByVal iHandle As Integer, ByVal iReadTimeout As Integer, ByVal iWriteTimeout As Integer) As Integer
        Return CheckHandle(iHandle)
    End Function

    Public Function FT_Close(ByVal iHandle As Integer) As Integer
        Dim iStatus As Integer = CheckHandle(iHandle)
        If iStatus = FT_OK Then
            SyncLock oLock
                bOpen = False
            End SyncLock
        End If
        Return iStatus
    End Function

    ''' <summary>FT_Write with a string buffer: one byte a character, as the driver's ANSI marshalling sends it.</summary>
    Public Function FT_Write_String(ByVal iHandle As Integer, ByVal sBuffer As String, ByVal iBytesToWrite As Integer, ByRef iBytesWritten As Integer) As Integer
        Dim abData() As Byte = Text.Encoding.GetEncoding(28591).GetBytes(sBuffer.Substring(0, Math.Min(iBytesToWrite, sBuffer.Length)))
        Return WriteToDevice(iHandle, abData, iBytesWritten)
    End Function

    ''' <summary>FT_Write with a byte buffer: the caller hands the first element of its array.</summary>
    Public Function FT_Write_Bytes(ByVal iHandle As Integer, ByRef bFirstByte As Byte, ByVal iBytesToWrite As Integer, ByRef iBytesWritten As Integer) As Integer
        Dim abData(Math.Max(iBytesToWrite, 0) - 1) As Byte
        If iBytesToWrite > 0 Then Unsafe.CopyBlock(abData(0), bFirstByte, CUInt(iBytesToWrite))
        Return WriteToDevice(iHandle, abData, iBytesWritten)
    End Function

    ''' <summary>Bytes waiting in the receive queue: what the run put into the read file and was not read yet.</summary>
    Public Function FT_GetQueueStatus(ByVal iHandle As Integer, ByRef iRxBytes As Integer) As Integer
        iRxBytes = 0
        Dim iStatus As Integer = CheckHandle(iHandle)
        If iStatus <> FT_OK Then Return iStatus
        SyncLock oLock
            Dim fiReadFile As New FileInfo(ReadFile())
            If fiReadFile.Exists AndAlso fiReadFile.Length > lReadPosition Then
                iRxBytes = CInt(Math.Min(fiReadFile.Length - lReadPosition, Integer.MaxValue))
            End If
        End SyncLock
        Return FT_OK
    End Function

    ''' <summary>FT_Read into the caller's array from its first element on; returns at most the bytes waiting.</summary>
    Public Function FT_Read_Bytes(ByVal iHandle As Integer, ByRef bFirstByte As Byte, ByVal iBytesToRead As Integer, ByRef iBytesReturned As Integer) As Integer
        iBytesReturned = 0
        Dim iStatus As Integer = CheckHandle(iHandle)
        If iStatus <> FT_OK Then Return iStatus
        If iBytesToRead <= 0 Then Return FT_OK
        SyncLock oLock
            If Not File.Exists(ReadFile()) Then Return FT_OK
            Using fsRead As New FileStream(ReadFile(), FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                If fsRead.Length <= lReadPosition Then Return FT_OK
                Dim abData(iBytesToRead - 1) As Byte
                fsRead.Position = lReadPosition
                iBytesReturned = fsRead.Read(abData, 0, iBytesToRead)
                lReadPosition += iBytesReturned
                If iBytesReturned > 0 Then Unsafe.CopyBlock(bFirstByte, abData(0), CUInt(iBytesReturned))
            End Using
        End SyncLock
        Return FT_OK
    End Function

    Private Function CheckHandle(ByVal iHandle As Integer) As Integer
        SyncLock oLock
            If iHandle <> ciDeviceHandle Then Return FT_INVALID_HANDLE
            If Not bOpen Then Return FT_DEVICE_NOT_OPENED
        End SyncLock
        Return FT_OK
    End Function

    Private Function WriteToDevice(ByVal iHandle As Integer, ByVal abData() As Byte, ByRef iBytesWritten As Integer) As Integer
        iBytesWritten = 0
        Dim iStatus As Integer = CheckHandle(iHandle)
        If iStatus <> FT_OK Then Return iStatus
        SyncLock oLock
            Try
                Using fsWritten As New FileStream(WrittenFile(), FileMode.Append, FileAccess.Write, FileShare.ReadWrite Or FileShare.Delete)
                    fsWritten.Write(abData, 0, abData.Length)
                End Using
            Catch ex As IOException
                Return FT_IO_ERROR
            End Try
        End SyncLock
        iBytesWritten = abData.Length
        Return FT_OK
    End Function

End Module
