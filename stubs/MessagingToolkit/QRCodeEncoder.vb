' Stand-in for MessagingToolkit.QRCode (the QR code encoder library; not served by any registry): the members src/ calls,
' handing the encoding on to the served QRCoder package.
Imports QRCoder

Namespace MessagingToolkit.QRCode.Codec

    ''' <summary>
    ''' Encodes a text into a QR code bitmap: QRCodeScale pixels per module, no quiet zone, black modules on
    ''' QRCodeBackgroundColor.
    ''' </summary>
    Public Class QRCodeEncoder

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeScale As Integer = 4
        ''' <summary>0 takes the smallest version that holds the text.</summary>
        Public Property QRCodeVersion As Integer = 7
        Public Property QRCodeBackgroundColor As Color = Color.White

        ''' <summary>
        ''' Byte mode is forced with UTF-8; the other modes let QRCoder pick the mode that fits the text. The modules are
        ''' set pixel by pixel: QRCoder's own drawing misdraws one pixel per module under Mono's libgdiplus.
        ''' </summary>
        Public Function Encode(ByVal content As String) As Bitmap
            Dim eECCLevel As QRCodeGenerator.ECCLevel = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString()), QRCodeGenerator.ECCLevel)
            Using oGenerator As New QRCodeGenerator
                Using oData As QRCodeData = oGenerator.CreateQrCode(content, eECCLevel, QRCodeEncodeMode = ENCODE_MODE.BYTE, False,
                                                                    QRCodeGenerator.EciMode.Default, If(QRCodeVersion > 0, QRCodeVersion, -1))
                    ' The module matrix carries a quiet zone on each side; the bitmap leaves it out.
                    Dim iModules As Integer = 21 + 4 * (oData.Version - 1)
                    Dim iQuietZone As Integer = (oData.ModuleMatrix.Count - iModules) \ 2
                    Dim bmpQRCode As New Bitmap(iModules * QRCodeScale, iModules * QRCodeScale)
                    For iY As Integer = 0 To bmpQRCode.Height - 1
                        For iX As Integer = 0 To bmpQRCode.Width - 1
                            Dim bDark As Boolean = oData.ModuleMatrix(iQuietZone + iY \ QRCodeScale)(iQuietZone + iX \ QRCodeScale)
                            bmpQRCode.SetPixel(iX, iY, If(bDark, Color.Black, QRCodeBackgroundColor))
                        Next
                    Next
                    Return bmpQRCode
                End Using
            End Using
        End Function

    End Class

End Namespace
