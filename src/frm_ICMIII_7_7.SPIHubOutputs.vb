' Builds one data string from four SPI hub tab pages by asking the SPI IO extension module control
' on each tab for its content, then joins the four parts with hub 4 first.
Option Strict On
Option Explicit On

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form

    Private Function GenFSP097DataString() As String
        ' Each hub slot starts as "1111", so a tab with no matching control keeps that default.
        Dim arrFSP097HexStrings() As String = New String() {"1111", "1111", "1111", "1111"}
        '
        ' INDEX:  3    2    1     0                   LOCATION           
        ' --------------------------------------------------------------
        ' 4th     4080 3080 2080 1080  MSBYTE        SPI Hub # 4		
        ' 3rd     4040 3040 2040 1040  MiddleBYTE    SPI Hub # 3		
        ' 2nd     4020 3020 2020 1020  MiddleBYTE    SPI Hub # 2		
        ' 1st     4010 3010 2010 1010  LSBYTE        SPI Hub # 1		
        Dim IntLoopCounter As Integer
        Dim IntControlPointer As Integer

        For IntLoopCounter = 1 To 4
            ' The tab key comes from the counter, so pass 2 reads "tabpg_SPIHubCH2" and fills
            ' index 1.
            IntControlPointer = tabctl_FunctionalityCollection.TabPages.IndexOfKey(
                "tabpg_SPIHubCH" & IntLoopCounter.ToString)

            For Each ctl_Instance As uc_SPI_IO_Extension_Module_00_00 In
                tabctl_FunctionalityCollection.TabPages(IntControlPointer).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                If TypeOf (ctl_Instance) Is uc_SPI_IO_Extension_Module_00_00 Then

                    ' If a tab holds several such controls, the last one found overwrites the
                    ' slot.
                    arrFSP097HexStrings(IntLoopCounter - 1) = ctl_Instance.fsGenerateFSP097Content()

                End If

            Next

        Next

        ' Reversed order puts hub 4 in the most significant position and hub 1 in the least.
        Return (arrFSP097HexStrings(3) & arrFSP097HexStrings(2) & arrFSP097HexStrings(1) & arrFSP097HexStrings(0))

    End Function

End Class
End Namespace
