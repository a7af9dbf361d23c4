' Stand-in for ACU_Controls.USICommunication of the maker's control library (not served by any registry): written
' from how src/ uses it. One request for the USB send buffer: read or write, the USI and module it goes to, the FSP
' register and, for a write, the register data as a hex string.
Namespace ACU_Controls

    ''' <summary>
    ''' A request that a form puts into the USB send buffer (mod_Events_WriteIntoUSBSendBuffer builds it, the main
    ''' window's send path reads it back).
    ''' </summary>
    Public Class USICommunication
        Inherits EventArgs

        ''' <summary>"RD" or "WR".</summary>
        Public ReadOnly sRDWR As String
        Public ReadOnly iUSINr As Integer
        Public ReadOnly iModuleNr As Integer
        ''' <summary>The register, e.g. "FSP030_SetValue_A": "FSP" and three digits, then an optional name.</summary>
        Public ReadOnly sFSPNr As String
        ''' <summary>Data of a write as hex string; empty for a read.</summary>
        Public ReadOnly sOptFSPData As String

        Public Sub New(ByVal sRDWR As String, ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal sFSPNr As String, Optional ByVal sOptFSPData As String = "")
            Me.sRDWR = sRDWR
            Me.iUSINr = iUSINr
            Me.iModuleNr = iModuleNr
            Me.sFSPNr = sFSPNr
            Me.sOptFSPData = If(sOptFSPData, "")
        End Sub

    End Class

End Namespace
