' The SPI IO extension module, version "01". No file of the program held this control; the module forms
' create it when a channel's module version is set to "01" and join its three events. It is written from
' those callers and from uc_SPI_IO_Extension_Module_00_00 beside it: it shows the connected module's ID,
' version and serial number and reports whether they match the ones chosen in the form. It reports no
' interlock changes (the forms join no such event for it).
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Public Class uc_SPI_IO_Extension_Module_00_01
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

#Region "Events"
    Friend Event evt_uc_WritesIntoUSBSendBuffer(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
    Friend Event evt_uc_SendsResultOfModuleID_VersionComparison(ByVal sender As Object, ByVal e As uc_SPI_ModuleEventArgs)
    Friend Event evt_uc_WriteWaterMeassurementSettings(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Variables"
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lbl_SPIModuleID As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleVersion As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleSerialNumber As System.Windows.Forms.Label

    Private iMyModuleID As String = "00"
    Private iMyModuleVersion As String = "01"
    Private iParentUSINr As Integer
    Private iParentModuleNr As Integer
    Private sParentName As String = String.Empty
    Private iMySPIHubPortNumber As Integer
    Private iDepthInBytesOfFSP086 As Integer
#End Region

#Region "General sub form initialisation"
    Friend Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The last character of sconstructorParentName must be the SPI port digit, as for the 00_00 module.
    ''' </summary>
    Friend Sub New(ByVal iconstructorParent_USINr As Integer, _
                   ByVal iconstructorParent_ModuleNr As Integer, _
                   ByVal sconstructorParentName As String, _
                   ByVal iconstructorPosLeft As Integer, _
                   ByVal iconstructorPosTop As Integer, _
                   ByVal iconstructorDepthInBytesOfFSP086 As Integer)
        InitializeComponent()
        iParentUSINr = iconstructorParent_USINr
        iParentModuleNr = iconstructorParent_ModuleNr
        sParentName = sconstructorParentName
        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop
        iDepthInBytesOfFSP086 = iconstructorDepthInBytesOfFSP086
    End Sub

    Private Sub InitializeComponent()
        Me.lbl_SPIModuleID = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleVersion = New System.Windows.Forms.Label()
        Me.lbl_SPIModuleSerialNumber = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.lbl_SPIModuleID.Name = "lbl_SPIModuleID"
        Me.lbl_SPIModuleID.Location = New System.Drawing.Point(8, 8)
        Me.lbl_SPIModuleVersion.Name = "lbl_SPIModuleVersion"
        Me.lbl_SPIModuleVersion.Location = New System.Drawing.Point(120, 8)
        Me.lbl_SPIModuleSerialNumber.Name = "lbl_SPIModuleSerialNumber"
        Me.lbl_SPIModuleSerialNumber.Location = New System.Drawing.Point(232, 8)
        Me.Controls.Add(Me.lbl_SPIModuleID)
        Me.Controls.Add(Me.lbl_SPIModuleVersion)
        Me.Controls.Add(Me.lbl_SPIModuleSerialNumber)
        Me.Name = "uc_SPI_IO_Extension_Module_00_01"
        Me.Size = New System.Drawing.Size(800, 400)
        Me.ResumeLayout(False)
    End Sub

    Private Sub LoadThisUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iMySPIHubPortNumber = Convert.ToInt32(mod_Functions_StringRight(sParentName, 1))
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
                If components IsNot Nothing Then components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Asks the module for the hub status each time the tab page is selected, as the 00_00 module does.
    ''' </summary>
    Public Sub MyTabPageWasSelected() Implements IMyTabPageWasSelected.MyTabPageWasSelected
        If (Me.ParentForm.Name.Contains("PCA defined module not connected!")) Then Exit Sub
        RaiseEvent evt_uc_WritesIntoUSBSendBuffer(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication("RD", iParentUSINr, iParentModuleNr, "FSP096_ExtSPI_ID", ""), Nothing))
    End Sub

    ''' <summary>
    ''' FSP096 holds one 12 hex character block a port, port 4 first: 2 for the module ID, 2 for the version
    ''' and 8 for the serial number. The result of the comparison goes to the form with a severity of 0
    ''' (both match), 1 (ID or version differs) or 2 (both differ).
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        If Me.Parent Is Nothing Or e.iUSINr <> iParentUSINr Or e.iModuleNr <> iParentModuleNr Then Exit Sub
        If e.iFSP <> 96 Or (ProjectWideVariables.iStatusFlags_ReadingMDS And &H40) <> 0 Then Exit Sub

        Dim sID_Version As String = e.sData.Substring((3 - (iMySPIHubPortNumber - 1)) * 12, 12)
        Dim bIDMatches As Boolean = (sID_Version.Substring(0, 2) = iMyModuleID)
        Dim bVersionMatches As Boolean = (sID_Version.Substring(2, 2) = iMyModuleVersion)
        Dim sMessage As String
        Dim iSeverity As Integer

        If bIDMatches And bVersionMatches Then
            iSeverity = 0
            sMessage = "The module defined by PCA corresponds to the connected one."
        ElseIf bVersionMatches Then
            iSeverity = 1
            sMessage = "Warning: The module ID determined by PCA (" & iMyModuleID & ") does not match the connected module (" & sID_Version.Substring(0, 2) & ")."
        ElseIf bIDMatches Then
            iSeverity = 1
            sMessage = "Warning: The module version determined by PCA (" & iMyModuleVersion & ") does not match the connected module (" & sID_Version.Substring(2, 2) & ")."
        Else
            iSeverity = 2
            sMessage = "Error: Neither the module ID nor the module version specified by PCA (" & iMyModuleID & "/" & iMyModuleVersion & ") match those of the connected module (" & sID_Version.Substring(0, 2) & "/" & sID_Version.Substring(2, 2) & ")."
        End If

        lbl_SPIModuleID.Text = sID_Version.Substring(0, 2)
        lbl_SPIModuleVersion.Text = sID_Version.Substring(2, 2)
        lbl_SPIModuleSerialNumber.Text = sID_Version.Substring(4, 8)

        RaiseEvent evt_uc_SendsResultOfModuleID_VersionComparison(Me, New uc_SPI_ModuleEventArgs(Me.Parent.Name, New USICommunication(String.Empty, -1, -1, String.Empty, String.Empty), New MyGenericEventArgs(False, iSeverity, sMessage, Nothing)))
    End Sub

End Class
End Namespace
