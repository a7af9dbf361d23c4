Namespace Power_Config_Advanced
''' <summary>
''' WME PSU module form: interlocks (FSP004, 64 bits), temperatures (FSP053), currents (FSP065) and voltages (FSP066),
''' which mod_USIDecoder_WMEPSU writes, scaled by the current and voltage scale boxes.
''' </summary>
Friend Class frm_WMEPSU
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Sizes both the interlock array and the load loop, so array index, interlock list row and
    ''' interlock bit number stay the same for bits 0 to 63.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 64
    ''' <summary>
    ''' A VB upper bound of 63 declares 64 elements. Load sets every entry to an electric interlock
    ''' that is neither pending nor memorized.
    ''' </summary>
    Friend FriendClass_strctInterlockData(ciNumberOfModuleInterlocks - 1) As strct_Interlock
    ''' <summary>
    ''' Holds the USI and module numbers decoded from the form name. Every FSP request and the main
    ''' form colour call use them.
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
            ' Takes the two characters after each tag. For example, "USI No.:03 … Module No.:07"
            ' gives 3 and 7. Convert.ToInt32 throws if those characters are not digits.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' After this message, loading continues and the position keeps its previous values.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [WMEPSU]", ShowMessage.ShowMsgImage.Error)
        End If
        ' The caption is the form name, so the USI and module text stays visible.
        Me.Text = Me.Name
        For iBit As Integer = 0 To ciNumberOfModuleInterlocks - 1
            FriendClass_strctInterlockData(iBit).iInterlockType = ACU_Controls.e_InterlockType.ElectricInterlock
            FriendClass_strctInterlockData(iBit).bInterlockNotPending = True
            FriendClass_strctInterlockData(iBit).bInterlockNotMemorized = True
            ' The control's properties act as staging values that AddNewInterlockToInterlockList
            ' commits. All of them must be set on every pass before that call.
            InterlocklistControl.piInterlockType = ACU_Controls.e_InterlockType.ElectricInterlock
            ' The "00" format gives the names Interlock_00 to Interlock_63.
            InterlocklistControl.psInterlockName = "Interlock_" & iBit.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.AddNewInterlockToInterlockList()
        Next iBit
        ' The list is drawn once, after all 64 rows exist.
        InterlocklistControl.DrawInterlockListNew()
        ' If the box was unchecked, this fires CheckedChanged, which colours the main form's item
        ' for the position decoded above.
        chk_AddConfigurationToParameters.Checked = True
        ' The timer starts last, so the first tick already has the decoded position.
        TimerXXXms.Enabled = True
    End Sub
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                ' Cancelling and minimizing keeps the form alive, and the tick handler sends
                ' nothing while the form is minimized.
                e.Cancel = True
                Me.WindowState = FormWindowState.Minimized
            Else
                ' Polling stops only when the close really goes through.
                TimerXXXms.Enabled = False
            End If
            ' The flag is reset after every user close, so one request to really close applies to
            ' a single form.
            FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
        End If
    End Sub
    ''' <summary>Live view: asks for the values that the decoder shows.</summary>
    Private Sub TimerXXXms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerXXXms.Tick
        If Not chk_EnvironmentLiveView.Checked OrElse Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Each tick queues four RD requests with empty data, in this order.
        For Each sFSP As String In {"FSP004_ModuleInterlocks", "FSP053_ModuleTemperatures", "FSP065_CurrentValues", "FSP066_VoltageValues"}
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, sFSP, "")
        Next
    End Sub
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub
End Class
End Namespace
