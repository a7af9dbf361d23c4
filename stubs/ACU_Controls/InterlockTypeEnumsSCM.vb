' Stand-in for three interlock type enumerations of the maker's control library ACU_Controls (not served by any
' registry), written from how the SCM II and SCM III module forms use them: each names the interlock types that
' the interlock lists number 0 unused, 1 comparator, 2 electrical (clearable), 3 optical (not clearable), the
' numbers the PSM II forms give piInterlockType directly.
Namespace ACU_Controls

    ''' <summary>Interlock types as frm_SCMIIPortA names them.</summary>
    Public Enum Enum_InterlockType
        eDISABLEinterlock = 0
        eComparatorInterlock = 1
        eElectricinterlock = 2
        eOpticalInterlock = 3
    End Enum

    ''' <summary>Interlock types as frm_SCMIIIPortA_7_0 names them (by the input that raises them).</summary>
    Public Enum enumInterlockType
        NotUsed = 0
        AnalogInComp = 1
        DigitalInPeripheral = 2
        TTLTrigger = 3
    End Enum

    ''' <summary>The interlock dialog of the library; the forms import it for its interlock type enumeration.</summary>
    Public Class frm_Interlock

        ''' <summary>Interlock types as frm_SCMIIIPortA_7_2 names them.</summary>
        Public Enum VII_5_AllowableInterlockTypeclass
            DefaultUnused = 0
            Comparator = 1
            ClearableSwitch = 2
            NotClearableSwitch = 3
        End Enum

    End Class

End Namespace
