' Stand-in for ACU_Controls.e_InterlockType of the maker's control library (not served by any registry): written from
' how src/ uses it (frm_40xDIM_7_0). Interlock types as the interlock lists number them (see frm_ICMIII_7_5: 1
' comparator, 2 electrical, 3 optical, 4 water flow).
Namespace ACU_Controls

    Public Enum e_InterlockType
        GenericInterlock = 0
        ElectricInterlock = 2
        WaterFlow = 4
    End Enum

End Namespace
