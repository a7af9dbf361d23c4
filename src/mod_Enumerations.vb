Namespace Power_Config_Advanced
''' <summary>
''' Enumerations that several parts of the program share (imported by the module forms).
''' </summary>
Module mod_Enumerations

    ''' <summary>
    ''' Status of a test case in the .xtst and .xrep files; the status bits themselves are those of
    ''' TestCaseStates. A test case read from an .xtst file, an external list of test cases, starts
    ''' as not tested (0), as the .xtst editor creates its test cases.
    ''' </summary>
    Friend Enum XREP_Status
        Status_Extern = 0
    End Enum

End Module
End Namespace
