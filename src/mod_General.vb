Option Strict Off
Option Explicit On

Imports System.IO

Namespace Power_Config_Advanced
Module mod_General

    ''' <summary>
    ''' Handling the FSP-Command
    ''' </summary>
    ''' <param name="iBitNr">Bit to alter</param>
    ''' <param name="bBitValue">Value of bit</param>
    ''' <remarks></remarks>
    Friend Sub mod_General_FSP_BitManipulation(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal sFSPNr As String, ByVal iBitNr As Integer, ByVal bBitValue As Boolean)

        ' Characters 3 to 5 of sFSPNr are parsed as a decimal number, e.g. "FSP123" gives 123, so
        ' sFSPNr needs at least six characters. Convert.ToInt32(True) is 1, not the -1 that CInt
        ' would give.
        mod_Events_WriteIntoUSBSendBuffer(Nothing, New USICommunication("WR", iUSINr, iModuleNr, "FSP241_SW_BitManipulation", mod_Convert_LongToHexString(Convert.ToInt64(sFSPNr.Substring(3, 3)), 2) & _
                                          mod_Convert_LongToHexString(iBitNr, 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt32(bBitValue), 2)))
    End Sub

    ''' <summary>
    ''' Handling the FSP-Command without limitation of USI/Module address 31 
    ''' </summary>
    ''' <param name="iBitNr">Bit to alter</param>
    ''' <param name="bBitValue">Value of bit</param>
    ''' <remarks></remarks>
    Friend Sub mod_General_GenericFSP_BitManipulation(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal sFSPNr As String, ByVal iBitNr As Integer, ByVal bBitValue As Boolean)

        ' The command is addressed to USI 0, module 0, while the real USI and module travel in the
        ' payload, one width unit each.
        mod_Events_WriteIntoUSBSendBuffer(Nothing, New USICommunication("WR", 0, 0, "FSP227_SW_BitManipulationEnhanced", mod_Convert_LongToHexString(iUSINr, 1) & _
                                          mod_Convert_LongToHexString(iModuleNr, 1) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(sFSPNr.Substring(3, 3)), 2) & _
                                          mod_Convert_LongToHexString(iBitNr, 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt32(bBitValue), 1)))
    End Sub

    ''' <summary>
    ''' Generate a checksum using an XOR-combination of all DeviceWare bytes in a command without the desired SOF or EOF or other XOR-cecksums
    ''' </summary>
    ''' <param name="sData">concatenated plain DeviceWare strings of a ACU command</param>
    ''' <returns>Checksum value as hexadecimal string</returns>
    ''' <remarks>sData will be transformed to bytes, all bytes will be combined with a XOR</remarks>
    Public Function mod_General_GenerateChecksum(ByVal sData As String) As String

        Dim iResultByte As Integer = 0
        Dim sResultHexString As String 'Result as string in hex

        ' Complete string is built from data, one char after another at start location sData(index)
        ' Char is converted to ASC and combined with XOR
        For Each [cByte] In sData
            ' This XORs the UTF-16 codes of all characters. Example: "AB" gives &H41 Xor &H42 =
            ' &H03, returned as "03".
            iResultByte = Convert.ToInt32([cByte]) Xor iResultByte
        Next

        'Convert to string an add leading 0 if string lenght = 1
        sResultHexString = iResultByte.ToString("X")
        ' An empty sData gives "00". The result stays at two digits only while every character
        ' code is below 256.
        If sResultHexString.Length = 1 Then sResultHexString = "0" & sResultHexString
        Return sResultHexString

    End Function

    ''' <summary>
    ''' Shorten text or path if too long and add "..". Start of string will be kept. Spaces are included in the width of the characters!
    ''' </summary>
    ''' <param name="sPath">Path or text to shorten</param>
    ''' <param name="oControl">Target control with .width property, e.g. label. Font property should be set, too.</param>
    ''' <returns>Shortened string with leading ".." if necessary, else original string</returns>
    ''' <remarks></remarks>
    Friend Function mod_General_CompactPath(ByVal sPath As String, oControl As Control) As String

        Try
            Dim iContolAreaWidth As Integer = oControl.Width - 5
            Dim g As Graphics = oControl.CreateGraphics()
            Dim dc As IntPtr = g.GetHdc()
            Dim pFont As IntPtr = oControl.Font.ToHfont()
            Dim oldFont As IntPtr = SelectObject(dc, pFont)

            ' VBByRefStr lets shlwapi rewrite sPath in place, so the returned string is the
            ' compacted one. Five pixels are kept free as a margin.
            PathCompactPath(dc, sPath, iContolAreaWidth)

            ' The handle from ToHfont must be freed with DeleteObject, and the DC is released
            ' before the Graphics is disposed.
            SelectObject(dc, oldFont)
            DeleteObject(pFont)
            g.ReleaseHdc(dc)
            g.Dispose()

        Catch ex As Exception

        End Try

        ' If any step throws, the path is returned as it stands at that point.
        Return sPath
    End Function

    ''' <summary>
    ''' Appends a text (UTF-8) to an open file stream.
    ''' </summary>
    Friend Sub AddTextToFile(ByVal fs As FileStream, ByVal sText As String)
        Dim byteInfo As Byte() = New System.Text.UTF8Encoding(True).GetBytes(sText)
        fs.Write(byteInfo, 0, byteInfo.Length)
    End Sub

    'Needs shlwapi.dll
    <System.Runtime.InteropServices.DllImport("shlwapi.dll", SetLastError:=True, _
            CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
    Private Function PathCompactPath(ByVal hDC As IntPtr, _
                    <System.Runtime.InteropServices.MarshalAs( _
                        System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> _
                    ByRef pszPath As String, _
                    ByVal dx As Integer) As Integer
        'Needed for CompactPath
    End Function

    ''' <summary>
    ''' The bodies of DllImport declarations never run; calls go straight to the named DLL.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("gdi32", SetLastError:=True, _
            CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
    Private Function SelectObject(ByVal hdc As IntPtr, ByVal hObject As IntPtr) As IntPtr
        'Needed for CompactPath
    End Function

    <System.Runtime.InteropServices.DllImport("gdi32", SetLastError:=True, _
            CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
    Private Function DeleteObject(ByVal hObject As IntPtr) As Integer
        'Needed for CompactPath
    End Function

End Module
End Namespace
