' Declares part of a form class that implements several interlock, module-name and configuration
' interfaces, and nests a record type for temperature data.
Namespace Power_Config_Advanced
Partial Class frm_ADCII_7_0
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Holds a temperature with three controller values; as a structure it is copied on assignment,
    ''' and its Double fields start at zero.
    ''' </summary>
    Structure strct_TemperatureValues
        Dim dTemperature As Double
        Dim dControllerP As Double
        Dim dControllerI As Double
        Dim dControllerPI As Double
    End Structure

End Class
End Namespace
