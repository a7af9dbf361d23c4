' Stand-in for ACU_Controls.clsInterlockControlAdvanced of the maker's control library (not served by any registry):
' src/ uses only its interlock types (frm_ICMIII_7_5 types the interlock bits of an SPI extension module with them).
Namespace ACU_Controls

    ''' <summary>Holds the interlock types of the SPI extension modules' interlock bits.</summary>
    Public NotInheritable Class clsInterlockControlAdvanced

        Private Sub New()
        End Sub

        ''' <summary>
        ''' NoInterlock is the unused type 0; an SPI module's interlock bits are its water-flow inputs (frm_ICMIII_7_5:
        ''' bits 36 to 39), so SPIModuleInterlock is the water-flow type 4.
        ''' </summary>
        Public Enum enumInterlockType
            NoInterlock = 0
            SPIModuleInterlock = 4
        End Enum

    End Class

End Namespace
