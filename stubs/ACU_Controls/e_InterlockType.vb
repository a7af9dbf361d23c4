' Stand-in for ACU_Controls.e_InterlockType of the maker's control library (not served by any registry): written from
' how src/ uses it (frm_40xDIM_7_0) and from the numbers the module forms give piInterlockType, which
' GlobaleElemente.f_sConvertInterlockFormTypeToString names: 1 comparator, 2 electrical, 3 optical, 4 water flow (see
' frm_ICMIII_7_5 and InterlockTypeEnumsSCM.vb), 6 the comparators of the generic ADCs (frm_ADIOM_7_0), 7 the USI
' high-speed interlock (frm_TS1MU1PortA_7_0, frm_ICM_SR_7_2).
Namespace ACU_Controls

    Public Enum e_InterlockType
        GenericInterlock = 0
        ComparatorInterlock = 1
        ElectricInterlock = 2
        OpticalInterlock = 3
        WaterFlow = 4
        ADCComparatorInterlock = 6
        USIHighSpeedInterlock = 7
    End Enum

End Namespace
