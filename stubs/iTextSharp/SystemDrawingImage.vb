' Stand-in for the one member of iTextSharp that src/ calls and the served iTextSharp.LGPLv2.Core lacks:
' iTextSharp.text.Image.GetInstance(System.Drawing.Image, ImageFormat), the PDF report's logo from the resources.
Imports System.IO

Namespace iTextSharp.text

    Public NotInheritable Class SystemDrawingImage

        Private Sub New()
        End Sub

        ''' <summary>The picture saved in the given format and read back by iTextSharp's own Image.GetInstance.</summary>
        Public Shared Function GetInstance(ByVal image As System.Drawing.Image, ByVal format As System.Drawing.Imaging.ImageFormat) As Image
            Using msImage As New MemoryStream
                image.Save(msImage, format)
                Return iTextSharp.text.Image.GetInstance(msImage.ToArray())
            End Using
        End Function

    End Class

End Namespace
