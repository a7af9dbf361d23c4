#Region " Imports "

Imports System.ComponentModel
Imports ZedGraph

Imports NationalInstruments.NI4882
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Drawing.Printing

#End Region

Namespace Power_Config_Advanced

Partial Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form

#Region " Class Implements "

    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters
#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The comparator value labels mix Private and Friend access. Private ones can only be reached
    ''' from inside this class; Friend ones can also be reached from elsewhere in the assembly, so
    ''' check for outside users before changing either.
    ''' </summary>
    Private WithEvents lbl_ComparatorModuleNegThresholdValue4 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue4 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue4 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue3 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue3 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue3 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue2 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue2 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue2 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue1 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue1 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue1 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue5 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleFilterValue5 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModulePosThresholdValue5 As System.Windows.Forms.Label
    Private WithEvents lbl_ComparatorModuleNegThresholdValue6 As System.Windows.Forms.Label

#End Region

End Class

End Namespace
