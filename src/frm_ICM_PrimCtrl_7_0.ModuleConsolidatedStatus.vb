' Builds one data string from the SPI hub channel tabs 1 to 4, taking each channel's text from its
' extension module control and joining the four pieces with channel 4 first.
Imports NationalInstruments.NI4882
Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form

    Implements Power_Config_Advanced.Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements Power_Config_Advanced.IInterlockNotPending
    Implements Power_Config_Advanced.IInterlockNotMemorized
    Implements Power_Config_Advanced.Iplst_AllInterlockTexts
    Implements Power_Config_Advanced.IpsModuleName
    Implements Power_Config_Advanced.ISendModuleConfiguration
    Implements Power_Config_Advanced.Ichk_AddConfigurationToParameters

#Region "Decision: Module Consolidated Status"
    Private Function GenFSP097DataString() As String
        ' Each slot keeps "1111" unless its channel tab holds an extension module control, so
        ' every channel still adds text.
        Dim retval As String() = {"1111", "1111", "1111", "1111"}

        Dim UColPageIndex As Integer
        Dim ULoopCtr As Integer = 1

        Do
            UColPageIndex = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + ULoopCtr.ToString)
            ' OfType keeps only that module type; with several on one tab, the last one overwrites
            ' the slot.
            For Each ctl In DirectCast(Me.tabctl_FunctionalityCollection.TabPages.Item(UColPageIndex).Controls, ICollection).OfType(Of uc_SPI_IO_Extension_Module_00_00)
                If TypeOf (ctl) Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' Channel N fills slot N-1, so channel 1 goes to retval(0).
                    retval(ULoopCtr - 1) = CType(ctl, uc_SPI_IO_Extension_Module_00_00).fsGenerateFSP097Content
                End If
            Next

            ULoopCtr = ULoopCtr + 1
        Loop While ULoopCtr <= 4

        ' Order is reversed: if only channel 1 returns "0000", the result is "1111111111110000".
        Return retval(3) & retval(2) & retval(1) & retval(0)


    End Function



#End Region


End Class
End Namespace
