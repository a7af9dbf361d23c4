Namespace Power_Config_Advanced
''' <summary>
''' ACM 7.0 module form: its interlocks (FSP004, 16 bits) and serial number (FSP009), which mod_USIDecoder_ACM_7_0
''' writes, the remote control and the acceptance test read, and the interlock list generator lists.
''' </summary>
Friend Class frm_ACM_7_0
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Sizes the interlock array and the loop in LoadThisForm_Load, so bits 0 to 15 each get one
    ''' entry.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 16
    ''' <summary>
    ''' One entry per interlock bit. Load starts every entry as not pending and not memorized.
    ''' </summary>
    Friend FriendClass_strctInterlockData(ciNumberOfModuleInterlocks - 1) As strct_Interlock
    ''' <summary>
    ''' Filled from the form name in Load and used by the serial number request and the toolstrip
    ''' colour call. If decoding fails, it keeps its default values.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Name.Contains("USI No.:") = True Then
            ' Reads the two characters right after the marker, so "USI No.:03" gives 3. Convert
            ' throws if they are not a number.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            ' Only "USI No.:" is checked above, so this line relies on "Module No.:" also being in
            ' the name.
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ACM]", ShowMessage.ShowMsgImage.Error)
        End If
        Me.Text = Me.Name
        For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
            FriendClass_strctInterlockData(iBit).bInterlockNotPending = True
            FriendClass_strctInterlockData(iBit).bInterlockNotMemorized = True
            ' The add call takes no arguments, so these properties must be set before each call.
            ' The names run from "Interlock_00" to "Interlock_15".
            InterlocklistControl.piInterlockType = ACU_Controls.e_InterlockType.ElectricInterlock
            InterlocklistControl.psInterlockName = "Interlock_" & iBit.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next iBit
        ' The list is drawn once, after all 16 entries are added.
        InterlocklistControl.DrawInterlockListNew()
        ' If this changes the value, CheckedChanged fires and sends the position decoded above to
        ' frm_Main.
        chk_AddConfigurationToParameters.Checked = True
    End Sub
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The serial number is requested once, on first show.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
    End Sub
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A user close only minimizes the form unless the flag is set. The flag is then cleared,
        ' so each real close must set it again. Other close reasons are not cancelled.
        If e.CloseReason = CloseReason.UserClosing Then
            If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                e.Cancel = True
                Me.WindowState = FormWindowState.Minimized
            End If
            FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
        End If
    End Sub
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub
End Class
End Namespace
