Imports System.ComponentModel

Namespace Power_Config_Advanced
''' <summary>
''' The switching operations user control that frm_MFU_SE_7_6 places (hidden) on its system configuration tab. It holds
''' what that form uses of it: the parent module position, the FSP name it is told to use, its Shown routine and the
''' event that hands its write requests on to the form.
''' </summary>
Partial Friend Class uc_MFUSwitchingOperations
    Inherits System.Windows.Forms.UserControl

#Region "Global Variables"

    Private bParentFormCompletelyLoaded As Boolean = False
    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1
    Private sFSPxxx_MFUSwitchingOperations As String = ""

#End Region

#Region "Events"

    ''' <summary>
    ''' Once a command has been written into the SendBuffer, the parent form passes it on to the USB send buffer.
    ''' </summary>
    Friend Event evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)

#End Region

#Region " Properties "

    <DefaultValue("-1")> _
    <Description("USI-Nummer des Parent-Moduls")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
    End Property

    <DefaultValue("-1")> _
    <Description("Module-Nummer des Parent-Moduls")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
    End Property

    <Description("FSP used for the switching operations")> _
    Friend Property psFSPxxx_MFUSwitchingOperations() As String
        Get
            Return sFSPxxx_MFUSwitchingOperations
        End Get
        Set(ByVal value As String)
            sFSPxxx_MFUSwitchingOperations = value
        End Set
    End Property

#End Region

#Region "Load UserControl"

    Friend Sub uc_SwitchingOperations_Shown()
        bParentFormCompletelyLoaded = True
    End Sub

#End Region

End Class
End Namespace
