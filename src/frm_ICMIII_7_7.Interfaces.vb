' Exposes this module form's interlock state, module name, a checkbox setting and a parameter-send
' routine through small interfaces, so other code can query and drive the module without touching
' its controls. Interlock queries go through InterlocklistControl. The pending/memorized list
' first writes a read request for FSP004 into the USB send buffer and then walks every interlock
' index. SendModuleParameters writes a fixed sequence of FSP requests into the same buffer, and
' requests raised by UserControl_DataStorage are forwarded there too.
Imports System
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Windows.Forms
Imports NationalInstruments
Imports NationalInstruments.NI4882
Imports System.Collections
Imports System.Collections.BitArray
Imports Microsoft.VisualBasic

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    ''' <summary>
    ''' Builds one encoded string for each interlock that is pending or memorized. The flags are
    ''' negative, so an interlock is listed when either NotPending or NotMemorized is False.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst_Interlocks As New List(Of String)
            Dim iLoop As Integer

            Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
            ' Each call reads the entry for this index, and the InterlocklistControl properties
            ' checked below are read right after it, so the read must come first.
            For iLoop = 0 To ciNumberOfModuleInterlocks - 1 'Limiter 39!!!
                Call InterlocklistControl.ReadInterlockDataFromInterlockList(iLoop)
                If Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized Then
                    ' Convert.ToInt32 turns True into 1, and Math.Abs keeps the digit
                    ' non-negative. Example: interlock 5 on USI 1, module 3, type 12, pending
                    ' (NotPending False) and not memorized (NotMemorized True) gives
                    ' "Interlock005USI01Module03Type012Pending0Memorized1Name" followed by the
                    ' displayed name.
                    lst_Interlocks.Add("Interlock" & iLoop.ToString("000") & "USI" & strctModulePosition.iUSINr.ToString("00") & "Module" & strctModulePosition.iModuleNr.ToString("00") & "Type" & InterlocklistControl.piInterlockType.ToString("000") & "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next

            Return lst_Interlocks
        End Get
    End Property

    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        ' Passes the bit index unchanged to the interlock list.
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    Public ReadOnly Property plst_AllInterlockTexts As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_InterlockTexts As New List(Of String)
            Dim iLoop As Integer

            ' Adds an entry for every index, active or not, so each list position equals its
            ' interlock number.
            For iLoop = 0 To ciNumberOfModuleInterlocks - 1 'Limiter 39!!!
                lst_InterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iLoop))
            Next

            Return lst_InterlockTexts
        End Get
    End Property

    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            ' Returns the text box content as typed.
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' The requests are written into the USB send buffer in exactly this call order.
        Call WriteFSP011_InterlockMasksConfiguration()
        Call WriteICMOnBoardADC_Cfg()
        Call SendControllerConfigTabParameters()

        Call WriteFSP064_InterlockSelectMUX()
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString)

        Call WriteFSP094_DigitalFilterSettings()

        ' Reuses the button handler with Me and empty event args, so the waterflow configuration
        ' is written the same way as by a manual click.
        Call btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, System.EventArgs.Empty)

        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString)

        Call WriteFSP113_HS_TransferChannelCfg()
    End Sub


    '*****************************************************************************************************************************
    'Private sub-routines
    Private Sub evt_UserControl_xxx_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_DataStorage.evt_WriteIntoUSBSendBuffer
        ' Forwards the event's read/write code, USI, module, FSP name and optional data unchanged,
        ' so the user control's requests use the form's send path.
        Call mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub
End Class
End Namespace
